' Updates one MEU_VEIC row, identified by CVeic, and writes only the columns whose arguments carry
' a value. The method builds a two-column table that pairs each "column=" fragment with a
' placeholder. It adds an OleDb parameter each time it fills a placeholder, then joins the filled
' entries into the SET list. The statement runs inside a ReadCommitted transaction on the shared
' Conexao connection. Ativo is always written, so the SET list is never empty. The command and
' transaction fields are released in the Finally block, and then the connection is closed.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class AlterarMeu_VeicDao


    Private _transacao As OleDbTransaction = Nothing

    Private Command As OleDbCommand = New OleDbCommand()

    ''' <summary>
    ''' A blank string, or a cclifor of zero or less, means the stored column is left as it is.
    ''' Returns True only after the commit; otherwise the failure is rethrown as a plain Exception
    ''' that carries just the original message.
    ''' </summary>
    Public Function AlterarMeu_Veic(ByVal CVeic As Integer, ByVal NVeic As String, Optional ByVal Placa As String = "", Optional ByVal Chassi As String = "", Optional ByVal Renavan As String = "", Optional ByVal AnoModelo As String = "", Optional ByVal Obs As String = "", Optional ByVal Ativo As Boolean = True, Optional ByVal cclifor As Integer = 0) As Boolean

        Dim OKEx As Boolean = False

        Try

            Conexao.Conectar()

            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Conexao.connection
            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                Dim strSql As String = ""


                ' In each row, slot 0 holds the column fragment and slot 1 holds either "?" or an
                ' empty string. Row 8 is never filled and stays Nothing, which VB compares as
                ' equal to an empty string, so the loop skips it.
                Dim cSql(8, 1) As Object


                Dim foloup As Integer = 0
                Dim sqlVerifica As Object = ""
                Dim sqlinsert As Object = ""
                cSql(0, 0) = "cclifor="
                If cclifor > 0 Then

                    cSql(0, 1) = "?"
                    .Parameters.AddWithValue("?", cclifor)

                Else
                    cSql(0, 1) = ""

                End If
                cSql(1, 0) = "NVeic="
                If NVeic.Trim <> "" Then

                    cSql(1, 1) = "?"
                    ' The name is trimmed and then cut to 100 characters, so a 120-character name
                    ' is stored as its first 100.
                    .Parameters.AddWithValue("?", Left(NVeic.ToString.Trim, 100))

                Else
                    cSql(1, 1) = ""

                End If
                cSql(2, 0) = "Placa="
                If Placa.Trim <> "" Then

                    cSql(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Placa.ToString.Trim, 10))
                Else
                    cSql(2, 1) = ""
                End If
                cSql(3, 0) = "Chassi="
                If Chassi.Trim <> "" Then

                    cSql(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Chassi.ToString.Trim, 100))
                Else
                    cSql(3, 1) = ""
                End If
                cSql(4, 0) = "Renavan="
                If Renavan.Trim <> "" Then

                    cSql(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Renavan.ToString.Trim, 50))
                Else
                    cSql(4, 1) = ""
                End If
                cSql(5, 0) = "AnoModelo="
                If AnoModelo.Trim <> "" Then

                    cSql(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(AnoModelo.ToString.Trim, 15))
                Else
                    cSql(5, 1) = ""
                End If
                cSql(6, 0) = "Obs="
                If Obs.Trim <> "" Then

                    cSql(6, 1) = "?"
                    .Parameters.AddWithValue("?", Obs.ToString.Trim)
                Else
                    cSql(6, 1) = ""
                End If
                cSql(7, 0) = "Ativo="

                cSql(7, 1) = "?"
                .Parameters.AddWithValue("?", Ativo)
                ' OleDb binds "?" markers by position, so walking the rows in index order keeps
                ' the SET list in the same order in which the parameters were added above.
                For foloup = 0 To 8

                    If cSql(foloup, 1) <> "" Then

                        sqlVerifica = sqlVerifica & cSql(foloup, 0) & cSql(foloup, 1) & ","

                    End If

                Next
                ' This drops the trailing comma, e.g. "NVeic=?,Ativo=?," becomes
                ' "NVeic=?,Ativo=?".
                Dim sqlAte As Integer = sqlVerifica.ToString.Length - 1
                If Right(sqlVerifica, 1) = "," Then
                    sqlVerifica = Left(sqlVerifica, sqlAte)
                End If
                ' CVeic is an Integer, so it is appended as plain digits rather than bound as a
                ' parameter; the only bound values are the SET parameters.
                strSql = "UPDATE MEU_VEIC SET " & sqlVerifica & " Where CVeic=" & CVeic
                .CommandText = strSql
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            OKEx = True

            Return OKEx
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

            Conexao.Desconectar()

        End Try

    End Function


End Class
