''' <summary>
''' The modules of KEY_MODULO with the names of their 30 permissions, in code order: the module
''' CModulo, or (CModulo 0) those whose name contains NModulo, all when it is empty.
''' </summary>
Public Class ObterKeyModuloDao
    Public Function ObterModulo(ByVal CModulo As Integer, ByVal NModulo As String) As DataTable
        If CModulo > 0 Then
            Return Tabela("SELECT * FROM KEY_MODULO WHERE CModulo = ?", CModulo)
        End If
        Return Tabela("SELECT * FROM KEY_MODULO WHERE NModulo LIKE ? ORDER BY CModulo", "%" & NModulo.Trim() & "%")
    End Function
End Class
