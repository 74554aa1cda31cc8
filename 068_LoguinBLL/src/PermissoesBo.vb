Imports Loguin.DAL

''' <summary>
''' The permissions of a user in every module (PermissoesDao). A user without any permission row
''' gets Nothing, which the login treats as a user who may not enter.
''' </summary>
Public Class PermissoesBo
    Private _permissoes As PermissoesDao

    Public Function ObterPermissoesUsuario(ByVal CUsuario As Integer) As DataTable
        Try
            _permissoes = New PermissoesDao()
            Dim permissoes As DataTable = _permissoes.ObterPermissoesUsuario(CUsuario)
            If permissoes.Rows.Count = 0 Then Return Nothing
            Return permissoes
        Finally
            _permissoes = Nothing
        End Try
    End Function
End Class
