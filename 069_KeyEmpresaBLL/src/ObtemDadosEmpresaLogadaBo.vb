Imports Key.DAL
Imports Key.Entidades

''' <summary>
''' The company of the connected database (KEY_EMPRESA), through ObtemDadosEmpresaLogadaDao: the
''' one whose CNPJ is CGC, or the first by code when CGC is empty. A company that is not found, or
''' that cannot be read, raises ObterDadosEmpresaConectadaExceptions.
''' </summary>
Public Class ObtemDadosEmpresaLogadaBo
    Private _empresa As ObtemDadosEmpresaLogadaDao

    Public Function ObtemDadosEmpresaLogada(Optional ByVal CGC As String = "") As Key_Empresa
        Dim empresa As Key_Empresa
        Try
            _empresa = New ObtemDadosEmpresaLogadaDao()
            empresa = _empresa.ObtemDadosEmpresaLogada(CGC)
        Catch ex As Exception
            Throw New ObterDadosEmpresaConectadaExceptions(ex.Message)
        Finally
            _empresa = Nothing
        End Try
        If empresa Is Nothing Then
            Throw New ObterDadosEmpresaConectadaExceptions("Não foi possível encontrar dados da empresa na tabela KEY_EMPRESA.")
        End If
        Return empresa
    End Function
End Class
