' Tests the customer, payroll and customer email services, each against a new database. Customers
' must receive sequential codes and be found by CPF. Closing an employee's month must mark only
' that employee's entries for that month. Email rows must stay separate for each customer.
Imports System.Data.OleDb
Imports Cadastro.BLL
Imports Key.Entidades
Imports Xunit

''' <summary>
''' Classes that share the "Banco" collection never run at the same time, because the connection
''' string they set is system-wide.
''' </summary>
<Collection("Banco")>
Public Class CadastroTests
    Implements IDisposable
    ''' <summary>
    ''' Each test gets its own instance, and with it an empty database. Dispose disconnects from it
    ''' and deletes the file.
    ''' </summary>
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    <Fact>
    Public Sub CustomersAddedTakeTheNextCodeAndAreFoundByCpf()
        ' On an empty table the first customer gets code 1 and the second gets code 2, which is
        ' checked below.
        For Each c In {("ANA SILVA", "11122233344"), ("BETO SOUZA", "55566677788")}
            Dim bo = New AdicionarClienteBo With {
                ._Pessoa = New Pessoa With {.Tipo = "CLI", .Pessoa = "F", .NCliFor = c.Item1, .Cid = "CUIABA", .UF = "MT", .DCad = Date.Today},
                ._Cliente = New Cliente With {.Cpf = c.Item2}}
            Assert.True(bo.AdicionarCliente())
        Next
        ' The Pessoa is empty and only the CPF is set, so the search finds only BETO SOUZA.
        Dim busca = New ObterRelacaoClientesBo With {._Pessoa = New Pessoa, ._Cliente = New Cliente With {.Cpf = "55566677788"}}
        Dim dt = busca.ObterRelacaoClientes()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(2, CInt(dt.Rows(0)("CCliFor")))
        Assert.Equal("BETO SOUZA", dt.Rows(0)("NCliFor"))
        Assert.Equal("CUIABA", dt.Rows(0)("Cid"))
    End Sub

    <Fact>
    Public Sub MonthClosingMarksEveryEntryOfTheEmployeesMonth()
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' The entries and the closing run under pt-BR, and the caller's culture is restored in
        ' Finally.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            ' Employee 7 has two entries in March and one in April, and employee 8 has one in
            ' March. Closing 7's March should mark only the first two.
            For Each m In {(7, #3/1/2024#), (7, #3/20/2024#), (7, #4/2/2024#), (8, #3/10/2024#)}
                Assert.True(New AdicionarCX_FolhaBo().AdicionarCX_Folha(CClifor:=m.Item1, CHp:=1, DMov:=m.Item2, Valor:=100))
            Next
            ' The payroll screen passes the first day of the month.
            Assert.True(New AlterarCX_FolhaBo().FechouMes(7, #3/1/2024#))
            Dim dt As New DataTable
            ' The table is read directly, outside the services, so the test sees the stored fecha
            ' values in the order they were inserted.
            Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & banco.Arquivo)
                cn.Open()
                Call New OleDbDataAdapter(New OleDbCommand With {.CommandText = "SELECT fecha FROM CX_FOLHA ORDER BY ID", .Connection = cn}).Fill(dt)
            End Using
            ' Only 7's two March rows receive "SAL 03/2024". The April row and employee 8's row
            ' stay empty.
            Assert.Equal({"SAL 03/2024", "SAL 03/2024", "", ""}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub CustomerEmailListCreatesItsTableThenKeepsEachClientsEmails()
        ' On a new database, the list for customer 7 starts with no rows.
        Assert.Equal(0, New ObterRelacaoEmailsClienteBo().ObterRelacaoEmailsCliente(7).Rows.Count)
        Assert.True(New AdicionarEmailClienteBo().IncluirEmail(7, "NFE", "a@b.com"))
        Assert.True(New AdicionarEmailClienteBo().IncluirEmail(8, "NFE", "x@y.com"))
        ' Customer 8's email is not included, so customer 7 has exactly one row.
        Dim dt = New ObterRelacaoEmailsClienteBo().ObterRelacaoEmailsCliente(7)
        Assert.Equal(1, dt.Rows.Count)
        ' The change is aimed at the ID of the listed row, and the list then returns the new
        ' address.
        Assert.True(New AlterarEmailClienteBo().AlterarEmail(CInt(dt.Rows(0)("ID")), 7, "NFE", "c@d.com"))
        Assert.Equal("c@d.com", New ObterRelacaoEmailsClienteBo().ObterRelacaoEmailsCliente(7).Rows(0)("Email"))
    End Sub
End Class
