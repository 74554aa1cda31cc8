' Maintains CEST codes. AlterarCest updates chosen columns of one tabelacest row, and
' AlterarCestGERAL writes a CEST code into PRODUTO.RetVD for each product whose CST is in a fixed
' list. AlterarCest builds its SET list by pairing each supplied field with a positional '?'
' parameter added in matching order. AlterarCestGERAL reads the qualifying products, looks up
' tabelacest by NCM prefix for each one, and writes the result in a separate transaction per
' product. Both methods dispose Command and close the connection in Finally, so an instance serves
' one call.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL.Conexao

Public Class AlterarCestDao
    ' transação
    Private _transacao As OleDb.OleDbTransaction = Nothing

    'Propriedades 
    'ACESSO A DADOS
    Private Command As New OleDbCommand

    ''' <summary>
    ''' Adapter and table for the product list read by AlterarCestGERAL.
    ''' </summary>
    Private da As New OleDb.OleDbDataAdapter
    Private Dt As DataTable

    ''' <summary>
    ''' Adapter and table for the tabelacest lookup of one product. Both are replaced on every pass
    ''' of the loop.
    ''' </summary>
    Private da2 As New OleDb.OleDbDataAdapter
    Private Dt2 As DataTable



    '******************************************************************************************************************
    '  ALTERAR CEST
    '******************************************************************************************************************

    Public Function AlterarCest(ByVal codigo_tbc As Integer, ByVal legal_tbc As String, ByVal ncm_tbc As String, ByVal descricao_tbc As String) As Boolean
        ' The result is True only after the commit succeeds. Errors are rethrown rather than
        ' returned as False.
        Dim Retorno As Boolean = Nothing
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Sql As String = ""
                ' The array has four rows, but only rows 0 to 2 are filled. Row 3 stays Nothing,
                ' which compares equal to "" and is skipped.
                Dim strWhere(,) As Object = New Object(3, 1) {}
                Dim i As Integer = 0
                Dim Pr1 As New Object
                Pr1 = ""
                Dim Pr2 As New Object
                Pr2 = ""
                strWhere(0, 0) = "legal_tbc="
                ' Blank values are left out. Supplied values are trimmed but, unlike in the Bco
                ' update, not cut to a width.
                If legal_tbc.Trim <> "" Then
                    strWhere(0, 1) = "?"
                    .Parameters.AddWithValue("?", legal_tbc.ToString.Trim)
                Else
                    strWhere(0, 1) = ""
                End If
                strWhere(1, 0) = "ncm_tbc="
                If ncm_tbc.Trim <> "" Then
                    strWhere(1, 1) = "?"
                    .Parameters.AddWithValue("?", ncm_tbc.ToString.Trim)
                Else
                    strWhere(1, 1) = ""
                End If
                strWhere(2, 0) = "descricao_tbc="
                If descricao_tbc.Trim <> "" Then
                    strWhere(2, 1) = "?"
                    .Parameters.AddWithValue("?", descricao_tbc.ToString.Trim)
                Else
                    strWhere(2, 1) = ""
                End If
                ' Rows are joined in the order their parameters were added, which keeps each
                ' positional "?" aligned with its value.
                For i = 0 To 3 Step 1
                    If Not strWhere(i, 1) = "" Then
                        Pr1 = Pr1 & strWhere(i, 0) & strWhere(i, 1) & ","
                    End If
                Next
                Dim y As Integer = Pr1.ToString.Length - 1
                If Right(Pr1, 1) = "," Then
                    Pr1 = Left(Pr1, y)
                End If
                ' With codigo_tbc 12 and only ncm_tbc "1234" supplied, the text becomes "UPDATE
                ' tabelacest SET ncm_tbc=? Where codigo_tbc=12".
                Sql = "UPDATE tabelacest SET " & Pr1 & " Where codigo_tbc=" & codigo_tbc
                .CommandText = Sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With


            '-------------------------------------------------------------------------
            _transacao.Commit()

            ' result
            Retorno = True

            Return Retorno

            ' caso ocorra algum erro 
        Catch ex As Exception
            ' desfaz alterações
            _transacao.Rollback()

            ' repassa a exceção 
            Throw New Exception(ex.Message)

            ' rotina que é chamada independente se gerou ou não uma exceção
        Finally
            ' limpa a variável _transacao
            If Not _transacao Is Nothing Then
                ' libera recursos
                Call _transacao.Dispose()

                ' limpa variável
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                ' cancela operação caso esteja sendo executada
                Call Command.Cancel()

                ' libera recursos
                Call Command.Dispose()

                ' limpa variável
                Command = Nothing
            End If

            ' coleta e libera lixo de memória
            Call GC.Collect()

            ' desconecta objeto Conexao ccConn
            Desconectar()
        End Try
    End Function


    Public Function AlterarCestGERAL() As Boolean
        Dim Retorno As Boolean = Nothing
        Try

            Dim Sql As String = ""

            ' A product qualifies when its CST matches a listed code. Most codes appear in both
            ' two- and three-character forms, for example "10" and "010", so either storage form
            ' matches.
            Dim wh As String = " where (CST= '10' or  CST= '010' or CST=  '30'  or CST=  '030' or CST=  '60' or CST=  '060' or CST=  '90' or CST=  '090' or CST=  '70' or CST=  '070' or CST=  '201' or CST=  '202' or CST=  '203' or CST=  '500' or CST=  '900')"

            Dim rows As Integer


            ' The product list is read without a transaction, before any update begins.
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                Sql = "Select PRODUTO.CProd,PRODUTO.NCM,PRODUTO.RetVD FROM PRODUTO " & wh
                .CommandText = Sql
            End With


            da = New OleDb.OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            rows = 0

            ' Each product gets its own lookup and its own update.
            For rows = 0 To Dt.Rows.Count - 1 Step 1

                Dim ncm As String = Dt.Rows(rows).Item("NCM").ToString.Trim
                ' CProd is converted from text by implicit conversion. A non-numeric value raises
                ' an exception that ends the loop.
                Dim cprod As Integer = Dt.Rows(rows).Item("CProd").ToString.Trim

                With Command
                    Conectar()
                    Command.Connection = connection
                    .CommandType = CommandType.Text
                    Sql = "Select * from tabelacest where ncm_tbc LIKE ?"
                    .CommandText = Sql
                    ' The lookup matches by NCM prefix: NCM "1234" becomes the pattern "1234%". An
                    ' empty NCM becomes "%", which matches every row.
                    .Parameters.AddWithValue("?", Trim(ncm) & "%")
                End With
                da2 = New OleDb.OleDbDataAdapter(Command)
                Dt2 = New DataTable
                da2.Fill(Dt2)
                ' The lookup parameter must be cleared here so that the UPDATE below starts with
                ' only its own two parameters.
                Command.Parameters.Clear()


                Dim codcest As String = ""

                If Dt2.Rows.Count = 0 Then

                    ' When no tabelacest row matches, this fixed code is written instead.
                    codcest = "0101100"

                ElseIf Dt2.Rows.Count > 0 Then

                    ' When several rows match, the first row the provider returns is used. The
                    ' query has no ORDER BY.
                    codcest = Dt2.Rows(0).Item("legal_tbc").ToString.Trim

                Else
                    Continue For

                End If


                Conectar()
                ' Each product is committed in its own transaction, so products updated earlier
                ' stay updated if a later one fails.
                _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
                Command.Connection = connection

                ' The parameters are added as RetVD and then CProd, matching the order of the
                ' placeholders.
                Command.CommandText = "UPDATE  PRODUTO set   RetVD=? WHERE CProd=?"
                Command.Parameters.AddWithValue("?", codcest.ToString.Trim())
                Command.Parameters.AddWithValue("?", cprod.ToString.Trim())
                Command.Transaction = _transacao
                Command.ExecuteNonQuery()
                Command.Parameters.Clear()

                '-------------------------------------------------------------------------
                _transacao.Commit()

            Next

            ' result
            Retorno = True

            ' True is returned once every product has been processed. An empty product list
            ' returns True without any update.
            Return Retorno


            ' caso ocorra algum erro 
        Catch ex As Exception
            ' desfaz alterações
            _transacao.Rollback()

            ' repassa a exceção 
            Throw New Exception(ex.Message)

            ' rotina que é chamada independente se gerou ou não uma exceção
        Finally
            ' limpa a variável _transacao
            If Not _transacao Is Nothing Then
                ' libera recursos
                Call _transacao.Dispose()

                ' limpa variável
                _transacao = Nothing
            End If
            If Not Command Is Nothing Then
                ' cancela operação caso esteja sendo executada
                Call Command.Cancel()

                ' libera recursos
                Call Command.Dispose()

                ' limpa variável
                Command = Nothing
            End If

            ' coleta e libera lixo de memória
            Call GC.Collect()

            ' desconecta objeto Conexao ccConn
            Desconectar()
        End Try
    End Function

End Class
