' Updates the NFe fields of the VENDA row whose Doc matches, inside a ReadCommitted transaction on
' the shared connection from Loguin.DAL.Conexao. The SET clause is built at run time: each
' optional value that is present adds a "column=?" fragment and a positional OleDb parameter in
' the same order. The WHERE parameter is added last. The method commits on success, rolls back on
' error, and in every case disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

Imports Loguin.DAL.Conexao
Public Class AtualizarStatusNFeDao

    Private _transacao As OleDbTransaction = Nothing
    Dim Command As OleDbCommand = New OleDbCommand

    Public Function AlterarStatusNFe(ByVal StatusNFe As String, Optional ByVal NProt As String = "", Optional ByVal CaminProt As String = "", Optional ByVal Doc As String = "", Optional ByVal Contingencia As Boolean = False, Optional ByVal CStat As Integer = 0, Optional ByVal Close As Boolean = True, Optional ByVal statusDoc As String = "") As Boolean
        Dim blnRetorno = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = Loguin.DAL.Conexao.connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sSQL As String = ""

                ' Each row pairs a column fragment (index 0) with "?" when a parameter was added,
                ' or an empty string when the column is skipped; row 7 is never filled, so the
                ' loop leaves it out.
                Dim SQLStr(7, 1)
                Dim indStr As Integer = 0
                Dim TAmpCampos As Object = ""
                Dim TAmpValues As Object = ""
                SQLStr(0, 0) = "StatusNFe="
                ' A blank or whitespace-only StatusNFe leaves the column unchanged; otherwise the
                ' trimmed value is cut to 255 characters.
                If StatusNFe.Trim <> "" Then
                    SQLStr(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(StatusNFe.ToString.Trim, 255))
                Else
                    SQLStr(0, 1) = ""
                End If


                SQLStr(1, 0) = "NProt="
                If NProt.Trim <> "" Then
                    SQLStr(1, 1) = "?"

                    .Parameters.AddWithValue("?", Left(NProt.ToString.Trim, 15))
                Else
                    SQLStr(1, 1) = ""
                End If

                SQLStr(2, 0) = "CaminProt="
                If CaminProt.Trim <> "" Then
                    SQLStr(2, 1) = "?"

                    .Parameters.AddWithValue("?", Left(CaminProt.ToString.Trim, 200))
                Else
                    SQLStr(2, 1) = ""
                End If

                ' Contingencia and [Close] are always written, so omitting them resets them to
                ' their False/True defaults.
                SQLStr(3, 0) = "Contingencia="
                SQLStr(3, 1) = "?"
                .Parameters.AddWithValue("?", Contingencia)

                SQLStr(4, 0) = "NRemNFe="
                ' NRemNFe is set only for a positive CStat; zero or negative leaves it as stored.
                If CStat > 0 Then
                    SQLStr(4, 1) = "?"

                    .Parameters.AddWithValue("?", CStat)
                Else
                    SQLStr(4, 1) = ""
                End If

                SQLStr(5, 0) = "[Close]="
                SQLStr(5, 1) = "?"

                .Parameters.AddWithValue("?", Close)

                SQLStr(6, 0) = "Status="
                If statusDoc.Trim <> "" Then
                    SQLStr(6, 1) = "?"

                    .Parameters.AddWithValue("?", statusDoc)
                Else
                    SQLStr(6, 1) = ""
                End If

                ' Concatenation follows row order, which is the order parameters were added, e.g.
                ' only StatusNFe given yields "StatusNFe=?,Contingencia=?,[Close]=?," before the
                ' trailing comma is removed.
                For indStr = 0 To 7
                    If SQLStr(indStr, 1) <> "" Then
                        TAmpValues = TAmpValues & SQLStr(indStr, 0) & SQLStr(indStr, 1) & ","
                    End If
                Next
                Dim IndTAmpV As Integer = TAmpValues.ToString.Length - 1
                If Right(TAmpValues, 1) = "," Then
                    TAmpValues = Left(TAmpValues, IndTAmpV)
                End If

                ' OleDb binds "?" by position, so Doc must be added after every SET parameter to
                ' match the WHERE placeholder.
                .Parameters.AddWithValue("?", Doc.ToString.Trim)
                sSQL = "UPDATE VENDA SET " & TAmpValues & " Where Doc=?"

                .CommandText = sSQL
                .Transaction = _transacao

                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()

            Return True
        Catch ex As System.Exception
            _transacao.Rollback()
            ' Only the message is kept; the original exception type and stack trace are not passed
            ' on.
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
            Desconectar()

        End Try

    End Function

End Class
