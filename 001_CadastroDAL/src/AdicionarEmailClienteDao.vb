' Inserts one e-mail row for a client into CLI_EMAILS inside its own transaction. IncluirEmail
' builds the column and placeholder lists from whichever of the three arguments were supplied,
' binds the values by position, executes, commits, and always disconnects in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.Common

Public Class AdicionarEmailClienteDao
    Dim _transacao As OleDbTransaction = Nothing
    Dim _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so an instance supports one IncluirEmail call.
    ''' </summary>
    Dim Command As OleDbCommand = New OleDbCommand()

    ''' <summary>
    ''' A client code of zero or less, or a blank Tipo or Email, leaves that column out of the
    ''' INSERT instead of writing an empty value.
    ''' </summary>
    Public Function IncluirEmail(CClifor As Integer, Tipo As String, Email As String) As Boolean

        Dim Retorno As Boolean = False

        Try
            Loguin.DAL.Conexao.Conectar()

            _transacao = Loguin.DAL.Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = Loguin.DAL.Conexao.connection

                .CommandType = CommandType.Text
                Dim sql As String = ""

                ' Four rows are declared and three are filled; the unfilled row is Nothing, which
                ' compares equal to "" and is skipped.
                Dim Listar(3, 1)
                Dim c As Integer = 0

                Dim verf As Object = ""
                Dim inter As Object = ""

                Listar(c, 0) = "CClifor"
                If Val(CClifor) > 0 Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", CClifor)
                Else
                    Listar(c, 1) = ""
                End If
                c += 1

                Listar(c, 0) = "TipoEmail"
                If Tipo.Trim <> "" Then
                    Listar(c, 1) = "?"
                    ' Tipo is sent trimmed and cut to 30 characters, and Email below is cut to 50.
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(Tipo.Trim, 30))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1


                Listar(c, 0) = "Email"
                If Email.Trim <> "" Then
                    Listar(c, 1) = "?"
                    Command.Parameters.AddWithValue("?", ExtencaoSolar.Left(Email.Trim, 50))
                Else
                    Listar(c, 1) = ""
                End If
                c += 1



                ' Example: CClifor 7, Tipo "Comercial", Email blank gives "CClifor,TipoEmail" and
                ' "?,?" once the trailing commas are removed.
                For iii = LBound(Listar) To UBound(Listar)
                    If CType(Listar(iii, 1), String) <> "" Then
                        verf = verf & Listar(iii, 0) & ","
                    End If
                Next
                Dim valorTamanho As Integer = verf.ToString.Length - 1


                If ExtencaoSolar.Right(verf, 1) = "," Then
                    verf = ExtencaoSolar.Left(verf, valorTamanho)
                End If

                'inserindo valores
                For iii = LBound(Listar) To UBound(Listar)
                    If CType(Listar(iii, 1), String) <> "" Then
                        inter = inter & Listar(iii, 1) & ","
                    End If
                Next

                valorTamanho = inter.ToString.Length - 1
                If ExtencaoSolar.Right(inter, 1) = "," Then
                    inter = ExtencaoSolar.Left(inter, valorTamanho)
                End If

                ' The column order here follows Listar, and the parameter order followed the same
                ' sequence, which keeps the positional binding aligned.
                sql = "INSERT  INTO  CLI_EMAILS  (" & verf & ")" & " VALUES (" & inter & ")"

                .CommandText = sql

                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True

            Retorno = True
            Return Retorno
        Catch ex As Exception

            'Se houve algum problema na transação... cancela tudo!!
            If _transacao IsNot Nothing Then
                ' Conectar or BeginTransaction may have failed before the transaction existed, so
                ' it is checked first.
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
            Loguin.DAL.Conexao.Desconectar()

        End Try

    End Function

End Class
