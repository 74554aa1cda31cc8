Imports Key.DAL

''' <summary>
''' The configuration keys of KEY_SYS as a table (ObterValorChaveConfigDao): all of them by
''' default, or the key numbered Chave, and/or those whose description contains Nome.
''' </summary>
Public Class ObterValorChaveConfigBo
    Private _chaves As ObterValorChaveConfigDao

    Public Function ObterDadosChave(Optional ByVal Chave As String = "", Optional ByVal Nome As String = "") As DataTable
        Try
            _chaves = New ObterValorChaveConfigDao()
            Return _chaves.ObterDadosChave(Chave, Nome)
        Finally
            _chaves = Nothing
        End Try
    End Function
End Class
