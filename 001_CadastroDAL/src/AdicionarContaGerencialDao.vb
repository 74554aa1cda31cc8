' Inserts one CX_CONTA row from the entity placed in _CX_CONTA, inside a ReadCommitted transaction
' on Conexao.connection. Each field is mapped to a row of Campos holding either "?" or "", and its
' parameter is added in the same step. Text is trimmed and cut to a fixed width, numbers are sent
' only when greater than zero, and the Boolean flags are sent unconditionally. Two loops then turn
' the marked rows into the column list and the placeholder list. Success commits and returns True;
' failure rolls back and rethrows, and Finally disconnects.
Imports Loguin.DAL
Imports System.Data
Imports System.Data.OleDb
Imports Cadastro.BLL
Imports Solar.Entidades
Imports KEY.Entidades
Imports Solar.Uteis
Imports Solar.Uteis.Mensagens
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarContaGerencialDao

    ''' <summary>
    ''' Set by the caller before AdicionarContaGerencial runs. Its text properties must not be
    ''' Nothing, because each one is read through .Trim.
    ''' </summary>
    Public _CX_CONTA As CX_CONTA
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Created with the instance and disposed at the end of the call, so each instance performs one
    ''' insert.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function AdicionarContaGerencial() As Boolean

        Try
            Dim SQL As String = ""

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)


            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' 36 rows, of which 0 to 34 are filled; row 35 stays Nothing, which compares equal
                ' to "" and is skipped by both loops. The order here fixes the order of the
                ' positional "?" parameters, so a new field must be added to Campos and to
                ' Parameters at the same point.
                Dim Campos(35, 1) As Object
                Dim C As Integer = 0
                Dim sCampos As Object = ""
                Dim sPontos As Object = ""

                Campos(0, 0) = "Class1"
                If _CX_CONTA.Class1.Trim <> "" Then
                    Campos(0, 1) = "?"
                    ' Class1 to Class4 are cut to 1, 2, 2 and 3 characters after trimming; for
                    ' example, a Class4 of " 0123 " is sent as "012".
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Class1.ToString.Trim, 1)
                Else
                    Campos(0, 1) = ""
                End If

                Campos(1, 0) = "Class2"
                If _CX_CONTA.Class2.Trim <> "" Then
                    Campos(1, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Class2.ToString.Trim, 2)
                Else
                    Campos(1, 1) = ""
                End If

                Campos(2, 0) = "Class3"
                If _CX_CONTA.Class3.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Class3.ToString.Trim, 2)
                Else
                    Campos(2, 1) = ""
                End If

                Campos(3, 0) = "Class4"
                If _CX_CONTA.Class4.Trim <> "" Then
                    Campos(3, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Class4.ToString.Trim, 3)
                Else
                    Campos(3, 1) = ""
                End If

                Campos(4, 0) = "CConta"
                ' Val returns 0 for text it cannot read as a number, so such a CConta leaves the
                ' column out. The parameter itself receives CConta as it is, typed as Integer.
                If Val(_CX_CONTA.CConta) > 0 Then
                    Campos(4, 1) = "?"
                    .Parameters.Add("?", OleDbType.Integer).Value = _CX_CONTA.CConta
                Else
                    Campos(4, 1) = ""
                End If

                Campos(5, 0) = "NConta"
                ' NConta is limited to 40 characters. Further down, Natu is limited to 1, Tipo to
                ' 5, Obs and the four Titulo fields to 50, and Dica to 100.
                If _CX_CONTA.NConta.Trim <> "" Then
                    Campos(5, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.NConta.ToString.Trim, 40)
                Else
                    Campos(5, 1) = ""
                End If

                Campos(6, 0) = "Natu"
                If _CX_CONTA.Natu.Trim <> "" Then
                    Campos(6, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Natu.ToString.Trim, 1)
                Else
                    Campos(6, 1) = ""
                End If

                Campos(7, 0) = "Tipo"
                If _CX_CONTA.Tipo.Trim <> "" Then
                    Campos(7, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Tipo.ToString.Trim, 5)
                Else
                    Campos(7, 1) = ""
                End If

                ' From here to Rd the flags have no blank case: each is always a column with a
                ' placeholder, so False is written explicitly rather than left to the table.
                Campos(8, 0) = "CX"
                Campos(8, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.CX

                Campos(9, 0) = "PAP"
                Campos(9, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.PAP

                Campos(10, 0) = "PAV"
                Campos(10, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.PAV

                Campos(11, 0) = "RAP"
                Campos(11, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.RAP

                Campos(12, 0) = "RAv"
                Campos(12, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.RAV

                Campos(13, 0) = "Bco"
                Campos(13, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Bco

                Campos(14, 0) = "Folha"
                Campos(14, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Folha

                Campos(15, 0) = "Veic"
                Campos(15, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Veic

                Campos(16, 0) = "CC"
                Campos(16, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.CC

                Campos(17, 0) = "DPDesc"
                Campos(17, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.DPDesc

                Campos(18, 0) = "CXV"
                Campos(18, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.CXV

                Campos(19, 0) = "Rel"
                Campos(19, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Rel

                Campos(20, 0) = "Rd"
                Campos(20, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Rd

                Campos(21, 0) = "CFolha"
                ' A CFolha of zero or less omits the column; the same rule applies to the Valor
                ' fields and CContaX.
                If _CX_CONTA.CFolha > 0 Then
                    Campos(21, 1) = "?"
                    .Parameters.Add("?", OleDbType.Integer).Value = _CX_CONTA.CFolha
                Else
                    Campos(21, 1) = ""
                End If

                Campos(22, 0) = "Obs"
                If _CX_CONTA.Obs.Trim <> "" Then
                    Campos(22, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Obs.ToString.Trim, 50)
                Else
                    Campos(22, 1) = ""
                End If

                Campos(23, 0) = "Dica"
                If _CX_CONTA.Dica.Trim <> "" Then
                    Campos(23, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Dica.ToString.Trim, 100)
                Else
                    Campos(23, 1) = ""
                End If

                Campos(24, 0) = "Titulo1"
                If _CX_CONTA.Titulo1.Trim <> "" Then
                    Campos(24, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Titulo1.ToString.Trim, 50)
                Else
                    Campos(24, 1) = ""
                End If

                Campos(25, 0) = "Titulo2"
                If _CX_CONTA.Titulo2.Trim <> "" Then
                    Campos(25, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Titulo2.ToString.Trim, 50)
                Else
                    Campos(25, 1) = ""
                End If

                Campos(26, 0) = "Titulo3"
                If _CX_CONTA.Titulo3.Trim <> "" Then
                    Campos(26, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Titulo3.ToString.Trim, 50)
                Else
                    Campos(26, 1) = ""
                End If

                Campos(27, 0) = "Titulo4"
                If _CX_CONTA.Titulo4.Trim <> "" Then
                    Campos(27, 1) = "?"
                    .Parameters.Add("?", OleDbType.Char).Value = Left(_CX_CONTA.Titulo4.ToString.Trim, 50)
                Else
                    Campos(27, 1) = ""
                End If

                Campos(28, 0) = "Valor1"
                ' Valor1 to Valor4 go as Double; 0 and negative amounts are both treated as
                ' absent.
                If _CX_CONTA.Valor1 > 0 Then
                    Campos(28, 1) = "?"
                    .Parameters.Add("?", OleDbType.Double).Value = _CX_CONTA.Valor1
                Else
                    Campos(28, 1) = ""
                End If

                Campos(29, 0) = "Valor2"
                If _CX_CONTA.Valor2 > 0 Then
                    Campos(29, 1) = "?"
                    .Parameters.Add("?", OleDbType.Double).Value = _CX_CONTA.Valor2
                Else
                    Campos(29, 1) = ""
                End If

                Campos(30, 0) = "Valor3"
                If _CX_CONTA.Valor3 > 0 Then
                    Campos(30, 1) = "?"
                    .Parameters.Add("?", OleDbType.Double).Value = _CX_CONTA.Valor3
                Else
                    Campos(30, 1) = ""
                End If

                Campos(31, 0) = "Empres"
                Campos(31, 1) = "?"
                ' Empres and Desab, like the earlier flags, are always sent.
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Empres

                Campos(32, 0) = "Valor4"
                If _CX_CONTA.Valor4 > 0 Then
                    Campos(32, 1) = "?"
                    .Parameters.Add("?", OleDbType.Double).Value = _CX_CONTA.Valor4
                Else
                    Campos(32, 1) = ""
                End If

                Campos(33, 0) = "Desab"
                Campos(33, 1) = "?"
                .Parameters.Add("?", OleDbType.Boolean).Value = _CX_CONTA.Desab

                Campos(34, 0) = "CContaX"
                If _CX_CONTA.CContaX > 0 Then
                    Campos(34, 1) = "?"
                    .Parameters.Add("?", OleDbType.Integer).Value = _CX_CONTA.CContaX
                Else
                    Campos(34, 1) = ""
                End If

                Dim I As Integer
                ' Both loops walk Campos in the same ascending order in which the parameters were
                ' added, which keeps column, placeholder and value aligned. Example: with only
                ' Class1 and NConta filled and every number at zero, the result is 17 columns (the
                ' two texts plus the 15 flags), and sPontos holds 17 placeholders.
                For C = 0 To 35
                    If Campos(C, 1) <> "" Then
                        sCampos = sCampos & Campos(C, 0) & ","
                    End If
                Next
                I = sCampos.ToString.Length - 1
                If Right(sCampos, 1) = "," Then
                    sCampos = Left(sCampos, I)
                End If
                For C = 0 To 35
                    If Campos(C, 1) <> "" Then
                        sPontos = sPontos & Campos(C, 1) & ","
                    End If
                Next
                I = sPontos.ToString.Length - 1
                If Right(sPontos, 1) = "," Then
                    sPontos = Left(sPontos, I)
                End If


                ' Only the two built lists enter the SQL text; every value travels as a parameter.
                SQL = "INSERT  INTO  CX_CONTA  (" & sCampos & ")" & " VALUES (" & sPontos & ")"
                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            _transacao.Commit()
            _retvalor = True
            Return _retvalor
        Catch ex As Exception
            ' The original exception is replaced by a plain Exception carrying only its message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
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
            ' Desconectar runs last, after the transaction and the command have been released.
            Conexao.Desconectar()
        End Try
    End Function

End Class
