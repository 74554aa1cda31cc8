' Inserts one attachment row into ANEXOS from a document string, origin, path, movement date and
' attachment type. String arguments that are blank after trimming are left out. The rest are
' trimmed, cut to the column limits and bound as positional "?" parameters, in the same order that
' their column names are appended to the INSERT. The statement runs inside a ReadCommitted
' transaction: it is committed on success, rolled back on error, and in the Finally block the
' transaction and the command are disposed and Desconectar is called.
Imports Key.Entidades
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Imports GENERIC.BLL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Utility

Public Class AdicionarAnexosDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False

    Private Command As New OleDbCommand

    Public Function AdicionarAnexos(ByVal Doc As String, ByVal Origem As String, ByVal caminho As String, ByVal Dmov As Date, ByVal TipoAnexo As String) As Boolean

        Dim IsSucesso As Boolean = False

        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim Campos As String = ""
                ' There are six rows, but only rows 0 to 4 are filled. Row 5 stays Nothing and
                ' compares equal to "", so the loops below skip it.
                Dim Atributos As Object(,) = New Object(5, 1) {}
                Dim Index As Integer = 0
                Dim atributos1 As Object = ""
                Dim Atributos2 As Object = ""

                ' Each value stays aligned with its column because the name, the marker and the
                ' parameter are set together in the same order.
                Atributos(0, 0) = "Doc"
                If Not Doc.Trim = "" Then
                    Atributos(0, 1) = "?"
                    ' Values are cut after trimming: Doc to 30 characters, Origem to 50, caminho
                    ' to 200 and TipoAnexo to 20.
                    .Parameters.AddWithValue("?", Left(Doc.Trim, 30))
                Else
                    Atributos(0, 1) = ""
                End If

                Atributos(1, 0) = "Origem"
                If Not Origem.Trim = "" Then
                    Atributos(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Origem.Trim, 50))
                Else
                    Atributos(1, 1) = ""
                End If

                Atributos(2, 0) = "caminho"
                If Not caminho.Trim = "" Then
                    Atributos(2, 1) = "?"
                    ' A path longer than 200 characters is stored only up to its 200th character.
                    .Parameters.AddWithValue("?", Left(caminho.Trim, 200))
                Else
                    Atributos(2, 1) = ""
                End If


                Atributos(3, 0) = "Dmov"
                ' Dmov is typed Date, so IsDate is true for any value passed, including the
                ' default Date, and the Dmov column is always sent.
                If IsDate(Dmov) Then
                    Atributos(3, 1) = "?"
                    ' The date is bound as a Date parameter, not as text, so no date formatting is
                    ' involved.
                    .Parameters.AddWithValue("?", Dmov)
                Else
                    Atributos(3, 1) = ""
                End If

                Atributos(4, 0) = "TipoAnexo"
                If Not TipoAnexo.Trim = "" Then
                    Atributos(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(TipoAnexo.Trim, 20))
                Else
                    Atributos(4, 1) = ""
                End If

                Dim tamanhochar As Integer
                For count As Integer = 0 To 5
                    If Atributos(count, 1) <> "" Then
                        atributos1 &= Atributos(count, 0) & ","
                    End If
                Next
                ' Removes the final comma. For example, "Doc,Dmov," has length 9, so its first 8
                ' characters are kept, giving "Doc,Dmov".
                tamanhochar = atributos1.ToString.Length - 1
                If ExtencaoSolar.Right(atributos1, 1) = "," Then
                    atributos1 = ExtencaoSolar.Left(atributos1, tamanhochar)
                End If
                For count As Integer = 0 To 5
                    If Atributos(count, 1) <> "" Then
                        Atributos2 &= Atributos(count, 1) & ","
                    End If
                Next
                ' Same trimming for the placeholders: "?,?," becomes "?,?".
                tamanhochar = Atributos2.ToString.Length - 1
                If ExtencaoSolar.Right(Atributos2, 1) = "," Then
                    Atributos2 = ExtencaoSolar.Left(Atributos2, tamanhochar)
                End If

                ' With Doc "A1", Origem "", caminho "", TipoAnexo "" and any date, this yields
                ' INSERT INTO ANEXOS (Doc,Dmov) VALUES (?,?) with parameters "A1" and the date.
                Campos = "INSERT  INTO  ANEXOS  (" & atributos1 & ")" & " VALUES (" & Atributos2 & ")"


                .CommandText = Campos
                .Transaction = _transacao
                .ExecuteNonQuery()
                ' Clearing the parameters right after execution leaves the command with none.
                .Parameters.Clear()

            End With

            _transacao.Commit()
            _retvalor = True
            IsSucesso = True

            Return IsSucesso

        Catch exc As Exception
            ' Any failure after the transaction begins undoes the insert and reaches the caller as
            ' a new Exception that carries only the message.
            _transacao.Rollback()
            Throw New Exception(exc.Message)

        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            ' The instance's command is cancelled, disposed and set to Nothing when each call
            ' ends.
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
