' Finds one KEY_EMPRESA row through Tabela and copies its columns into a Key_Empresa, turning null
' columns into defaults.
Imports Key.Entidades

''' <summary>
''' The company of the connected database, from KEY_EMPRESA: the one whose CNPJ is CGC, or the
''' first by code when CGC is empty. Nothing when there is no such row.
''' </summary>
Public Class ObtemDadosEmpresaLogadaDao
    Public Function ObtemDadosEmpresaLogada(ByVal CGC As String) As Key_Empresa
        Dim empresas As DataTable
        If CGC.Trim() <> "" Then
            ' With TOP 1 and ORDER BY CEmpr, several companies with the same CGC give the one with
            ' the lowest code.
            empresas = Tabela("SELECT TOP 1 * FROM KEY_EMPRESA WHERE CGC = ? ORDER BY CEmpr", CGC.Trim())
        Else
            empresas = Tabela("SELECT TOP 1 * FROM KEY_EMPRESA ORDER BY CEmpr")
        End If
        If empresas.Rows.Count = 0 Then Return Nothing

        Dim linha As DataRow = empresas.Rows(0)
        ' A null column gives "", since DBNull's text is empty.
        Dim Texto = Function(coluna As String) linha(coluna).ToString()
        ' Val reads the leading number, so "12abc" gives 12 and an empty or null column gives 0.
        Dim Numero = Function(coluna As String) CInt(Val(linha(coluna).ToString()))
        ' A null column counts as not marked.
        Dim Marcado = Function(coluna As String) Not IsDBNull(linha(coluna)) AndAlso CBool(linha(coluna))
        Dim empresa As New Key_Empresa With {
            .CEmpr = Numero("CEmpr"), .NEmpr = Texto("NEmpr"), .Fant = Texto("Fant"), .End = Texto("End"),
            .Bair = Texto("Bair"), .Cid = Texto("Cid"), .Cep = Texto("Cep"), .UF = Texto("UF"), .Fone = Texto("Fone"),
            .Fax = Texto("Fax"), .email = Texto("email"), .CGC = Texto("CGC"), .IE = Texto("IE"), .IEST = Texto("IEST"),
            .IM = Texto("IM"), .Obs = Texto("Obs"), .CCusto = Numero("CCusto"), .Uso = Marcado("Uso"), .Desab = Marcado("Desab"),
            .CFilial = Numero("CFilial"), .CCid = Texto("CCid"), .cUF = Texto("cUF"), .CPais = Texto("CPais"),
            .NPais = Texto("NPais"), .CNAE = Texto("CNAE"), .Padrao = Marcado("Padrao"), .PrefixoNFe = Texto("PrefixoNFe")}
        ' A null DAber leaves the property at its default date.
        If Not IsDBNull(linha("DAber")) Then empresa.DAber = CDate(linha("DAber"))
        Return empresa
    End Function
End Class
