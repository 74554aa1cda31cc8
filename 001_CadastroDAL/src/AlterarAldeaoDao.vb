' Builds and runs one parameterized UPDATE on Aldeoes for the row whose id_aldeao is given. Each
' column gets a row in Campos holding its "name=" text and either "?" or "". Its parameter is
' added at the same moment, so the SET list and the parameter list stay in step. The update runs
' in a ReadCommitted transaction on the shared connection that Conectar opens, and Finally
' releases the transaction and Command and calls Desconectar. The function either returns True
' after the commit or throws.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Updates one Aldeoes row chosen by id_aldeao. As in AdicionarAldeoesDao, blank strings, a zero
''' id_aldeia and a null nascimento are left out, so those columns keep their stored values.
''' </summary>
Public Class AlterarAldeaoDao

    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Used for the whole call and released in Finally, which leaves it set to Nothing afterwards.
    ''' </summary>
    Dim Command As New OleDbCommand

    Public Function AlterarAldeao(id_aldeao As Integer, Nomealdeao As String, Optional OBS As String = "", Optional id_aldeia As Integer = Nothing, Optional nascimento As Date? = Nothing, Optional rg As String = "", Optional cpf As String = "", Optional sexo As String = "", Optional conjuje As String = "", Optional conta As String = "", Optional familia As String = "", Optional desligamento As String = "") As Boolean
        ' A caller never receives False: every failure leaves through the Catch as an exception.
        AlterarAldeao = False
        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                ' Twelve rows (0 to 11) of two cells each: cell 0 holds the "name=" text, and cell
                ' 1 holds "?" when the column is written or "" when it is not. Row 11 is never
                ' filled, and its Nothing compares equal to "" in the loop below, so it adds
                ' nothing.
                Dim Campos(11, 1)
                Dim i As Integer = 0
                Dim CamposOK As Object = ""

                ' Parameters are added in the row order the loop reads, and id_aldeao last,
                ' because OleDb binds them by position. Widths are those of AdicionarAldeoesDao.
                Campos(0, 0) = "Nomealdeao="
                If Nomealdeao.Trim <> "" Then
                    Campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Nomealdeao.Trim, 200))
                Else
                    Campos(0, 1) = ""
                End If

                Campos(1, 0) = "OBS="
                If OBS.Trim <> "" Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", OBS.Trim)
                Else
                    Campos(1, 1) = ""
                End If

                Campos(2, 0) = "desligamento="
                If desligamento.Trim <> "" Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(desligamento.Trim, 50))
                Else
                    Campos(2, 1) = ""
                End If

                Campos(3, 0) = "nascimento="
                ' IsDate is False for a Date? holding Nothing and True once it holds a value, so
                ' only a given date is written.
                If IsDate(nascimento) Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", nascimento)
                Else
                    Campos(3, 1) = ""
                End If

                Campos(4, 0) = "rg="
                If rg.Trim <> "" Then
                    Campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(rg.Trim, 20))
                Else
                    Campos(4, 1) = ""
                End If

                Campos(5, 0) = "cpf="
                If cpf.Trim <> "" Then
                    Campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(cpf.Trim, 20))
                Else
                    Campos(5, 1) = ""
                End If

                Campos(6, 0) = "sexo="
                If sexo.Trim <> "" Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(sexo.Trim, 10))
                Else
                    Campos(6, 1) = ""
                End If

                Campos(7, 0) = "conjuje="
                If conjuje.Trim <> "" Then
                    Campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(conjuje.Trim, 5))
                Else
                    Campos(7, 1) = ""
                End If

                Campos(8, 0) = "conta="
                If conta.Trim <> "" Then
                    Campos(8, 1) = "?"
                    .Parameters.AddWithValue("?", Left(conta.Trim, 100))
                Else
                    Campos(8, 1) = ""
                End If

                Campos(9, 0) = "id_aldeia="
                ' Zero, which is the default, and negative ids are both left out.
                If id_aldeia > 0 Then
                    Campos(9, 1) = "?"
                    .Parameters.AddWithValue("?", id_aldeia)
                Else
                    Campos(9, 1) = ""
                End If

                Campos(10, 0) = "familia="
                If familia.Trim <> "" Then
                    Campos(10, 1) = "?"
                    .Parameters.AddWithValue("?", Left(familia.Trim, 50))
                Else
                    Campos(10, 1) = ""
                End If

                ' For example, Nomealdeao "Ana", rg "123" and everything else blank give
                ' "Nomealdeao=?,rg=?," here, which is cut to "Nomealdeao=?,rg=?" below, with
                ' parameters "Ana", "123" and then id_aldeao.
                For i = 0 To 11
                    If Not Campos(i, 1) = "" Then
                        CamposOK = CamposOK & Campos(i, 0) & Campos(i, 1) & ","
                    End If
                Next
                ' When no column is set, CamposOK stays empty and the statement reads "SET
                ' WHERE". ExecuteNonQuery then throws, and the Catch rolls back.
                If Right(CamposOK, 1) = "," Then
                    CamposOK = Left(CamposOK, CamposOK.ToString.Length - 1)
                End If

                .Parameters.AddWithValue("?", id_aldeao)
                .CommandText = "UPDATE Aldeoes SET " & CamposOK & " WHERE id_aldeao=?"
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
            AlterarAldeao = True
        Catch ex As Exception
            ' The failure is passed on as a plain Exception that carries only the original
            ' message.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Runs on success and on failure alike, so Desconectar closes the connection either
            ' way.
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
            Desconectar()
        End Try
    End Function
End Class
