''' <summary>
''' Names one permission (Permis01 to Permis30) of the module CModulo in KEY_MODULO.
''' </summary>
Public Class AlterarKey_ModuloDao
    Public Function AlterarKey_Modulo(ByVal CModulo As Integer, ByVal Permis As String, ByVal Nome As String) As Boolean
        Return Executar("UPDATE KEY_MODULO SET " & ColunaPermis(Permis) & " = ? WHERE CModulo = ?", Nome, CModulo) > 0
    End Function
End Class
