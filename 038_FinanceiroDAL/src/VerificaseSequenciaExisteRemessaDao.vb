' Reports whether remittance sequence SeqRemessa is already recorded in Bco_Rm for bank CBco. One
' aggregate query is run and its single value converted, with the connection opened by Conectar
' and closed in Finally.
Imports Financeiro.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao

Public Class VerificaseSequenciaExisteRemessaDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing

    Public Function VerificaseSequenciaExisteRemessa(Optional ByVal SeqRemessa As Integer = 0, Optional CBco As Integer = 0) As Boolean
        Try
            Dim res As Boolean = False
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection

            Dim B_Sql As String = ""
            ' Because the filter fixes SeqRemessa, Max is either that same number or NULL when no
            ' row matches.
            B_Sql = "SELECT Max(Bco_Rm.SeqRemessa) AS MaxRemessa FROM Bco_Rm where cbco=" & Val(CBco) & " and SeqRemessa=" & Val(SeqRemessa)

            Command.CommandText = B_Sql
            Dim Reader As OleDbDataReader
            Reader = Command.ExecuteReader()
            While Reader.Read()
                Try
                    ' NULL makes CInt throw, and the inner Catch yields False. With SeqRemessa 0,
                    ' existing rows give Max 0, which is also False, so only a positive sequence
                    ' that exists returns True.
                    If CInt(Reader("MaxRemessa")) > 0 Then
                        res = True
                    End If
                Catch ex As Exception
                    res = False
                End Try
            End While

            Reader.Close()
            Command.Dispose()
            Return res
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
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
