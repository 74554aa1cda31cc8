' Checks that the received-payments report shows the payments received in the current month, with
' the client and account codes and names. It seeds a client, a credit account and three receipts:
' day 10, day 12 and a year earlier. The form is driven the way its print button would drive it
' under pt-BR culture. The culture is restored afterwards, and the report table and company table
' are checked.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroRecebidas1Tests
    Inherits RelatorioDeTeste

    <Fact>
    Public Sub PaymentsReceivedInThePeriodReachTheReportWithTheClientAndAccount()
        Dim dia = New Date(Date.Today.Year, Date.Today.Month, 10)
        Inserir("INSERT INTO CLIFOR (CCLifor, NClifor, Fant, CPF) VALUES (7, 'ANA SILVA', 'ANA', '12345678909')")
        Inserir("INSERT INTO CX_CONTA (CConta, NConta, Natu, Tipo, Desab) VALUES (30, 'VENDAS', 'C', 'A', False)")
        ' Each tuple holds an ID, a document, a date and an amount. The date fills issue, due and
        ' movement dates alike, and the amount fills both the value and the amount received.
        For Each r In {(1, "NF-1", dia, 152.5), (2, "NF-2", dia.AddDays(2), 80.0), (3, "NF-OLD", dia.AddYears(-1), 99.0)}
            Inserir("INSERT INTO CX_RECEBIDAS (ID, CClifor, NCliFor, CCONTA, Doc, TDoc, DEmis, DVenc, DMov, Valor, Recebido, Juro, [Desc]) VALUES (?, 7, 'ANA SILVA', 30, ?, 'DP', ?, ?, ?, ?, ?, 0, 0)",
                    r.Item1, r.Item2, r.Item3, r.Item3, r.Item3, r.Item4, r.Item4)
        Next
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim frm As New RPT.Financeiro.Recebidas_1.frmParametro With {
                .parametrosPelaTela = True, .dtConfigGeral = New DataTable,
                .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
                .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
            frm.Show()
            ' The screen's background preparation ends before the user can press print.
            For i = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(25)
            Next
            ' What the print button does on the screen of the current month.
            Assert.Empty(Avisos(Sub()
                                    ' The three calls are made in this order: prepare, build the
                                    ' print data, then process.
                                    frm.PreparaRelatorio()
                                    frm.CriarDadosImpressao()
                                    frm.ProcessarRelatorio()
                                End Sub))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try

        ' NF-OLD is a year back and falls outside the period. NF-2 is listed before NF-1. Codes
        ' come padded to five digits, and amounts come already formatted under pt-BR, so 80 reads
        ' 80,00.
        Assert.Equal({"NF-2 00007 ANA SILVA 80,00 00030 VENDAS", "NF-1 00007 ANA SILVA 152,50 00030 VENDAS"},
                     Relatorio("dtRecebidas1").Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("CClifor")} {r("NClifor")} {r("Recebido")} {r("CCOnta")} {r("NConta")}"))
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
