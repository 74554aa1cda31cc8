Imports Key.DAL

''' <summary>
''' Names one permission of a module of KEY_MODULO (AlterarKey_ModuloDao).
''' </summary>
Public Class AlterarKey_ModuloBo
    Private _modulo As AlterarKey_ModuloDao

    Public Function AlterarKey_Modulo(ByVal CModulo As Integer, ByVal Permis As String, ByVal Nome As String) As Boolean
        Try
            _modulo = New AlterarKey_ModuloDao()
            Return _modulo.AlterarKey_Modulo(CModulo, Permis, Nome)
        Finally
            _modulo = Nothing
        End Try
    End Function
End Class
