Imports Key.DAL

''' <summary>
''' The modules of KEY_MODULO with the names of their permissions (ObterKeyModuloDao).
''' </summary>
Public Class ObterKeyModuloBo
    Private _modulos As ObterKeyModuloDao

    Public Function ObterModulo(ByVal CModulo As Integer, ByVal NModulo As String) As DataTable
        Try
            _modulos = New ObterKeyModuloDao()
            Return _modulos.ObterModulo(CModulo, NModulo)
        Finally
            _modulos = Nothing
        End Try
    End Function
End Class
