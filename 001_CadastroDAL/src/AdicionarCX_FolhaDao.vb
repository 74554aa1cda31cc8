' Inserts one row into CX_FOLHA that holds only the columns whose arguments were supplied.
' AdicionarCX_Folha opens the shared connection in Loguin.DAL.Conexao and starts a ReadCommitted
' transaction. It then fills a table of column names and placeholder marks, adding each supplied
' value as a positional OleDb parameter in the same order. From that table it builds the column
' list and the VALUES list, executes the INSERT inside the transaction and commits. An error rolls
' the transaction back and is rethrown, and the Finally block disposes the transaction and command
' and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.Common

Public Class AdicionarCX_FolhaDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' The Finally block disposes this command and sets it to Nothing, so each instance serves a
    ''' single AdicionarCX_Folha call.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand()

    ''' <summary>
    ''' An argument left at its default is left out of the INSERT. That means blank text, a code or
    ''' amount of zero or less, a Nothing date, or desab False. The column then takes whatever the
    ''' table gives it. Text values are trimmed and cut to a column width.
    ''' </summary>
    Public Function AdicionarCX_Folha(Optional CClifor As Integer = 0,
                                Optional CHp As Integer = 0,
                                Optional Natu As String = "",
                                Optional Obs As String = "",
                                Optional DMov As Nullable(Of DateTime) = Nothing,
                                Optional DIni As Nullable(Of DateTime) = Nothing,
                                Optional dFim As Nullable(Of DateTime) = Nothing,
                                Optional fecha As String = "",
                                Optional desab As Boolean = False,
                                Optional origem As String = "",
                                Optional Debito As Double = 0,
                                Optional Credito As Double = 0,
                                Optional Valor As Double = 0) As Boolean

        Dim Retorno As Boolean = False

        Try
            Loguin.DAL.Conexao.Conectar()

            ' The command below runs on this same connection, and OleDb will only execute it once
            ' its Transaction is set to this pending transaction.
            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim sql As String = ""

                ' Slot 0 of each row holds a column name, and slot 1 holds "?" or "". Bounds of 13
                ' give 14 rows but only 13 are filled. The last row stays Nothing, which VB string
                ' comparison treats as equal to "", so the loops skip it.
                Dim Listar(13, 1)
                Dim c As Integer = 0

                Dim verf As Object = ""
                Dim inter As Object = ""

                ' Each block adds its parameter in the same order as its row, because OleDb binds
                ' "?" placeholders by position, not by name.
                Listar(c, 0) = "Natu"
                If Natu.Trim <> "" Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(Natu.ToString.Trim, 1))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "Obs"
                If Obs.Trim <> "" Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(Obs.ToString.Trim, 100))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "origem"
                If origem.Trim <> "" Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(origem.ToString.Trim, 12))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "CCLifor"
                ' Codes of zero or less count as absent.
                If Val(CClifor) > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", CClifor)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "CHp"
                If Val(CHp) > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", CHp)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "Debito"
                If Debito > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", Debito)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "Credito"
                If Credito > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", Credito)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "Valor"
                If Valor > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", Valor)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "DMov"
                ' A date is included whenever it has a value, whatever that value is.
                If DMov IsNot Nothing Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", DMov)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "DIni"
                If DIni IsNot Nothing Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", DIni)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "dFim"
                If dFim IsNot Nothing Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", dFim)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "fecha"
                If fecha.Trim <> "" Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(fecha.ToString.Trim, 15))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "desab"
                ' Only True is ever sent; False leaves the column out.
                If desab = True Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", desab)
                Else
                    Listar(c, 1) = ""
                End If


                ' Example: with only Natu = "E" and Valor = 50, verf becomes "Natu,Valor," and the
                ' step below trims it to "Natu,Valor".
                For iii = LBound(Listar) To UBound(Listar)
                    If CType(Listar(iii, 1), String) <> "" Then
                        verf = verf & Listar(iii, 0) & ","
                    End If
                Next
                Dim valorTamanho As Integer = verf.ToString.Length - 1


                ' If no argument was supplied, verf stays empty, no trailing comma is found, and
                ' the statement gets empty column and value lists.
                If ExtencaoSolar.Right(verf, 1) = "," Then
                    verf = ExtencaoSolar.Left(verf, valorTamanho)
                End If

                'inserindo valores
                For iii = LBound(Listar) To UBound(Listar)
                    ' In the example above, inter becomes "?,?", which matches the two parameters
                    ' already added.
                    If CType(Listar(iii, 1), String) <> "" Then
                        inter = inter & Listar(iii, 1) & ","
                    End If
                Next

                valorTamanho = inter.ToString.Length - 1
                If ExtencaoSolar.Right(inter, 1) = "," Then
                    inter = ExtencaoSolar.Left(inter, valorTamanho)
                End If

                ' Only the column names set in this method and "?" marks are put into the SQL
                ' text; argument values travel as parameters.
                sql = "INSERT  INTO  CX_FOLHA  (" & verf & ")" & " VALUES (" & inter & ")"

                .CommandText = sql

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            ' Commit runs only after ExecuteNonQuery succeeds. Failures never return False; they
            ' throw.
            _transacao.Commit()
            _retvalor = True

            Retorno = True
            Return Retorno
        Catch ex As Exception
            ' The transaction is still Nothing if Conectar or BeginTransaction threw.
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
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
            ' This runs on both success and failure, after the transaction and command have been
            ' released.
            Loguin.DAL.Conexao.Desconectar()
        End Try

    End Function


End Class
