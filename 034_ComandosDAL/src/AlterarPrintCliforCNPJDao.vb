''' <summary>
''' Stores a screenshot for a CNPJ through the company's web service.
''' </summary>
Public Class AlterarPrintCliforCNPJDao

    Public Function AlterarPrintCNPJ(CNPJ As String, print As Byte()) As Boolean
        Using ws As New wssolar_n.GC
            Return ws.AlterarPrintCNPJ(CNPJ, print)
        End Using
    End Function

End Class
