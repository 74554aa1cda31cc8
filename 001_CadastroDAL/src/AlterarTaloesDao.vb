' Updates one talao row by id and writes only the fields for which the caller passes a meaningful
' value. Each optional argument fills one row of a name/placeholder table, and when used it adds
' its OleDb parameter at the same moment, so the parameter order matches the order of the "?"
' markers in the SET list. Integer arguments count as given only when greater than zero, and
' strings only when non-blank after trimming. Nullable dates and booleans count whenever they have
' a value. The update runs in a ReadCommitted transaction on the Conexao connection, which is
' opened at the start and closed in Finally.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarTaloesDao
    Private _transacao As OleDbTransaction = Nothing
    ''' <summary>
    ''' Finally disposes Command and sets it to Nothing, so each instance performs only one update.
    ''' </summary>
    Private Command As New OleDbCommand

    Public Function AlterarTTaloes(ByVal id As Integer, Optional ByVal NBloco As Integer = 0, _
                                   Optional ByVal CBanco As Integer = 0, _
                                   Optional ByVal Folha As Integer = 0, Optional ByVal CDestino As Integer = 0, _
                                  Optional ByVal ObsUso As String = "", _
                                  Optional ByVal DTUso As Date? = Nothing, Optional ByVal usada As Boolean? = Nothing, _
                                  Optional ByVal DocOrigem As String = "", _
                                  Optional ByVal desab As Boolean? = Nothing, _
                                  Optional ByVal CopiaDaFolha As String = "") As Boolean
        Dim retorno As Boolean = False
        Try
            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection
            With Command
                ' Eleven rows are declared, but only rows 0 to 9 are filled. Row 10 stays Nothing,
                ' which compares equal to "", so the loop skips it.
                Dim p(10, 1)
                Dim Count = 0
                Dim X As Object = ""
                Dim y As Object = ""

                p(0, 0) = "NBloco="
                ' Only positive numbers are written, so this method cannot set NBloco, CBanco,
                ' Folha or CDestino to zero.
                If Val(NBloco) > 0 Then
                    p(0, 1) = "?"
                    .Parameters.AddWithValue("?", NBloco)
                Else
                    p(0, 1) = ""
                End If
                p(1, 0) = "CBanco="
                If Val(CBanco) > 0 Then
                    p(1, 1) = "?"
                    .Parameters.AddWithValue("?", CBanco)
                Else
                    p(1, 1) = ""
                End If
                p(2, 0) = "Folha="
                If Val(Folha) > 0 Then
                    p(2, 1) = "?"
                    .Parameters.AddWithValue("?", Folha)
                Else
                    p(2, 1) = ""
                End If
                p(3, 0) = "CDestino="
                If Val(CDestino) > 0 Then
                    p(3, 1) = "?"
                    .Parameters.AddWithValue("?", CDestino)
                Else
                    p(3, 1) = ""
                End If
                p(4, 0) = "ObsUso="
                If ObsUso.Trim <> "" Then
                    p(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(ObsUso.Trim, 255))
                Else
                    p(4, 1) = ""
                End If
                p(5, 0) = "DTUso="
                If DTUso.HasValue Then
                    p(5, 1) = "?"
                    .Parameters.AddWithValue("?", DTUso)
                Else
                    p(5, 1) = ""
                End If
                p(6, 0) = "usada="
                ' Checking HasValue instead of the value itself lets False be written, while
                ' Nothing leaves the column unchanged.
                If usada.HasValue Then
                    p(6, 1) = "?"
                    .Parameters.AddWithValue("?", usada)
                Else
                    p(6, 1) = ""
                End If
                p(7, 0) = "DocOrigem="
                If DocOrigem.Trim <> "" Then
                    p(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(DocOrigem.Trim, 20))
                Else
                    p(7, 1) = ""
                End If
                p(8, 0) = "[Desab]="
                If desab.HasValue Then
                    p(8, 1) = "?"
                    .Parameters.AddWithValue("?", desab)
                Else
                    p(8, 1) = ""
                End If
                p(9, 0) = "CopiadaFolha="
                If CopiaDaFolha.Trim <> "" Then
                    p(9, 1) = "?"
                    ' Unlike ObsUso and DocOrigem, this value is trimmed but not cut to a length.
                    .Parameters.AddWithValue("?", CopiaDaFolha.Trim)
                Else
                    p(9, 1) = ""
                End If

                ' Example: AlterarTTaloes(5, Folha:=12, usada:=True) builds "Folha=?,usada=?,"
                ' with parameters 12 and True. After the comma is cut, the statement is "UPDATE
                ' talao SET Folha=?,usada=? Where id=5".
                For Count = 0 To 10
                    If p(Count, 1) <> "" Then
                        X = X & p(Count, 0) & p(Count, 1) & ","
                    End If
                Next
                Dim tam = X.ToString.Length
                tam = tam - 1
                If Right(X, 1) = "," Then
                    X = Left(X, tam)
                End If
                ' When no argument qualifies, X is empty and the statement has no assignments.
                ' Executing it then raises an error, and the transaction is rolled back.
                Dim sql = "UPDATE talao SET " & _
                     X & " Where id=" & id

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            retorno = True
            Return retorno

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
