Imports Key.DAL
Imports Key.Entidades

''' <summary>
''' The registration key stored in the company's database (ObterDadosChaveDao), as stored; Nothing
''' when none was stored. Errors become ObterDadosChaveExceptions.
''' </summary>
Public Class ObterDadosChaveBo
    Private _chave As ObterDadosChaveDao

    Public Function ObterDadosChave() As UsuarDto
        Try
            _chave = New ObterDadosChaveDao()
            Return _chave.ObterDadosChave()
        Catch ex As Exception
            Throw New ObterDadosChaveExceptions(ex.Message)
        Finally
            _chave = Nothing
        End Try
    End Function
End Class
