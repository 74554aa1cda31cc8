' Inserts one row into PARTILHA_ICMS inside its own transaction on the shared connection that
' Conectar opens. A two-column fields array pairs each column name with either a "?" marker or an
' empty string. A parameter is bound in the same step that sets a marker, so the column list, the
' marker list and the parameter order stay aligned. On success it commits and returns True; on
' failure it rolls back and rethrows, and Finally disposes the transaction and command and calls
' Desconectar.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarPartilhaICMSDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Created once per instance and then disposed and set to Nothing in Finally, so each instance
    ''' performs one insert.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    Public Function AdicionarPartilhaICMS(ufOrigem As String, ufDestino As String, tipo_pessoa As String, aplicar As Boolean) As Boolean
        AdicionarPartilhaICMS = False
        Try
            If aplicar = True Then
                aplicar = 1
            Else
                aplicar = 0
            End If
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' Rows 0 to 3 are filled. Row 4 stays Nothing, which VB string comparison treats
                ' as equal to "", so the join loops skip it.
                Dim fields(4, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                fields(0, 0) = "ICMS_ORIGEM"

                ' A blank origin leaves the column out of the INSERT instead of writing an empty
                ' string.
                If ufOrigem.Trim <> "" Then
                    fields(0, 1) = "?"
                    ' OleDb binds "?" markers by position and ignores the name, so parameters must
                    ' be added in the same order as their columns are listed.
                    .Parameters.AddWithValue("?", ufOrigem.ToString.Trim)
                Else
                    fields(0, 1) = ""
                End If

                fields(1, 0) = "ICMS_DESTINO"

                If ufDestino.Trim <> "" Then
                    fields(1, 1) = "?"
                    .Parameters.AddWithValue("?", ufDestino)
                Else
                    fields(1, 1) = ""
                End If

                fields(2, 0) = "TIPO_PESSOA"

                If tipo_pessoa.Trim <> "" Then
                    fields(2, 1) = "?"
                    .Parameters.AddWithValue("?", tipo_pessoa)
                Else
                    fields(2, 1) = ""
                End If

                fields(3, 0) = "aplicar"

                fields(3, 1) = "?"
                .Parameters.AddWithValue("?", aplicar)

                ' Example: with ufDestino blank, campos becomes "ICMS_ORIGEM,TIPO_PESSOA,aplicar"
                ' once the trailing comma is cut, and valores becomes "?,?,?".
                For i = 0 To 4
                    If fields(i, 1) <> "" Then campos &= fields(i, 0) & ","
                Next
                Dim pos As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then campos = Left(campos, pos)

                For i = 0 To 4
                    If fields(i, 1) <> "" Then valores &= fields(i, 1) & ","
                Next
                pos = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then valores = Left(valores, pos)

                sql = "INSERT  INTO  PARTILHA_ICMS  (" & campos & ")" & " VALUES (" & valores & ")"

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True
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
            Desconectar()
        End Try
    End Function

End Class
