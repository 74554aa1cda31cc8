' Checks that the management report sums the current month's payments and receipts per account.
' The two payments of 150.35 and 40 on 10001 sum to 190.35, the 999 dated last month falls outside
' the period, and the single receipt gives 500 on 20001.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroGerencial1Tests
    Inherits RelatorioDeTeste

    <Fact>
    Public Sub PaymentsAndReceiptsOfThePeriodReachTheReportAsOneTotalPerAccount()
        For Each c In {(10001, "ALUGUEL", "D"), (20001, "VENDAS", "C"), (20002, "SERVICOS", "C"), (88888, "TRANSFERENCIAS", "D")}
            Inserir("INSERT INTO CX_CONTA (CConta, NConta, Natu, Tipo, CLASS1, Bco, Desab) VALUES (?, ?, ?, 'A', '1', False, False)", c.Item1, c.Item2, c.Item3)
        Next
        ' Account 88888 also has a payment this month, yet the result lists only 10001 and 20001.
        ' SERVICOS, which has no movements, is absent too.
        For Each p In {(10001, 150.35, Date.Today), (10001, 40.0, Date.Today), (10001, 999.0, Date.Today.AddMonths(-1)), (88888, 99.0, Date.Today)}
            Inserir("INSERT INTO CX_PAGAS (CClifor, NClifor, DOC, CCONTA, DMov, DVenc, Valor, Pago, Desab) VALUES (7, 'ANA', 'P', ?, ?, ?, ?, ?, False)", p.Item1, p.Item3, p.Item3, p.Item2, p.Item2)
        Next
        Inserir("INSERT INTO CX_RECEBIDAS (CClifor, NCliFor, Doc, CCONTA, DMov, DVenc, Valor, Recebido, Desab) VALUES (7, 'ANA', 'R', 20001, ?, ?, 500, 500, False)", Date.Today, Date.Today)
        Dim frm As New RPT.Financeiro.Gerencial_1.frmParametros With {
            .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
            .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
        frm.Show()
        Assert.Empty(Avisos(AddressOf frm.ProcessarRelatorio))

        ' Rows are sorted before the comparison, so the report's own order does not matter. Values
        ' are formatted with the invariant culture, so 190.35 uses a dot.
        Assert.Equal({"10001 ALUGUEL D 190.35", "20001 VENDAS C 500"},
                     Relatorio("dtResultado").Rows.Cast(Of DataRow).Select(Function(r) $"{r("CConta")} {r("NConta")} {r("Natu")} {CDbl(r("Valor")).ToString(Globalization.CultureInfo.InvariantCulture)}").OrderBy(Function(x) x))
        ' dtParametros starts the period on the first day of the current month.
        Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, 1), Relatorio("dtParametros").Rows(0)("dtIni"))
    End Sub
End Class
