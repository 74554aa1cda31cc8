' Looks up model records by ID_Padrao through ObterModelo_PadraoDReDao and returns the DataTable,
' with a per-call DAO and a forced garbage collection.
Imports Cadastro.DAL


Public Class ObterModelo_PadraoDReBo
    Private _ObterModelo_PadraoDR As ObterModelo_PadraoDReDao
    Dim Modelo_padraoDRe As New DataTable
    Public Function ObterModelo_PadraoDRe(Optional ByVal ID_Padrao As Integer = 0) As DataTable
        Try
            _ObterModelo_PadraoDR = New ObterModelo_PadraoDReDao
            Modelo_padraoDRe = _ObterModelo_PadraoDR.ObterModelo_PadraoDRe(ID_Padrao)
            If Modelo_padraoDRe Is Nothing Then
                Throw New ObterModelo_PadraoDReExceptions
            End If
            Return Modelo_padraoDRe
        Catch ex As Exception
            ' The Nothing-result exception raised above is caught here as well, so the caller
            ' receives ObterLocalClienteExceptions in every failure case.
            Throw New ObterLocalClienteExceptions(ex.Message)
        Finally
            _ObterModelo_PadraoDR = Nothing
            GC.Collect()
        End Try
    End Function

End Class
