' Updates a product's stock and purchase fields in PRODUTO, and carries a change in physical stock
' over to the component rows listed for it in ProdAgru. When AoEstoqueAtual is True, the
' quantities in _PRODUTO are first merged with the stored Fisico and Fiscal using Operador "+" or
' "-". The stored values come from the caller's table or from a fresh ObterRelacaoProdutos_2Dao
' lookup. Conectar must open the shared connection before either transaction starts: component
' rows are rewritten and committed first, then one UPDATE writes the collected fields of _PRODUTO.
' Option Strict Off is relied on for the late-bound Object concatenation and the implicit
' string-to-Double conversions below.
Option Strict Off
Imports System.Data
Imports System.Data.OleDb

Imports Loguin.DAL.Conexao
Imports Key.Entidades

Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' AlterarEstoqueProduto disposes Command and sets it to Nothing in its Finally, so an instance has
''' no command left for a second call.
''' </summary>
Public Class AlterarEstoqueProdutoDao

    ''' <summary>
    ''' Transaction for the final PRODUTO update only; the Catch rolls it back and the Finally
    ''' disposes and clears it.
    ''' </summary>
    Private _transacao As System.Data.OleDb.OleDbTransaction = Nothing
    ''' <summary>
    ''' The caller fills this before the call. CProd selects the row, and Fisico, Fiscal, UVenda,
    ''' DUCom, QEmb, Un and CCliFor supply the values to write. With AoEstoqueAtual, Fisico and
    ''' Fiscal are overwritten with the merged stock and UFabrica with the stored Fabrica.
    ''' </summary>
    Public _PRODUTO As PRODUTO
    Private Command As New System.Data.OleDb.OleDbCommand
    Private _ObterRelacaoProduto As ObterRelacaoProdutosDao
    ''' <summary>
    ''' Source row for the stock merge, either the caller's table or a fresh lookup; only row 0 is
    ''' read.
    ''' </summary>
    Private dtProdutoTmp As System.Data.DataTable


    ''' <summary>
    ''' Função para alterar o estoque de produtos da tabela de produtos
    ''' </summary>
    ''' <returns>True ou False</returns>
    ''' <remarks></remarks>
    Public Function AlterarEstoqueProduto(Optional ByVal AoEstoqueAtual As Boolean = False, Optional ByVal Operador As String = "", _
                                          Optional ByVal _mdtProduto As DataTable = Nothing, Optional ByVal UVenda As Double = 0, _
                                          Optional ByVal UFabrica As Double = 0) As Boolean

        Dim _Flag As Boolean = False '.......:...............tipo de dado a ser retornado pela Função
        ' Holds the physical quantity as typed, before the merge, and is multiplied by each
        ' ProdAgru Quant in the component update. It stays 0 when AoEstoqueAtual is False, so
        ' components are then rewritten with an unchanged Fisico.
        Dim _estoqueFisico As Double
        Try
            _estoqueFisico = 0
            '-------------------------------------------------------------------------------------------
            'Esta função adiciona ou subtrai o Valor, que está no objeto, ao estoque disponível do
            'produto, sempre somando o Valor ao já existente. Esta rotina pode trabalhar de duas maneiras
            '-------------------------------------------------------------------------------------------
            'Para uma página de Entradas ou Saidas de produtos
            'A primeira maneira é: com os campos FISICO e FISCAL preenchidos com o Valor ja atualizado 
            'para cada campo, ou seja, o cliente determina as quantidades de cada campo de estoque, por
            'exemplo, se o estoque atual for:  Fisico:2 Fiscal:6 temos um estoque Geral de 8 produtos.
            'No momento da compra o cliente decide comprar todos os 8 produto, 2 ele leva fora da nota e
            'E 6  com nota, para isso, o usuário informa os campos FISICO e FISCAL e o programa vai somar o 
            'Valor a todos eles. De tal modo que o estoque atual ficará negativo: Estoque Geral = -6
            '-------------------------------------------------------------------------------------------
            'Para uma página de Manutenção do Produtos
            'A segunda maneira de trabalhar é não informa os valores dos campos FISICO e FISCAL e sim 
            'informar apenas a quantidade de produtos do estoque genérico, exemplo, se o estoque genérico for:5.
            'O cliente adquere 1 produto inteiramente fora de nota, a rotina vai subitrair 1 do cambo Físico. Assim:
            '5 - 1 = Estoque genérico 4. Estoque Físico=-1 
            '-------------------------------------------------------------------------------------------

            '=======================================================
            'Somar ou subtrair o Valor do estoque atual do produto
            '=======================================================
            If AoEstoqueAtual = True Then
                Dim _estoqueFiscal As Double = 0
                Dim _estoqueFisicoDb As Double = 0

                Try
                    '..........................:.obter dados do produto através do comando SELECT
                    dtProdutoTmp = New DataTable
                    ' With no caller table, the product is looked up by _PRODUTO.CProd through
                    ' ObterRelacaoProdutos_2Dao.
                    If _mdtProduto Is Nothing Then
                        Dim _ObterRelacaoProduto2 As ObterRelacaoProdutos_2Dao
                        _ObterRelacaoProduto2 = New ObterRelacaoProdutos_2Dao
                        dtProdutoTmp = _ObterRelacaoProduto2.ObterRelacaoProdutos(Loguin.DAL.Conexao.connection.ConnectionString.Trim, "", _PRODUTO.CProd, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                        _ObterRelacaoProduto2 = Nothing
                        GC.Collect()
                    Else
                        dtProdutoTmp = _mdtProduto
                    End If

                    '.....................................:.se existir produto
                    If dtProdutoTmp.Rows.Count > 0 Then

                        ' Stored Fisico and Fiscal, converted with isNumero, are the base that the
                        ' screen quantities are added to or subtracted from.
                        _estoqueFisicoDb = isNumero(dtProdutoTmp.Rows(0).Item("Fisico").ToString) 'Recebido do Banco

                        _estoqueFiscal = isNumero(dtProdutoTmp.Rows(0).Item("Fiscal").ToString)
                    End If

                Catch ex As Exception
                    Throw New System.Exception(ex.Message)
                Finally
                    ' Everything from here runs in the Finally, so it also runs when the lookup
                    ' threw. That exception still reaches the outer Catch afterwards.
                    _ObterRelacaoProduto = Nothing
                    GC.Collect()

                    If UVenda > 0 Then
                        _PRODUTO.UVenda = UVenda
                    End If


                    ' UFabrica takes the stored Fabrica value (DataTable column lookup by name
                    ' ignores case here). The new Fabrica comes from the UFabrica argument, and
                    ' the old value is written back as UFabrica only with "+".
                    _PRODUTO.UFabrica = isNumero(dtProdutoTmp.Rows(0).Item("fABRICA").ToString)
                    If UFabrica > 0 Then
                        _PRODUTO.Fabrica = UFabrica
                    End If


                    Try
                        ' If Fisico holds no value, reading Value throws and the typed quantity
                        ' counts as 0.
                        _estoqueFisico = _PRODUTO.Fisico.Value 'Para o estoque Físico oRecebido da tela
                    Catch ex As Exception
                        _estoqueFisico = 0
                    End Try

                    ' Only positive screen quantities are merged. Example: stored Fisico 10 and
                    ' screen Fisico 3 give 13 with "+" and 7 with "-". A zero or negative screen
                    ' value is not merged and is written as typed, as is every field when Operador
                    ' is anything else.
                    If Operador = "+" Then

                        If _PRODUTO.Fisico > 0 Then
                            _estoqueFisicoDb = _estoqueFisicoDb + _PRODUTO.Fisico
                            _PRODUTO.Fisico = _estoqueFisicoDb

                        End If

                        If _PRODUTO.Fiscal > 0 Then
                            _estoqueFiscal = _estoqueFiscal + _PRODUTO.Fiscal
                            _PRODUTO.Fiscal = _estoqueFiscal
                        End If

                    ElseIf Operador = "-" Then

                        ' Subtraction can go below zero: stored Fisico 2 minus screen 8 writes -6.
                        If _PRODUTO.Fisico > 0 Then
                            _estoqueFisicoDb = _estoqueFisicoDb - _PRODUTO.Fisico
                            _PRODUTO.Fisico = _estoqueFisicoDb
                        End If

                        If _PRODUTO.Fiscal > 0 Then
                            _estoqueFiscal = _estoqueFiscal - _PRODUTO.Fiscal
                            _PRODUTO.Fiscal = _estoqueFiscal
                        End If

                    End If


                End Try

            End If

            ' Opens the shared connection that both transactions below start on; Desconectar in
            ' the outer Finally closes it.
            Conectar()
            '-----------------------------------------------------------------------
            If _PRODUTO.Fisico > 0 Then

                Dim Command2 As New OleDbCommand
                Dim dtTmp2 As New DataTable
                Using olCon2 As New OleDbConnection(connection.ConnectionString.Trim)
                    With Command2
                        ' _sql3 pairs a column fragment with its placeholder, and an empty
                        ' placeholder skips that filter. Only row 0 is filled; row 1 holds
                        ' Nothing, which compares equal to "" under Option Strict Off.
                        Dim _sql3(1, 1) As Object, _c3 As Integer, _w3 As Object : _c3 = 0 : _w3 = ""
                        .Parameters.Clear()
                        _sql3(0, 0) = "CAgru="
                        ' Without a positive CProd no filter is added, and the query returns every
                        ' ProdAgru row.
                        If _PRODUTO.CProd.Value > 0 Then
                            _sql3(0, 1) = "?"
                            .Parameters.Add("@CAgru", OleDbType.Integer).Value = _PRODUTO.CProd.Value
                        Else
                            _sql3(0, 1) = ""
                        End If
                        For _i As Integer = 0 To 1
                            If _sql3(_i, 1) <> "" Then
                                _c3 = _c3 + 1
                                _w3 = _w3 & _sql3(_i, 0) & _sql3(_i, 1) & " AND "
                            End If
                        Next _i

                        If _w3.ToString <> "" Then
                            ' Cuts the trailing " AND " (5 characters), so "CAgru=? AND " becomes
                            ' "WHERE CAgru=?".
                            _w3 = "WHERE " & Microsoft.VisualBasic.Left(_w3, Len(_w3) - 5)
                        End If

                        '................:colocar condição WHERE no comando sql

                        Dim sqlTmp3 As String = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD " & _
                                                "From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & _
                                                _w3 & " order By ProdAgru.ID"

                        ' This read uses its own connection built from the connection string,
                        ' apart from the shared one.
                        olCon2.Open()
                        .Connection = olCon2
                        .CommandType = System.Data.CommandType.Text
                        .CommandText = sqlTmp3
                        Dim _adp3 As OleDbDataAdapter = Nothing

                        _adp3 = New OleDbDataAdapter(Command2)
                        dtTmp2 = New DataTable
                        _adp3.Fill(dtTmp2)
                        '....................:esvaziar memória temporáriamente
                        '....................:para evitar vazamentode memória
                        Command2.Dispose()
                        olCon2.Close()
                    End With
                End Using


                If dtTmp2.Rows.Count > 0 Then
                    '-----------------------------------------
                    Dim _Transacao2 As System.Data.OleDb.OleDbTransaction
                    Dim _produto2 As New Key.Entidades.PRODUTO
                    Dim Command3 As System.Data.OleDb.OleDbCommand
                    _Transacao2 = Nothing
                    Command3 = New System.Data.OleDb.OleDbCommand
                    Command3 = New System.Data.OleDb.OleDbCommand
                    ' Component writes get their own transaction on the shared connection. It
                    ' commits before the main update starts, so a later failure there does not
                    ' undo them.
                    _Transacao2 = connection.BeginTransaction(IsolationLevel.ReadCommitted)

                    With Command3
                        .Connection = connection
                        .CommandType = CommandType.Text
                        For Each Linha As DataRow In dtTmp2.Rows
                            ' Each ProdAgru row gives a component CProd and its Quant per unit;
                            ' the component's current Fisico is read again for every row.
                            Dim _Cprod As Integer = Linha.Item("CProd")
                            Dim _dtExist2 As DataTable
                            Dim _ObterRelacao2 As ObterRelacaoProdutos_2Dao
                            _ObterRelacao2 = New ObterRelacaoProdutos_2Dao
                            _dtExist2 = _ObterRelacao2.ObterRelacaoProdutos(connection.ConnectionString.Trim, "", _Cprod, "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            _ObterRelacao2 = Nothing
                            GC.Collect()

                            If _dtExist2.Rows.Count > 0 Then
                                '---------------------------------------------------------
                                Dim _sql2(1, 1) As Object
                                Dim _nvs As Object = Nothing

                                Dim _Fisico2 As Double
                                Dim _Peso2 As Double

                                ' Example: Quant 2, typed Fisico 3, component Fisico 50 gives 56
                                ' with "+" and 44 with "-". Only these two operators recompute the
                                ' value.
                                If Operador = "+" Then
                                    _Peso2 = (CDbl(Linha.Item("Quant")) * _estoqueFisico)
                                    ' The trimmed text is converted to Double implicitly under
                                    ' Option Strict Off.
                                    _Fisico2 = _dtExist2.Rows(0).Item("Fisico").ToString.Trim
                                    _Fisico2 = _Fisico2 + _Peso2
                                    _produto2.Fisico = _Fisico2

                                ElseIf Operador = "-" Then
                                    _Peso2 = (CDbl(Linha.Item("Quant")) * _estoqueFisico)
                                    _Fisico2 = _dtExist2.Rows(0).Item("Fisico").ToString.Trim
                                    _Fisico2 = _Fisico2 - _Peso2
                                    _produto2.Fisico = _Fisico2
                                End If

                                _sql2(0, 0) = "Fisico="
                                _sql2(0, 1) = "?"
                                ' One positional parameter matches the single "?" in the SET list;
                                ' CProd in the WHERE is appended as text.
                                Command3.Parameters.AddWithValue("?", _produto2.Fisico)

                                For _i As Integer = 0 To 1
                                    If _sql2(_i, 1) <> "" Then
                                        _nvs = _nvs & _sql2(_i, 0) & _sql2(_i, 1) & ","
                                    End If
                                Next _i

                                Dim Q2 As Integer : Q2 = _nvs.ToString.Length - 1
                                If _nvs.ToString.Trim <> "" Then
                                    If Right(_nvs, 1) = "," Then
                                        _nvs = Left(_nvs, Q2)
                                    End If
                                End If

                                ' Builds, for example, "UPDATE PRODUTO SET Fisico=? Where
                                ' CProd=17". Clearing the parameters afterwards lets the next
                                ' component start with none.
                                Dim _sqlu2 As String : _sqlu2 = "UPDATE PRODUTO SET " & _nvs & " Where CProd=" & _Cprod
                                Command3.CommandText = _sqlu2
                                Command3.Transaction = _Transacao2
                                Command3.ExecuteNonQuery()
                                Command3.Parameters.Clear()

                            End If

                        Next

                    End With

                    _Transacao2.Commit()

                    If Not _Transacao2 Is Nothing Then
                        _Transacao2.Dispose()
                        _Transacao2 = Nothing
                    End If
                    If Not Command3 Is Nothing Then
                        Command3.Cancel()
                        Command3.Dispose()
                        Command3 = Nothing
                    End If

                End If

            End If


            ' The main update runs in a second transaction on the same connection, started only
            ' after the component one has committed.
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection
            With Command
                .Connection = connection
                .CommandType = System.Data.CommandType.Text
                Dim _sql As String '...............................:comando 
                _sql = ""

                ' The slots are filled in order, and each filled slot adds its parameter at that
                ' moment. OleDb binds "?" by position, so placeholder order and parameter order
                ' must stay in step. Slot 9 is never filled.
                Dim _sqlU2(9, 1) As Object
                Dim _c As Integer : _c = 0
                Dim _nv As Object = ""
                Dim _nv2 As Object = ""

                If Not _PRODUTO.Fisico Is Nothing Then
                    _sqlU2(0, 0) = "Fisico="
                    _sqlU2(0, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fisico)
                Else
                    _sqlU2(0, 1) = ""
                End If

                If Not _PRODUTO.Fiscal Is Nothing Then
                    _sqlU2(1, 0) = "Fiscal="
                    _sqlU2(1, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.Fiscal)
                Else
                    _sqlU2(1, 1) = ""
                End If

                ' UVenda and CCliFor are written only when positive, and Fabrica only when the
                ' UFabrica argument is positive.
                If _PRODUTO.UVenda > 0 Then
                    _sqlU2(2, 0) = "UVenda="
                    _sqlU2(2, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UVenda)
                Else
                    _sqlU2(2, 1) = ""
                End If

                If UFabrica > 0 Then
                    _sqlU2(3, 0) = "Fabrica="
                    _sqlU2(3, 1) = "?"
                    .Parameters.AddWithValue("?", UFabrica)
                Else
                    _sqlU2(3, 1) = ""
                End If

                If Not _PRODUTO.DUCom Is Nothing Then
                    _sqlU2(4, 0) = "DUCom="
                    _sqlU2(4, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.DUCom)
                Else
                    _sqlU2(4, 1) = ""
                End If

                If Not _PRODUTO.QEmb Is Nothing Then
                    _sqlU2(5, 0) = "QEmb="
                    _sqlU2(5, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.QEmb)
                Else
                    _sqlU2(5, 1) = ""
                End If

                If _PRODUTO.Un.Trim <> "" Then
                    _sqlU2(6, 0) = "Un="
                    _sqlU2(6, 1) = "?"
                    ' Un is trimmed and cut to its first 2 characters.
                    .Parameters.AddWithValue("?", Left(_PRODUTO.Un.Trim, 2))
                Else
                    _sqlU2(6, 1) = ""
                End If

                ' UFabrica is written only when the trimmed Operador is "+".
                If Operador.Trim = "+" Then
                    _sqlU2(7, 0) = "UFabrica="
                    _sqlU2(7, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.UFabrica)
                Else
                    _sqlU2(7, 1) = ""
                End If

                If _PRODUTO.CCliFor > 0 Then
                    _sqlU2(8, 0) = "CCliFor="
                    _sqlU2(8, 1) = "?"
                    .Parameters.AddWithValue("?", _PRODUTO.CCliFor)
                Else
                    _sqlU2(8, 1) = ""
                End If

                ' Example: Fisico, Fiscal and UVenda set gives "Fisico=?,Fiscal=?,UVenda=?," with
                ' three parameters in that order. The trailing comma is removed below.
                For _i As Integer = 0 To 9
                    If _sqlU2(_i, 1) <> "" Then
                        _nv = _nv & _sqlU2(_i, 0) & _sqlU2(_i, 1) & ","
                    End If
                Next _i

                Dim _Q As Integer : _Q = _nv.ToString.Length - 1
                If _nv.ToString.Trim <> "" Then
                    If Right(_nv, 1) = "," Then
                        _nv = Left(_nv, _Q)
                    End If
                End If
                ' CProd is appended as text, while the SET values stay parameters.
                _sql = "UPDATE PRODUTO SET " & _nv & " Where CProd=" & _PRODUTO.CProd

                .CommandText = _sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            _Flag = True
            Return _Flag

        Catch ex As System.Exception
            If Not _transacao Is Nothing Then
                _transacao.Rollback()
            End If
            ' Callers get a plain Exception carrying only the message, without the original type
            ' or stack trace.
            Throw New System.Exception(ex.Message)
        Finally
            If Not _transacao Is Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()
            ' Closes the shared connection opened by Conectar, on success and on failure.
            Desconectar()

        End Try
    End Function

End Class
