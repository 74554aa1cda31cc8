' Exercises the receivables and safe-balance code through the program's own DAO and BO classes.
' Each fact writes rows and reads them back through the query BOs, checking balances, days
' overdue, due-date buckets and the "was it generated" check. A BancoDeTeste is made for each test
' instance, since xUnit builds the class anew for every fact, and Dispose releases it. The "Banco"
' collection keeps these classes from running in parallel with the other classes that share that
' collection.
Imports Financeiro.BLL
Imports Financeiro.DAL
Imports Key.Entidades
Imports Xunit

<Collection("Banco")>
Public Class FinanceiroTests
    Implements IDisposable
    Private ReadOnly banco As New BancoDeTeste()
    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    ''' <summary>
    ''' Writes one receivable with Saldo equal to Valor, so nothing is paid yet, and with today as
    ''' both emission and movement date. The Assert fails the calling test if the DAO reports that
    ''' the insert failed.
    ''' </summary>
    Private Shared Sub Receber(doc As String, cclifor As Integer, valor As Double, venc As Date)
        Dim dao = New AdicionarAReceberDao()
        dao._Areceber = New AReceber With {.Doc = doc, .CCliFor = cclifor, .NCliFor = "CLIENTE", .Valor = valor, .Saldo = valor, .DEmis = Date.Today, .DMov = Date.Today, .DVenc = venc}
        Assert.True(dao.AdicionarAReceber())
    End Sub

    <Fact>
    Public Sub ReceivableWrittenBy038IsSettledPartlyThrough028()
        Receber("NF100", 7, 300.0, Date.Today.AddDays(5))
        Dim dt = New ObterRelacaoContasAReceberBo().ObterRelacaoContasAReceber(Doc:="NF100")
        Assert.Equal(1, dt.Rows.Count)
        Dim id = CInt(dt.Rows(0)("ID"))
        Dim bo = New AlterarAReceberBo()
        ' Only ID and Saldo are set. The read that follows still shows Valor at 300, so the update
        ' lowers the balance from 300 to 120 without touching the original amount.
        bo._AReceber = New AReceber With {.ID = id, .Saldo = 120.0}
        Assert.True(bo.AlterarAReceber())
        dt = New ObterRelacaoContasAReceberBo().ObterRelacaoContasAReceber(Doc:="NF100")
        Assert.Equal(120.0, CDbl(dt.Rows(0)("Saldo")))
        Assert.Equal(300.0, CDbl(dt.Rows(0)("Valor")))
        ' The check looks the record up by table, document and client. NF101 was never written, so
        ' the same call for it returns False.
        Assert.True(New ChecarSejaFoiGeradoFinanceiroBo().ChecarSejaFoiGeradoFinanceiro("ARECEBER", "NF100", 7))
        Assert.False(New ChecarSejaFoiGeradoFinanceiroBo().ChecarSejaFoiGeradoFinanceiro("ARECEBER", "NF101", 7))
    End Sub

    <Fact>
    Public Sub OverdueClientCountsItsDaysOverdue()
        ' The due date is ten days back, so the overdue query for client 9 reports DiasVencido =
        ' 10. The same query for client 10, who has no receivables, returns no rows.
        Receber("NF200", 9, 50.0, Date.Today.AddDays(-10))
        Dim dt = New ObterClientesVencidosBo().ObterClientesVencidos(9)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(10, CInt(dt.Rows(0)("DiasVencido")))
        Assert.Equal(0, New ObterClientesVencidosBo().ObterClientesVencidos(10).Rows.Count)
    End Sub

    <Fact>
    Public Sub ReceivablesAreCountedAsOverdueDueTodayAndToCome()
        ' Client 1 gets four receivables: one 3 days overdue, one due today, and two due in 4 and
        ' 8 days. Passing Nothing counts all of them, so TOTAL GERAL is 4 = 1 + 1 + 2.
        Receber("A", 1, 10.0, Date.Today.AddDays(-3))
        Receber("B", 1, 10.0, Date.Today)
        Receber("C", 1, 10.0, Date.Today.AddDays(4))
        Receber("D", 1, 10.0, Date.Today.AddDays(8))
        Dim dt = New ObterAreceberVencido_VenceHoje_AvencerBo().ObterAreceberVencido_VenceHoje_Avencer(Nothing)
        Assert.Equal(4, CInt(dt.Rows(0)("TOTAL GERAL")))
        Assert.Equal(1, CInt(dt.Rows(0)("TOTAL VENCIDO")))
        Assert.Equal(1, CInt(dt.Rows(0)("VENCE HOJE")))
        Assert.Equal(2, CInt(dt.Rows(0)("A VENCER")))
    End Sub

    <Fact>
    Public Sub SafeBalanceIsTheLastMovementsOrThePreviousOne()
        ' Two movements on the same day, 100 in and then 30 out, each carrying its balance before
        ' and after: 0 to 100, then 100 to 70.
        For Each m In {New CX_COFRE With {.DMov = Date.Today, .DC = "C", .Valor = 100, .Saldo_ant = 0, .Saldo_Atu = 100, .Origem1 = "X1", .fechado = False},
                       New CX_COFRE With {.DMov = Date.Today, .DC = "D", .Valor = 30, .Saldo_ant = 100, .Saldo_Atu = 70, .Origem1 = "X2", .fechado = False}}
            Dim add = New AdicionarCX_COFREBo()
            add._CX_COFRE = m
            Assert.True(add.AdicionarCX_COFRE())
        Next
        Dim bo = New ObtemSaldoAtualCofreBo()
        ' With True the query returns 70, the current balance of the last movement, and also
        ' leaves it in VALORRESOULDADO. With False, on a new BO, it returns 100, the balance
        ' before that last movement.
        Assert.Equal(70.0, bo.ObtemSaldoAtualCofre(True))
        Assert.Equal(70.0, bo.VALORRESOULDADO)
        Assert.Equal(100.0, New ObtemSaldoAtualCofreBo().ObtemSaldoAtualCofre(False))
    End Sub
End Class
