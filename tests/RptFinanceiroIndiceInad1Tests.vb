Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Xunit

<Collection("Banco")>
Public Class RptFinanceiroIndiceInad1Tests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    Private Sub Receber(doc As String, saldo As Double, dias As Integer)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            Dim cmd = New OleDbCommand With {.Connection = cn, .CommandText = "INSERT INTO ARECEBER (CClifor, NCliFor, Doc, DMov, DEmis, DVenc, Valor, Saldo, Desab) VALUES (7, 'ANA', ?, ?, ?, ?, ?, ?, False)"}
            For Each v In New Object() {doc, Date.Today, Date.Today, Date.Today.AddDays(dias), saldo, saldo}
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
    Public Sub OverdueReceivablesReachTheReportInTheirBandsWithABandTotal()
        Receber("NF-10", 100.0, -10)
        Receber("NF-45", 30.0, -45)
        Receber("NF-50", 20.0, -50)
        Receber("NF-200", 7.5, -200)
        Receber("NF-FUT", 99.0, 5)
        Dim frm As New RPT.Financeiro.Indice_Inad_1.frmParametro With {
            .usuario = New Loguin.Entidades.Key_Usuario With {.NUsuario = "ADMIN"},
            .DadosEmpresaLogada = New Key.Entidades.Key_Empresa With {.NEmpr = "EMPRESA", .Fant = "EMP", .End = "RUA", .Bair = "B", .Cid = "C", .UF = "MT", .Cep = "78000000", .Fone = "", .email = "", .CGC = "11222333000181", .IE = ""}}
        frm.Show()
        Assert.Empty(Avisos(AddressOf frm.ProcessarRelatorio))

        Dim contas = Relatorio("dtTabelaContas")
        Assert.Equal({"NF-10 1 a 30 dias -10 100", "NF-50 31 a 60 dias -50 20", "NF-45 31 a 60 dias -45 30", "NF-200 Acima de 120 dias -200 7.5"},
                     contas.Rows.Cast(Of DataRow).Select(Function(r) $"{r("Doc")} {r("deate")} {r("Atrazo")} {CDbl(r("Saldo")).ToString(Globalization.CultureInfo.InvariantCulture)}"))
        Assert.Equal("00007-ANA", contas.Rows(0)("Cliente"))
        Assert.Equal({100.0, 50.0, 0.0, 0.0, 7.5}, Relatorio("dtTabelaGrafico").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Soma"))))
        Assert.Equal("EMPRESA", Relatorio("dtEmpresa").Rows(0)("NEmpr"))
    End Sub
End Class
