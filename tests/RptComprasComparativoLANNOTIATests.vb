' Seeds the test database with one company, group, subgroup, section, purchase operation, supplier
' and product. The product gets one entry of 40 and one exit of 12.5, both on day 2 of the current
' month, plus the matching ENTRADA document. Each test then runs a parameter screen of the
' purchase reports and reads the tables its print form shows. Relatorio finds the last open form
' with a given name and maps each TabPage title to its grid's DataTable, walking the whole control
' tree through Controles. Dispose disposes every open form before releasing the database.
Imports System.Data.OleDb
Imports System.Globalization
Imports RPT.Compras.Comparativo.LANNOTIA
Imports Xunit

''' <summary>
''' The purchase reports of 022 run from their parameter screens over a test database; the rows the
''' screens' queries find come out in the tables bound to the report (shown by the viewer).
''' </summary>
<Collection("Banco")>
Public Class RptComprasComparativoLANNOTIATests
    Implements IDisposable

    Private ReadOnly banco As New BancoDeTeste()
    ''' <summary>
    ''' Formatting with the invariant culture as MM/dd/yyyy inside # gives a Jet date literal that
    ''' does not depend on the machine's culture. Day 2 exists in every month, so the date always
    ''' falls inside the current month.
    ''' </summary>
    Private ReadOnly dia As String = "#" & New Date(Date.Today.Year, Date.Today.Month, 2).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"

    Public Sub New()
        ' The statements run in order on one connection. ES_PRODUTO gets an entry 'E' of 40 and an
        ' exit 'S' of 12.5 for product 12 and supplier 7. ENTRADA repeats the entry's document
        ' 000101 with total 50.
        Gravar("INSERT INTO KEY_EMPRESA (CEmpr, NEmpr, Fant, [End], Bair, Cid, Cep, UF, Fone, email, CGC, IE) VALUES (1, 'EMPRESA', 'FANTASIA', 'RUA', 'CENTRO', 'CUIABA', '78000000', 'MT', '65', 'a@b.example', '11222333000181', 'ISENTO')",
               "INSERT INTO GRUPO (CGRU, NGru) VALUES (1, 'FERRAGENS')", "INSERT INTO SUBGRUPO (CSUB, NSub) VALUES (1, 'PARAFUSOS')", "INSERT INTO SECAO (CSEC, NSec) VALUES (1, 'LOJA')",
               "INSERT INTO COI (CCoi, NCOI, Class, Devol, Diverso, Transf, Conv, Fisico, Fiscal) VALUES ('1', 'COMPRA', 'COMPRA', False, False, False, False, True, True)",
               "INSERT INTO CLIFOR (CCLifor, NCliFor) VALUES (7, 'FORNECEDOR SETE')",
               "INSERT INTO PRODUTO (CProd, NProd, Ref, CGru, CSub, CSec, Fisico, Fiscal, Fabrica, Venda, Desab, NHabil, NEstoque) VALUES (12, 'PARAFUSO', 'P10', 1, 1, 1, 30, 28, 2.5, 1.2, False, False, False)",
               "INSERT INTO ES_PRODUTO (Tipo, CProd, NProd, Ref, DEmis, Quant, VUn1, VTot, CST, CCFOP, CCLIFOR, CCOI, Doc, Status) VALUES ('E', 12, 'PARAFUSO', 'P10', " & dia & ", 40, 1.25, 50, '000', '1102', 7, 1, '000101', '')",
               "INSERT INTO ES_PRODUTO (Tipo, CProd, NProd, Ref, DEmis, Quant, VUn1, VTot, CST, CCFOP, CCLIFOR, CCOI, Doc, Status) VALUES ('S', 12, 'PARAFUSO', 'P10', " & dia & ", 12.5, 2, 25, '000', '5102', 7, 1, '000201', '')",
               "INSERT INTO ENTRADA (Doc, DEmis, DMov, CClifor, CCOI, VDoc, VProd, BICMS, VICMS, BStrib, VStrib, VIPI, VFrete, VOutro, VDesc, Status) VALUES ('000101', " & dia & ", " & dia & ", 7, 1, 50, 50, 0, 0, 0, 0, 0, 0, 0, 0, '')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub EntriesAndExitsOfAProductComeOutInTheComparison()
        ' The screen gets a logged-in user and the company data read back from the KEY_EMPRESA row
        ' seeded above.
        Dim f As New frmParametrosRpt With {.usuario = New Loguin.Entidades.Key_Usuario With {.CUsuario = 1, .NUsuario = "ADMIN"},
                                            .DadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo().ObtemDadosEmpresaLogada()}
        f.Show()
        f.ProcessarRelatorio()
        Dim linha = Relatorio("frmPrinter")("dtResultado").Rows.Cast(Of DataRow)().Single()
        ' Diferenca is entries minus exits: 40 - 12.5 = 27.5.
        Assert.Equal({12, 40.0, 12.5, 27.5, 7}, {linha("CProd"), linha("Entrada"), linha("Saida"), linha("Diferenca"), linha("CClifor")})
        ' dtEmpresa carries the trade name from the seeded KEY_EMPRESA row.
        Assert.Equal("FANTASIA", Relatorio("frmPrinter")("dtEmpresa").Rows(0)("Fant"))
    End Sub

    <Fact>
    Public Sub PurchasesOfThePeriodComeOutInTheEntriesReport()
        Dim f As New frmParametrosCo With {.usuario = New Loguin.Entidades.Key_Usuario With {.CUsuario = 1, .NUsuario = "ADMIN"},
                                           .DadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo().ObtemDadosEmpresaLogada()}
        f.Show()
        ' On this screen, Relaciona and PreparaRelatorio run before ProcessarRelatorio.
        f.Relaciona()
        f.PreparaRelatorio()
        f.ProcessarRelatorio()
        Dim linha = Relatorio("frmPrinterCO")("dtEntrada").Rows.Cast(Of DataRow)().Single()
        ' VDoc is compared as text, so the stored 50 must format as plain "50".
        Assert.Equal({"000101", "FORNECEDOR SETE", "50"}, {linha("Doc"), linha("NClifor"), linha("VDoc").ToString})
    End Sub

    Private Sub Gravar(ParamArray comandos() As String)
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
            cn.Open()
            For Each texto In comandos
                Using cmd As New OleDbCommand With {.CommandText = texto, .Connection = cn}
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>The tables the open print form's viewer shows, by name.</summary>
    Private Shared Function Relatorio(nome As String) As Dictionary(Of String, DataTable)
        ' Last takes the most recently opened form with that name if several are open.
        Dim f = Application.OpenForms.Cast(Of Form)().Last(Function(x) x.Name = nome)
        ' Each TabPage's first DataGridView must be bound to a DataTable. ToDictionary throws if
        ' two pages share a title.
        Return Controles(f).OfType(Of TabPage)().ToDictionary(Function(p) p.Text, Function(p) CType(p.Controls.OfType(Of DataGridView)().First().DataSource, DataTable))
    End Function

    ''' <summary>
    ''' Depth-first walk that yields each child before its descendants, so tab pages nested at any
    ''' depth are reached.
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
