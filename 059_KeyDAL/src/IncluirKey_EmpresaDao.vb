''' <summary>
''' Saves the company CEmpr in KEY_EMPRESA. With soRegime it only stores the tax regime code (CRT)
''' in PrefixoNFe of a company that exists. Otherwise it writes the company's name, address,
''' documents, e-mail and regime, changing the row CEmpr or adding it when there is none. True
''' when a row was written.
''' </summary>
Public Class IncluirKey_EmpresaDao
    Public Function IncluirKey_Empresa(ByVal NEmpr As String, ByVal Fant As String, ByVal [End] As String, ByVal Bair As String,
                                       ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String,
                                       ByVal CGC As String, ByVal IE As String, ByVal CCid As String, ByVal soRegime As Boolean,
                                       ByVal CRT As String, ByVal email As String, ByVal CEmpr As Integer) As Boolean
        If soRegime Then
            Return Executar("UPDATE KEY_EMPRESA SET PrefixoNFe = ? WHERE CEmpr = ?", CRT, CEmpr) > 0
        End If
        Dim valores() As Object = {NEmpr, Fant, [End], Bair, Cid, UF, Cep, Fone, CGC, IE, CCid, CRT, email, CEmpr}
        If Executar("UPDATE KEY_EMPRESA SET NEmpr = ?, Fant = ?, [End] = ?, Bair = ?, Cid = ?, UF = ?, Cep = ?, Fone = ?, CGC = ?, " &
                    "IE = ?, CCid = ?, PrefixoNFe = ?, email = ? WHERE CEmpr = ?", valores) > 0 Then
            Return True
        End If
        Return Executar("INSERT INTO KEY_EMPRESA (NEmpr, Fant, [End], Bair, Cid, UF, Cep, Fone, CGC, IE, CCid, PrefixoNFe, email, CEmpr) " &
                        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", valores) > 0
    End Function
End Class
