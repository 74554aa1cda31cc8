' Builds a parameterized UPDATE on ALDEIA for the row with the given ID, adding "Nome=?" and
' "Obs=?" only for arguments that are not blank, each with its parameter in the same order. It
' runs in a ReadCommitted transaction on the shared connection, commits and returns True. On any
' error it rolls back and rethrows the message as a plain Exception.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Updates one ALDEIA row chosen by ID. As in IncluirAldeiaDao, only the columns whose argument is
''' not blank after trimming are written.
''' </summary>
Public Class AlterarAldeiaDao
    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    Public Function AlterarAldeia(ByVal id As Integer, ByVal Nome As String, ByVal Obs As String) As Boolean
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                ' With 2, the matrix has rows 0 to 2. Row 2 is never set, and its Nothing compares
                ' equal to "" in the loop, so it is skipped.
                Dim NumeroColunas As Integer = 2
                Dim _MatrizParametro(NumeroColunas, 1) As Object
                Dim obje As Object = ""

                ' Parameters are added in the row order the loop reads, and the ID last, because
                ' OLE DB binds placeholders by position.
                _MatrizParametro(0, 0) = "Nome="
                If (Nome.Trim <> "") Then
                    _MatrizParametro(0, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Nome.Trim, 200))
                Else
                    _MatrizParametro(0, 1) = ""
                End If

                _MatrizParametro(1, 0) = "Obs="
                If (Obs.Trim <> "") Then
                    _MatrizParametro(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Obs.Trim, 50))
                Else
                    _MatrizParametro(1, 1) = ""
                End If

                For indf As Integer = 0 To NumeroColunas
                    If (_MatrizParametro(indf, 1) <> "") Then
                        obje = obje & _MatrizParametro(indf, 0) & _MatrizParametro(indf, 1) & ","
                    End If
                Next indf
                If (Right(obje, 1) = ",") Then
                    obje = Left(obje, obje.ToString.Length - 1)
                End If

                .Parameters.AddWithValue("?", id)
                ' For example, Nome "Centro" with a blank Obs gives "UPDATE ALDEIA SET Nome=?
                ' WHERE ID=?" with parameters "Centro" and id. If both are blank, the SET list is
                ' empty and ExecuteNonQuery throws.
                .CommandText = "UPDATE ALDEIA SET " & obje & " WHERE ID=?"
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            _transacao.Commit()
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
