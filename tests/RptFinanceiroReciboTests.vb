' Seeds a configuration key in a throwaway database and hands a filled receipt to the choosing
' screen. It then finds the print viewer that opens and reads the first row of the dtRecibo grid
' inside it. Dispose closes every form left open before releasing the database, so later tests
' start with no forms. The private Controles iterator walks the whole control tree, which is how
' the grid is found inside the viewer.
Imports System.Data.OleDb
Imports RPT.Financeiro.Recibo
Imports Xunit

''' <summary>
''' The receipt print of 043: with the laser printer stored as the choice (configuration key 612),
''' the choosing screen prints the receipt it is handed without asking, and the receipt comes out
''' in the dtRecibo table bound to the report, with the total in words.
''' </summary>
<Collection("Banco")>
Public Class RptFinanceiroReciboTests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, since disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub TheReceiptChosenForTheLaserPrinterComesOutInTheReport()
        ' The Jet OLE DB provider opens the test database file directly, to insert the key before
        ' any screen reads it.
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            Using cmd As New OleDbCommand With {.CommandText = "INSERT INTO KEY_SYS (CHAVE, Nome, Dados, Desab) VALUES (612, 'TIPO DE IMPRESSAO', '0', False)", .Connection = cn}
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Total is 150, which matches Valor 150 plus Juros 5 minus Descontos 5. The words check
        ' below relies on that figure.
        Dim recibo As New Recibo With {.oDocumento = "5", .Emissao = #12/10/2026#, .Cliente = "CLIENTE OITO", .DestPagamosOURecebemos = "R",
                                       .Referente = "PARCELA 1", .Valor = 150, .Juros = 5, .Descontos = 5, .Total = 150, .EmitFant = "EMPRESA"}
        Dim f As New frmEscolhaRecibo With {.oRecibo = recibo, .mostrarInterface = False,
                                            .usuario = New Loguin.Entidades.Key_Usuario With {.CUsuario = 1, .NUsuario = "ADMIN"},
                                            .DadosEmpresaLogada = New Key.Entidades.Key_Empresa,
                                            .dtConfigGeral = New Key.BLL.ObterValorChaveConfigBo().ObterDadosChave("", "")}
        f.Show()

        ' Last is used in case earlier viewers are still open. The newest form named frmPrinter is
        ' the one this receipt opened.
        Dim impressao = Application.OpenForms.Cast(Of Form)().Last(Function(x) x.Name = "frmPrinter")
        ' The grid sits inside a container whose text is the table name. Its bound DataTable holds
        ' the receipt row.
        Dim linha = CType(Controles(impressao).OfType(Of DataGridView)().First(Function(g) g.Parent.Text = "dtRecibo").DataSource, DataTable).Rows(0)
        Assert.Equal({"5", "CLIENTE OITO", "R", "PARCELA 1", "EMPRESA"}, {linha("Documento"), linha("NClifor"), linha("DestPagamosOURecebemos"), linha("Referente"), linha("EmitFant")})
        Assert.Equal(150.0, CDbl(linha("Total")))
        ' Lowering the case lets the total in words match whatever casing the report produces.
        Assert.Equal("cento e cinquenta reais", linha("valorExtenco").ToString.ToLower)
    End Sub

    ''' <summary>
    ''' Yields each descendant in depth-first order, with a parent before its children, so nested
    ''' grids and tab pages are reached.
    ''' </summary>
    Private Shared Iterator Function Controles(c As Control) As IEnumerable(Of Control)
        For Each filho As Control In c.Controls
            Yield filho
            For Each neto In Controles(filho)
                Yield neto
            Next
        Next
    End Function
End Class
