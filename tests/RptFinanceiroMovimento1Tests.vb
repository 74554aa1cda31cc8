Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroMovimento1Tests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    Private Sub Inserir(sql As String, ParamArray valores() As Object)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            Dim cmd = New OleDbCommand With {.Connection = cn, .CommandText = sql}
            For Each v In valores
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The rows of a table that the open report viewer shows, by the table's name.</summary>
    Private Shared Function Relatorio(tabela As String, Optional c As Control = Nothing) As DataTable
        If c Is Nothing Then c = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.GetType().Name Like "frmPrinter*")
        Assert.True(c IsNot Nothing, "The report viewer did not open.")
        If TypeOf c Is TabPage AndAlso c.Text = tabela Then Return CType(CType(c.Controls(0), DataGridView).DataSource, DataTable)
        Return c.Controls.Cast(Of Control).Select(Function(x) Relatorio(tabela, x)).FirstOrDefault(Function(t) t IsNot Nothing)
    End Function

    ''' <summary>Runs acao; each message box it opens is closed, and the boxes' texts are returned.</summary>
    Private Shared Function Avisos(acao As Action) As List(Of String)
        Dim lista As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each m In Application.OpenForms.OfType(Of Solar.Core.MetroMessageBox).ToList()
                                       lista.Add(String.Join(" ", m.Controls(0).Controls.OfType(Of Label).Select(Function(l) l.Text)))
                                       m.Close()
                                   Next
                               End Sub
            t.Start()
            acao()
        End Using
        Return lista
    End Function

    <Fact>
    Public Sub OpenPayablesAndReceivablesDueInThePeriodReachTheReportWithTheBalances()
        Dim dia = New Date(Date.Today.Year, Date.Today.Month, 10)
        Inserir("INSERT INTO CX_CONTA (CConta, NConta, Natu, Tipo, Desab) VALUES (10001, 'ALUGUEL', 'D', 'A', False)")
        Inserir("INSERT INTO APAGAR (CClifor, NClifor, Doc, CCONTA, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (7, 'ANA', 'BOL-1', 10001, ?, ?, ?, 1500, 1500, False)", dia, dia, dia)
        Inserir("INSERT INTO ARECEBER (CClifor, NCliFor, Doc, CConta, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (9, 'BETO', 'NF-1', 10001, ?, ?, ?, 80, 45.5, False)", dia.AddDays(-1), dia, dia.AddDays(5))
        Inserir("INSERT INTO ARECEBER (CClifor, NCliFor, Doc, CConta, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (9, 'BETO', 'NF-2', 10001, ?, ?, ?, 80, 80, False)", dia, dia, dia.AddMonths(2))
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim frm As New RPT.Financeiro.Movimento_1.frmParametro1 With {
                .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
                .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
            frm.Show()
            Assert.Empty(Avisos(AddressOf frm.ProcessarRelatorio))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try

        Assert.Equal({"NF-1 BETO 45.5 ALUGUEL", "BOL-1 ANA 1500 ALUGUEL"},
                     Relatorio("dtMovimento").Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("OBS")} {CDbl(r("Pago")).ToString(Globalization.CultureInfo.InvariantCulture)} {r("NConta")}"))
        Assert.Equal(1, Relatorio("dtSaldos").Rows.Count)
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
