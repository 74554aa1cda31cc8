' Inserts rows into the PERIODO table and works out the next number for the Modelos_DRE table
' through OleDb. Each method opens the shared connection with Conectar and closes it with
' Desconectar in its Finally block. The insert runs inside a ReadCommitted transaction and builds
' its column and placeholder lists from a small name array. The lookup reads one aggregate value.
' Both methods dispose their command field after one call and rethrow any failure as a plain
' Exception that carries only the message.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class IncluirPeriodoDao
	 Dim _transacao As OleDbTransaction = Nothing
		Dim _retvalor As Boolean = False
      Dim Command As New OleDbCommand

    ''' <summary>
    ''' A Nothing periodo fails at Trim and goes to the Catch. The Finally disposes the Command
    ''' field and sets it to Nothing, so each instance handles only one call.
    ''' </summary>
    Public Function IncluirPeriodo(ByVal periodo As String) As Boolean
        Dim statusOperacao As Boolean = False

        Try
            Conectar()
            _transacao = connection.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
            With Command
                .Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text

                Dim complSQL As String = ""
                ' Only row 0 is filled; row 1 stays Nothing, so both loops below skip it.
                Dim NomesCampos(1, 1)
                Dim campos As Integer = 0
                Dim strCampos As Object = ""
                Dim strValores As Object = ""
                Dim total As Integer
                NomesCampos(0, 0) = "periodo"
                ' A blank period leaves its placeholder empty, so no column or parameter is added;
                ' text longer than 200 characters is cut.
                If periodo.Trim <> "" Then
                    NomesCampos(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(periodo.Trim, 200))
                Else
                    NomesCampos(0, 1) = ""
                End If


                For i As Integer = 0 To 1
                    If NomesCampos(i, 1) <> "" Then
                        strCampos = strCampos & NomesCampos(i, 0) & ","
                    End If
                Next
                ' Drops the trailing comma, e.g. "periodo," becomes "periodo" and "?," becomes
                ' "?", which gives INSERT INTO PERIODO (periodo) VALUES (?).
                total = strCampos.ToString.Length - 1
                If Right(strCampos, 1) = "," Then
                    strCampos = Left(strCampos, total)
                End If
                For i As Integer = 0 To 1
                    If NomesCampos(i, 1) <> "" Then
                        strValores = strValores & NomesCampos(i, 1) & ","
                    End If
                Next
                total = strValores.ToString.Length - 1
                If Right(strValores, 1) = "," Then
                    strValores = Left(strValores, total)
                End If
                complSQL = "INSERT  INTO  PERIODO  (" & strCampos & ")" & " VALUES (" & strValores & ")"

                .CommandText = complSQL
                ' The command has to join the transaction started above, or OleDb refuses to
                ' execute it on a connection with a pending transaction.
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With
            _transacao.Commit()
            _retvalor = True
            statusOperacao = True

            Return statusOperacao
        Catch ex As Exception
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
            Desconectar()
        End Try

    End Function

End Class


Public Class ObterUltimaOrdemModeloDreDao
    Dim Command As New OleDbCommand

    Public Function ObterUltimaOrdemModeloDre(ID_Padrao As Integer) As Integer
        Try
            Dim ordem As Integer = 1
            Conectar()
            With Command
                .Connection = connection

                Dim complSQL As String = ""

                ' ID_Padrao is concatenated as an Integer, so only digits reach the SQL text.
                complSQL = "SELECT Max(Modelos_DRE.id) AS MaxDeID_Matriz FROM Modelos_DRE where ID_Padrao=" & ID_Padrao
                .CommandText = complSQL

                Dim dr As OleDbDataReader = Command.ExecuteReader
                While dr.Read
                    Try
                        ' Returns the highest id plus one, e.g. 7 gives 8. With no matching rows
                        ' Max yields DBNull, CInt throws, and the result falls back to 1.
                        ordem = CInt(dr("MaxDeID_Matriz")) + 1
                    Catch ex As Exception
                        ordem = 1
                    End Try
                End While
                dr.Close()
            End With
            Return ordem
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
