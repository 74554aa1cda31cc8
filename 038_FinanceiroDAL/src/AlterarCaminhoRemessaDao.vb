' Updates the Bco_Rm row identified by a bank code and remittance sequence, writing the sequence,
' the file location and the bank code in one read-committed transaction. Positive numbers and
' non-blank paths become "?" parameters in the SET list. The WHERE clause embeds CBco and
' SeqRemessa directly as text. Connection handling, rollback and cleanup match the other update
' methods.
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class AlterarCaminhoRemessaDao
    Dim _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    ''' <summary>
    ''' LocalArquivo must not be Nothing because it is trimmed for the blank test. A blank path is
    ''' left out of the SET list. The function returns True on commit and throws on failure.
    ''' </summary>
    Public Function AlterarCaminhoRemessa(ByVal SeqRemessa As Integer, ByVal LocalArquivo As String, ByVal CBco As Integer) As Boolean

        Dim _ok As Boolean = False

        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim StrSQL As String = ""
                Dim arrayCampoValor(3, 1) As Object

                Dim i As Integer = 0
                Dim strCampos As Object = ""
                Dim StrValor As Object = ""

                '//////////////SeqRemessa
                arrayCampoValor(0, 0) = "SeqRemessa="
                If Val(SeqRemessa) <= 0 Then
                    arrayCampoValor(0, 1) = ""
                Else
                    arrayCampoValor(0, 1) = "?"
                    .Parameters.AddWithValue("?", SeqRemessa)
                End If

                '//////////////LocalArquivo
                arrayCampoValor(1, 0) = "LocalArquivo="
                If LocalArquivo.Trim = "" Then
                    arrayCampoValor(1, 1) = ""
                Else
                    arrayCampoValor(1, 1) = "?"
                    ' The path is cut to 255 characters but, unlike the blank test, is not trimmed
                    ' before being stored.
                    .Parameters.AddWithValue("?", Left(LocalArquivo, 255))
                End If
                '//////////////CBco
                arrayCampoValor(2, 0) = "CBco="
                If Val(CBco) <= 0 Then
                    arrayCampoValor(2, 1) = ""
                Else
                    arrayCampoValor(2, 1) = "?"
                    .Parameters.AddWithValue("?", CBco)
                End If

                For i = 0 To 3
                    If arrayCampoValor(i, 1) <> "" Then
                        strCampos = strCampos & arrayCampoValor(i, 0) & arrayCampoValor(i, 1) & ","
                    End If
                Next
                Dim tamanho As Integer = strCampos.ToString.Length - 1
                If Right(strCampos, 1) = "," Then
                    strCampos = Left(strCampos, tamanho)
                End If

                ' The WHERE values are Integers concatenated as literals, so they take no
                ' parameters. For example, CBco 3 and SeqRemessa 12 give "Where CBCo=3 and
                ' SeqRemessa=12".
                StrSQL = "UPDATE Bco_Rm SET " & strCampos & " Where CBCo=" & CBco & " and SeqRemessa=" & SeqRemessa
                .CommandText = StrSQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()

            _ok = True
            Return _ok

        Catch ex As Exception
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
                'Método responsável por liberar da memória os objetos apartir das suas referências.
                Command.Cancel()
                Command.Dispose()
                ' Command is released after the call, so each instance handles one update only.
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try

    End Function

End Class
