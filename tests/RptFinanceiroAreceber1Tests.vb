' Runs the receivables report screen over two receivables of one client and checks that only the
' one moved this month reaches dtAreceber_1, together with the client's city and phones. It uses
' the shared RelatorioDeTeste helpers: Inserir writes rows, Avisos catches message boxes and
' Relatorio reads the viewer's tables.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroAreceber1Tests
    Inherits RelatorioDeTeste

    <Fact>
    Public Sub ReceivablesMovedInThePeriodReachTheReportWithTheClientsData()
        Dim dia = New Date(Date.Today.Year, Date.Today.Month, 10)
        Inserir("INSERT INTO CLIFOR (CCLifor, NClifor, Fant, CPF, [End], Cid, UF, Cep, Fone1, Fone2) VALUES (7, 'ANA SILVA', 'ANA', '12345678909', 'RUA A 1', 'SINOP', 'MT', '78550000', '6633330000', '66999990000')")
        ' Each tuple holds ID, document, movement date, amount and balance. The due date is 30
        ' days after the movement. NF-2 is dated a year back, which puts it outside the current
        ' month.
        For Each r In {(1, "NF-1", dia, 300.0, 120.0), (2, "NF-2", dia.AddYears(-1), 50.0, 50.0)}
            Inserir("INSERT INTO ARECEBER (ID, CClifor, NCliFor, Doc, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (?, 7, 'ANA SILVA', ?, ?, ?, ?, ?, ?, False)",
                    r.Item1, r.Item2, r.Item3, r.Item3, r.Item3.AddDays(30), r.Item4, r.Item5)
        Next
        ' The forecasts table, as the data part makes it on its first use.
        Inserir("CREATE TABLE PREVISAO_PR (ID Autoincrement, Doc Text(15) ,Usuaio Text(15)  ,Tipo Text(2),  DataHora DATETIME ,Previsao DATE ,CClifor INTEGER, NClifor Text(100), Informacoes Memo)")
        ' The screen runs under pt-BR, and Finally restores the previous culture even if the job
        ' throws.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim frm As New RPT.Financeiro.Areceber_1.frmParametrosN With {
                .parametrosPelaTela = True, .dtConfigGeral = New DataTable,
                .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
                .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
            ' The screen is shown before the job runs. Avisos closes any message box the job
            ' opens, and Assert.Empty requires that none opened.
            frm.Show()
            ' What the print button does on the screen of the current month.
            Assert.Empty(Avisos(Sub()
                                    frm.Relaciona()
                                    frm.PreparaImpressao()
                                    frm.ProcessarRelatorio()
                                End Sub))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try

        Dim contas = Relatorio("dtAreceber_1")
        ' Recebido is amount minus balance: 300 - 120 = 180. The two phones come out joined with "
        ' - ".
        Assert.Equal({"NF-1 ANA SILVA 300 180 120 SINOP 6633330000 - 66999990000"},
                     contas.Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("NClifor")} {r("Valor")} {r("Recebido")} {r("Saldo")} {r("Cid")} {r("fone1")}"))
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
