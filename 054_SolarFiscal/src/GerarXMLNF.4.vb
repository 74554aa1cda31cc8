' Builds an NFe document by placing the information block from GetInf, which receives every GetNf
' parameter unchanged, into its infNFe property.
Partial Public Class GerarXMLNF
    ''' <summary>
    ''' Being Overridable, a derived class can change how the wrapper is built without touching
    ''' GetInf.
    ''' </summary>
    Protected Overridable Function GetNf(ByVal numero As Integer, Optional Emissao As DateTime? = Nothing, Optional FODEROBSERVACAO As Boolean = False, Optional ByVal VersaoProcesso As String = "4.00", Optional ByVal cnaePrincipalDaEmpresa As String = "", Optional ByVal ReferenciaNaDescricao As Boolean = True, Optional ByVal valorTroco As Decimal = 0) As NFe.Classes.NFe
        Dim notaFiscal As New NFe.Classes.NFe
        notaFiscal.infNFe = GetInf(numero, Emissao, FODEROBSERVACAO, VersaoProcesso, cnaePrincipalDaEmpresa, ReferenciaNaDescricao, valorTroco)
        Return notaFiscal
    End Function
End Class
