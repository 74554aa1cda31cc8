' Inserts one Modelos_DRE row, including only the columns whose arguments carry a value. Before
' opening the transaction it runs two lookups for the given ID_Padrao.
' ObterUltimoIDmatriz_PadraoDao supplies the default ID_Matriz when none is passed.
' ObterUltimaOrdemModeloDreDao supplies the value stored in the ID column. Column names and
' positional ? placeholders are collected in ARMA, and parameters are appended in the same order.
' When Descricao_Matriz is filled, xPorCento and Natu are left out. Commit, rollback-and-rethrow,
' disposal and disconnect follow the same pattern as the other insert classes.
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL

Public Class AdicionarModelos_DReDao
    Dim _ObterUltimoIDmatriz_Padrao As ObterUltimoIDmatriz_PadraoDao
    Dim _ObterUltimaOrdemModeloDreDao As ObterUltimaOrdemModeloDreDao
    Dim _transacao As OleDb.OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    Dim ultimoIDmatriz As Integer = 1
    Dim ultimaOrdemModelo As Integer = 1
    Dim Command As New OleDb.OleDbCommand


    ''' <summary>
    ''' Defaults matter: with nothing passed for them, xPorCento is 100 and Natu is "C", so both are
    ''' written unless a description is given.
    ''' </summary>
    Public Function AdicionarModelos_DRe(Optional ID_Padrao As Integer? = Nothing, Optional ID_Matriz As Integer? = Nothing, Optional Descricao_Matriz As String = "", Optional CCOnta As String = "", Optional NConta As String = "", Optional xPorCento As Double = 100, Optional Natu As String = "C", Optional Operador As String = "", Optional daContaMatriz As String = "") As Boolean
        Dim _retAddLA As Boolean = False


        '9 ultima

        Try

            ' A non-blank CCOnta is converted with CInt and stored back as text, so " 007 "
            ' becomes "7". Text that is not numeric makes CInt throw before any connection is
            ' opened.
            If CCOnta.Trim <> "" Then
                CCOnta = CInt(CCOnta)
            End If

            _ObterUltimoIDmatriz_Padrao = New ObterUltimoIDmatriz_PadraoDao

            ' Both lookups run before Conectar, so they sit outside the insert transaction.
            ultimoIDmatriz = _ObterUltimoIDmatriz_Padrao.ObterUltimoIDmatriz_Padrao(ID_Padrao)
            ' Only a missing ID_Matriz takes the looked-up value; an explicit 0 is kept and
            ' stored.
            If ID_Matriz Is Nothing Then
                ID_Matriz = ultimoIDmatriz
            End If


            _ObterUltimaOrdemModeloDreDao = New ObterUltimaOrdemModeloDreDao()

            ultimaOrdemModelo = _ObterUltimaOrdemModeloDreDao.ObterUltimaOrdemModeloDre(ID_Padrao)

            'vamos aqui abrir a connection
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' Same layout as in the other insert classes: slot 0 holds the column name, and
                ' slot 1 holds "?" or "". Row 10 is never assigned, so the loops skip it.
                Dim ARMA(10, 1) As Object, campo As Integer = 0, _a, _B
                _a = "" : _B = ""

                ARMA(0, 0) = "ID_Padrao"
                If ID_Padrao IsNot Nothing Then
                    ARMA(0, 1) = "?"
                    Command.Parameters.AddWithValue("?", ID_Padrao)
                Else
                    ARMA(0, 1) = ""
                End If

                ARMA(1, 0) = "ID_Matriz"
                If ID_Matriz IsNot Nothing Then
                    ARMA(1, 1) = "?"
                    Command.Parameters.AddWithValue("?", ID_Matriz)
                Else
                    ARMA(1, 1) = ""
                End If

                ARMA(2, 0) = "Descricao_Matriz"
                If Descricao_Matriz.Trim <> "" Then
                    ARMA(2, 1) = "?"
                    Command.Parameters.AddWithValue("?", Descricao_Matriz.ToString.Trim)
                Else
                    ARMA(2, 1) = ""
                End If

                ARMA(3, 0) = "CCOnta"
                If CCOnta.Trim <> "" Then
                    ARMA(3, 1) = "?"
                    Command.Parameters.AddWithValue("?", CCOnta.ToString.Trim)
                Else
                    ARMA(3, 1) = ""
                End If

                ARMA(4, 0) = "NConta"
                If NConta.Trim <> "" Then
                    ARMA(4, 1) = "?"
                    Command.Parameters.AddWithValue("?", NConta.ToString.Trim)
                Else
                    ARMA(4, 1) = ""
                End If


                ' With a non-blank description, slot 0 of rows 5 and 6 stays unset, but slot 1 is
                ' "", so these rows are excluded.
                If Descricao_Matriz.Trim = "" Then
                    ARMA(5, 0) = "xPorCento"
                    ' A percentage of zero or below is omitted.
                    If xPorCento > 0 Then
                        ARMA(5, 1) = "?"
                        Command.Parameters.AddWithValue("?", xPorCento)
                    Else
                        ARMA(5, 1) = ""
                    End If
                Else
                    ARMA(5, 1) = ""
                End If


                If Descricao_Matriz.Trim = "" Then
                    ARMA(6, 0) = "Natu"
                    If Natu.Trim <> "" Then
                        ARMA(6, 1) = "?"
                        Command.Parameters.AddWithValue("?", Natu.ToString.Trim)
                    Else
                        ARMA(6, 1) = ""
                    End If
                Else
                    ARMA(6, 1) = ""
                End If

                ARMA(7, 0) = "Operador"
                If Operador.Trim <> "" Then
                    ARMA(7, 1) = "?"
                    Command.Parameters.AddWithValue("?", Operador.ToString.Trim)
                Else
                    ARMA(7, 1) = ""
                End If

                ARMA(8, 0) = "ID"
                ' The ID column is included only when the lookup returned a positive number.
                If ultimaOrdemModelo > 0 Then
                    ARMA(8, 1) = "?"
                    Command.Parameters.AddWithValue("?", ultimaOrdemModelo)
                Else
                    ARMA(8, 1) = ""
                End If

                ARMA(9, 0) = "daContaMatriz"
                If daContaMatriz.Trim <> "" Then
                    ARMA(9, 1) = "?"
                    Command.Parameters.AddWithValue("?", daContaMatriz.ToString.Trim)
                Else
                    ARMA(9, 1) = ""
                End If

                For campo = 0 To 10
                    If ARMA(campo, 1) <> "" Then
                        _a = _a & ARMA(campo, 0) & ","

                    End If
                Next
                ' Trailing-comma removal: fim is the length minus one, and Left keeps that many
                ' characters. For example, "ID_Padrao,ID_Matriz," becomes "ID_Padrao,ID_Matriz".
                Dim fim As Integer = _a.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_a, 1) = "," Then
                    _a = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_a, fim)
                End If

                For campo = 0 To 10
                    If ARMA(campo, 1) <> "" Then
                        _B = _B & ARMA(campo, 1) & ","
                    End If
                Next

                fim = _B.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(_B, 1) = "," Then
                    _B = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(_B, fim)
                End If

                ' Example: ID_Padrao 2, no ID_Matriz, no description, CCOnta "15", NConta
                ' "Vendas", default percent and nature, and a positive order give INSERT INTO
                ' Modelos_DRE (ID_Padrao,ID_Matriz,CCOnta,NConta,xPorCento,Natu,ID) VALUES
                ' (?,?,?,?,?,?,?). The parameters are bound in that order.
                sql = "INSERT  INTO  Modelos_DRE  (" & _a & ")" & " VALUES (" & _B & ")"
                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            _retAddLA = True

            Return _retAddLA

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If

            GC.Collect()

            Conexao.Desconectar()
        End Try

    End Function

End Class
