' Seeds overdue receivables and runs the overdue-index report, checking that each one lands in its
' age band. The Receber helper gives every row for client 7 today's movement and issue dates and a
' due date shifted by dias, with the value and balance both set to saldo. The test then runs the
' parameter form's report and reads three tables it filled: the account lines, the band sums for
' the chart and the company data.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroIndiceInad1Tests
    Inherits RelatorioDeTeste

    ''' <summary>
    ''' A negative dias puts the due date in the past, so the receivable is overdue by that many
    ''' days.
    ''' </summary>
    Private Sub Receber(doc As String, saldo As Double, dias As Integer)
        Inserir("INSERT INTO ARECEBER (CClifor, NCliFor, Doc, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (7, 'ANA', ?, ?, ?, ?, ?, ?, False)",
                doc, Date.Today, Date.Today, Date.Today.AddDays(dias), saldo, saldo)
    End Sub

    <Fact>
    Public Sub OverdueReceivablesReachTheReportInTheirBandsWithABandTotal()
        Receber("NF-10", 100.0, -10)
        Receber("NF-45", 30.0, -45)
        Receber("NF-50", 20.0, -50)
        Receber("NF-200", 7.5, -200)
        ' This one is due five days ahead, so it is not overdue and no report row or band sum
        ' should include it.
        Receber("NF-FUT", 99.0, 5)
        Dim frm As New RPT.Financeiro.Indice_Inad_1.frmParametro With {
            .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
            .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
        frm.Show()
        Assert.Empty(Avisos(AddressOf frm.ProcessarRelatorio))

        Dim contas = Relatorio("dtTabelaContas")
        ' Each line holds the document, the band, the signed delay in days and the balance. NF-45
        ' and NF-50 share the 31 to 60 band, and NF-50 comes before NF-45 within it.
        Assert.Equal({"NF-10 1 a 30 dias -10 100", "NF-50 31 a 60 dias -50 20", "NF-45 31 a 60 dias -45 30", "NF-200 Acima de 120 dias -200 7.5"},
                     contas.Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("deate")} {r("Atrazo")} {CDbl(r("Saldo")).ToString(Globalization.CultureInfo.InvariantCulture)}"))
        ' The client column joins the code, padded to five digits, with the name.
        Assert.Equal("00007-ANA", contas.Rows(0)("Cliente"))
        ' The band sums come out as 100 for NF-10, 50 for the 31 to 60 band (30 plus 20), zero for
        ' the two bands between, and 7.5 for NF-200.
        Assert.Equal({100.0, 50.0, 0.0, 0.0, 7.5}, Relatorio("dtTabelaGrafico").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Soma"))))
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
