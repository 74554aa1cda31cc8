' Checks that the movement report lists open payables and receivables due within the current
' month, with their open balances and account names. Every document is tied to a seeded account,
' and day 10 of the current month is the reference date. The report runs under pt-BR culture,
' which is put back afterwards whether or not the run succeeds. The test then checks the movement
' table, the balances table and the company table.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroMovimento1Tests
    Inherits RelatorioDeTeste

    <Fact>
    Public Sub OpenPayablesAndReceivablesDueInThePeriodReachTheReportWithTheBalances()
        ' Day 10 keeps the offsets used below inside or outside the current month, whatever
        ' today's date is.
        Dim dia = New Date(Date.Today.Year, Date.Today.Month, 10)
        Inserir("INSERT INTO CX_CONTA (CConta, NConta, Natu, Tipo, Desab) VALUES (10001, 'ALUGUEL', 'D', 'A', False)")
        Inserir("INSERT INTO APAGAR (CClifor, NClifor, Doc, CCONTA, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (7, 'ANA', 'BOL-1', 10001, ?, ?, ?, 1500, 1500, False)", dia, dia, dia)
        ' Due five days after day 10, so it is still in this month. Only its balance of 45.5, not
        ' the 80 face value, should reach the report.
        Inserir("INSERT INTO ARECEBER (CClifor, NCliFor, Doc, CConta, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (9, 'BETO', 'NF-1', 10001, ?, ?, ?, 80, 45.5, False)", dia.AddDays(-1), dia, dia.AddDays(5))
        ' Due two months later, outside the period, so NF-2 must not appear among the report rows.
        Inserir("INSERT INTO ARECEBER (CClifor, NCliFor, Doc, CConta, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (9, 'BETO', 'NF-2', 10001, ?, ?, ?, 80, 80, False)", dia, dia, dia.AddMonths(2))
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim frm As New RPT.Financeiro.Movimento_1.frmParametro1 With {
                .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
                .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
            frm.Show()
            ' Avisos runs the report and collects any warnings shown. An empty result means the
            ' report ran without a message.
            Assert.Empty(Avisos(AddressOf frm.ProcessarRelatorio))
        Finally
            ' Restoring the culture in Finally keeps pt-BR from leaking into other tests if the
            ' report throws.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try

        ' Pago carries the open balance, OBS carries the client's name and NConta comes from the
        ' CX_CONTA row matched by account 10001. NF-1 comes before BOL-1.
        Assert.Equal({"NF-1 BETO 45.5 ALUGUEL", "BOL-1 ANA 1500 ALUGUEL"},
                     Relatorio("dtMovimento").Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("OBS")} {CDbl(r("Pago")).ToString(Globalization.CultureInfo.InvariantCulture)} {r("NConta")}"))
        Assert.Equal(1, Relatorio("dtSaldos").Rows.Count)
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
