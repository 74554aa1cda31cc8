' Two product queries over ObterRelacaoProdutos_2Dao that take an explicit connection string. One
' returns a DataTable built from twenty-six arguments. The other returns a List(Of PRODUTO) built
' from the first eighteen of those arguments. Both methods assign and clear the same
' _RelacaoProdutos field, creating a new DAO per call and forcing a garbage collection afterwards.
' Unlike the other classes, failures surface as plain Exception objects carrying only the original
' message text.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Key.Entidades
Imports Cadastro.DAL


Public Class ObterRelacaoProdutos_2Bo
    'Instância variaveis
    Private _RelacaoProdutos As ObterRelacaoProdutos_2Dao
    ''' <summary>
    ''' Holds the last DataTable result. The list method does not use it.
    ''' </summary>
    Dim relacaoProdutos As New DataTable

    ''' <summary>
    ''' LinhadeConexao is the only required argument. refinar defaults to True, while the other
    ''' Boolean? filters default to Nothing so the DAO can tell "not given" from False. Numeric
    ''' codes default to 0 and strings to "".
    ''' </summary>
    Public Function ObterRelacaoProdutos(ByVal LinhadeConexao As String, _
                                         Optional ByVal strQueri As String = "",
                                         Optional ByVal CProd As Integer = 0, _
                                         Optional ByVal NProd As String = "", _
                                         Optional ByVal Ref As String = "", _
                                         Optional ByVal Original As String = "", _
                                         Optional ByVal Marca As String = "", _
                                         Optional ByVal Tipo As String = "", _
                                         Optional ByVal CGru As Integer = 0, _
                                         Optional ByVal CSub As Integer = 0, _
                                         Optional ByVal CSec As Integer = 0, _
                                         Optional ByVal Desab As Boolean? = Nothing, _
                                         Optional ByVal Local As String = "", _
                                         Optional ByVal CBarra As String = "", _
                                         Optional ByVal Obs As String = "", _
                                         Optional ByVal MCF As Boolean? = Nothing,
                                         Optional travarinteira As Boolean? = Nothing,
                                         Optional refinar As Boolean = True,
                                         Optional oCClifor As Integer = 0,
                                         Optional oNCLifor As String = "",
                                         Optional ByVal Estoque As Boolean? = Nothing,
                                         Optional local2 As String = "",
                                         Optional ordemRef As Boolean = False,
                                          Optional ByVal EstoqueF As Boolean? = Nothing,
                                          Optional ByVal ValorV As Boolean? = Nothing,
                                         Optional dequeid As Integer = 0) As DataTable
        Try
            _RelacaoProdutos = New ObterRelacaoProdutos_2Dao

            ' All twenty-six values are positional and must stay in the DAO's order. Swapping two
            ' same-typed arguments, such as Local and local2, compiles but changes the query.
            relacaoProdutos = _RelacaoProdutos.ObterRelacaoProdutos(LinhadeConexao, strQueri, CProd, NProd, Ref, _
                                                                    Original, Marca, Tipo, CGru, CSub, CSec, Desab, _
                                                                    Local, CBarra, Obs, MCF, travarinteira, refinar, oCClifor, oNCLifor, Estoque, local2, ordemRef, EstoqueF, ValorV, dequeid)
            If relacaoProdutos Is Nothing Then
                ' A bare Exception with the default message is raised when the DAO returns
                ' Nothing, and the Catch below immediately rewraps it.
                Throw New Exception
            End If
            Return relacaoProdutos
        Catch ex As Exception
            ' Every failure, SQL errors included, becomes a plain Exception with only the message.
            ' Callers can tell failures apart only by message text.
            Throw New Exception(ex.Message)
        Finally
            ' Runs after Return has captured the table. Overlapping calls on one instance would
            ' share and clear this same field.
            _RelacaoProdutos = Nothing
            GC.Collect()
        End Try
    End Function
    ''' <summary>
    ''' Shares the first eighteen parameters and defaults with ObterRelacaoProdutos. It lacks the
    ''' client, stock, reference-order, value and dequeid filters, and returns typed PRODUTO items
    ''' instead of rows.
    ''' </summary>
    Public Function ObterRelacaoProdutosListOF(ByVal LinhadeConexao As String, _
                                         Optional ByVal strQueri As String = "",
                                         Optional ByVal CProd As Integer = 0, _
                                         Optional ByVal NProd As String = "", _
                                         Optional ByVal Ref As String = "", _
                                         Optional ByVal Original As String = "", _
                                         Optional ByVal Marca As String = "", _
                                         Optional ByVal Tipo As String = "", _
                                         Optional ByVal CGru As Integer = 0, _
                                         Optional ByVal CSub As Integer = 0, _
                                         Optional ByVal CSec As Integer = 0, _
                                         Optional ByVal Desab As Boolean? = Nothing, _
                                         Optional ByVal Local As String = "", _
                                         Optional ByVal CBarra As String = "", _
                                         Optional ByVal Obs As String = "", _
                                         Optional ByVal MCF As Boolean? = Nothing,
                                          Optional travarinteira As Boolean? = Nothing,
                                         Optional refinar As Boolean = True) As List(Of PRODUTO)
        ' The empty list is replaced by whatever the DAO returns, so it is never what the caller
        ' receives.
        Dim relacaoProdutosList As New List(Of PRODUTO)
        Try
            _RelacaoProdutos = New ObterRelacaoProdutos_2Dao

            ' The same positional-order rule applies as in the DataTable variant.
            relacaoProdutosList = _RelacaoProdutos.ObterRelacaoProdutosListOF(LinhadeConexao, strQueri, CProd, NProd, Ref, _
                                                                              Original, Marca, Tipo, CGru, CSub, CSec, Desab, _
                                                                              Local, CBarra, Obs, MCF, travarinteira, refinar)
            If relacaoProdutosList Is Nothing Then
                Throw New Exception
            End If
            Return relacaoProdutosList
        Catch ex As Exception
            ' Failures are rethrown as plain Exception with the message, as in the DataTable
            ' method.
            Throw New Exception(ex.Message)
        Finally
            _RelacaoProdutos = Nothing
            GC.Collect()
        End Try
    End Function


End Class
