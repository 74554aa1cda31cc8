' Seeds one company, two receipts on account 10 (1000 and 500) and one payment on account 20
' (300), all on day 5 of the current month. It then adds a template whose revenue and expense
' groups point at those accounts, runs the statement screen and reads the dtDRe grid of the print
' form. Rows are keyed by description so each account's total and the result line can be checked
' by name. Dispose disposes every open form before releasing the database.
Imports System.Data.OleDb
Imports System.Globalization
Imports Xunit

''' <summary>
''' The income statement of 042 run from its parameter screen over a test database: the amounts
''' received and paid in the month on the template's accounts come out, with the result line, in
''' the dtDRe table bound to the report.
''' </summary>
<Collection("Banco")>
Public Class RptFinanceiroDRE1Tests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub ReceivedAndPaidAmountsOfTheMonthComeOutInTheStatement()
        ' Invariant MM/dd/yyyy inside # gives a Jet date literal independent of the machine's
        ' culture. Day 5 exists in every month.
        Dim dia As String = "#" & New Date(Date.Today.Year, Date.Today.Month, 5).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            For Each texto In {"INSERT INTO KEY_EMPRESA (CEmpr, NEmpr, Fant, [End], Bair, Cid, Cep, UF, Fone, email, CGC, IE) VALUES (1, 'EMPRESA', 'FANTASIA', 'RUA', 'CENTRO', 'CUIABA', '78000000', 'MT', '65', 'a@b.example', '11222333000181', 'ISENTO')",
                               "INSERT INTO CX_RECEBIDAS (CClifor, CCONTA, DMov, DEmis, Doc, Recebido, Valor, Desab) VALUES (8, 10, " & dia & ", " & dia & ", 'R1', 1000, 1000, False)",
                               "INSERT INTO CX_RECEBIDAS (CClifor, CCONTA, DMov, DEmis, Doc, Recebido, Valor, Desab) VALUES (8, 10, " & dia & ", " & dia & ", 'R2', 500, 500, False)",
                               "INSERT INTO CX_PAGAS (CClifor, CCONTA, DMov, DEmis, DOC, Pago, Valor, Desab) VALUES (8, 20, " & dia & ", " & dia & ", 'P1', 300, 300, False)"}
                Using cmd As New OleDbCommand With {.CommandText = texto, .Connection = cn}
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' The default template that the program makes on first use, with a revenue and an expense group.
        Call New Cadastro.BLL.ObterRelacaoPadraoDreBo().ObterRelacaoPadraoDre()
        Dim modelo As New Cadastro.BLL.AdicionarModelos_DReBo
        ' Each group gets a title row with no account, followed by an account row pointing at 10
        ' or 20, the accounts used by the receipts and the payment above.
        modelo.AdicionarModelos_DRe(1, 1, "RECEITA BRUTA", "", "", 100, "C", "=", "")
        modelo.AdicionarModelos_DRe(1, 1, "", "10", "VENDAS", 100, "C", "+", "")
        modelo.AdicionarModelos_DRe(1, 2, "DESPESAS", "", "", 100, "D", "-", "")
        modelo.AdicionarModelos_DRe(1, 2, "", "20", "ALUGUEL", 100, "D", "-", "")

        Dim f As New RPT.Financeiro.DRE_1.frmParametro With {.usuario = New Loguin.Entidades.Key_Usuario With {.CUsuario = 1, .NUsuario = "ADMIN"},
                                                             .DadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo().ObtemDadosEmpresaLogada()}
        f.Show()
        f.ProcessarRelatorio()

        Dim impressao = Application.OpenForms.Cast(Of Form)().Last(Function(x) x.Name = "frmPrinter")
        ' Picks the grid whose parent TabPage is titled dtDRe.
        Dim dre = CType(Controles(impressao).OfType(Of DataGridView)().First(Function(g) g.Parent.Text = "dtDRe").DataSource, DataTable)
        ' ToDictionary needs every DescricaoCDre to be unique, and throws if one repeats.
        Dim valores = dre.Rows.Cast(Of DataRow)().ToDictionary(Function(r) r("DescricaoCDre").ToString, Function(r) CDbl(r("ValorCDre")))
        Assert.Equal(1500.0, valores("VENDAS"))
        Assert.Equal(300.0, valores("ALUGUEL"))
        ' 1500 received minus 300 paid gives 1200.
        Assert.Equal(1200.0, valores("RESULTADO LÍQUIDO DO EXERCÍCIO"))
    End Sub

    ''' <summary>
    ''' Depth-first walk over the form's controls, yielding each child before its descendants.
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
