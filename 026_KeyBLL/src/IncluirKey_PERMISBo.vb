Imports Key.DAL

''' <summary>
''' Adds a user's permission row for a module with one permission set (IncluirKey_PERMISDao).
''' </summary>
Public Class IncluirKey_PERMISBo
    Private _permissao As IncluirKey_PERMISDao

    Public Function IncluirKey_PERMIS(ByVal CModulo As Integer, ByVal CUsuario As Integer, ByVal Permis As String, ByVal Status As Boolean) As Boolean
        Try
            _permissao = New IncluirKey_PERMISDao()
            Return _permissao.IncluirKey_PERMIS(CModulo, CUsuario, Permis, Status)
        Finally
            _permissao = Nothing
        End Try
    End Function
End Class
