' Searches client locations by joining CLI_LOCAL to CLIFOR. It returns the matching rows as a
' DataTable ordered by CLocal. ObterLocaisCliente fills one row of Matriz per optional filter,
' then joins the filled rows with AND into a WHERE clause. A data adapter runs the query on the
' Command field. The Finally block disposes both the adapter and the command and then calls
' Desconectar, whether the fill succeeds or fails.
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterLocalClienteDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter

    ''' <summary>
    ''' Every argument is optional. Numeric codes are used only when greater than zero, and text
    ''' filters only when they are not blank after trimming, so a call with no arguments returns
    ''' every location.
    ''' </summary>
    Public Function ObterLocaisCliente(Optional ByVal CCLifor As Integer = 0,
                                       Optional ByVal NClifor As String = "",
                                       Optional ByVal Clocal As Integer = 0,
                                       Optional ByVal NLocal As String = "",
                                       Optional ByVal MatrCRI As String = "",
                                       Optional ByVal IE As String = ""
                                   ) As DataTable

        Try

            Dim Str As String = ""

            With Command   '  Montagem da consulta

                ' Conexão.
                Conectar()
                Command.Connection = connection

                ' Tipo de comando.
                .CommandType = CommandType.Text

                Dim Matriz(0 To 6, 0 To 1)
                Dim Quant As Integer = 0
                Dim ConD As Object = ""


                ' Montando consulta.
                Matriz(0, 0) = "CLI_LOCAL.CClifor="
                If (CCLifor > 0) Then
                    Matriz(0, 1) = "@CClifor"
                    .Parameters.Add("@CClifor", OleDbType.Integer).Value = CCLifor
                Else
                    Matriz(0, 1) = ""
                End If

                Matriz(1, 0) = "CLIFOR.NClifor Like"
                If NClifor.Trim <> "" Then
                    Matriz(1, 1) = "@NClifor"
                    ' Text filters are trimmed and wrapped in % for a contains match; an NClifor
                    ' of " ana " becomes "%ana%".
                    .Parameters.Add("@NClifor", OleDbType.Char).Value = "%" & NClifor.Trim & "%"
                Else
                    Matriz(1, 1) = ""
                End If

                Matriz(2, 0) = "CLI_LOCAL.CLocal="
                If (Clocal > 0) Then
                    Matriz(2, 1) = "@CLocal"
                    .Parameters.Add("@CLocal", OleDbType.Integer).Value = Clocal
                Else
                    Matriz(2, 1) = ""
                End If

                Matriz(3, 0) = "CLI_LOCAL.NLocal Like"
                If NLocal.Trim <> "" Then
                    Matriz(3, 1) = "@NLOcal"
                    .Parameters.Add("@NLOcal", OleDbType.Char).Value = "%" & NLocal.Trim & "%"
                Else
                    Matriz(3, 1) = ""
                End If

                Matriz(4, 0) = "CLI_LOCAL.MatrCRI Like"
                If MatrCRI.Trim <> "" Then
                    Matriz(4, 1) = "@MatrCRI"
                    .Parameters.Add("@MatrCRI", OleDbType.Char).Value = "%" & MatrCRI.Trim & "%"
                Else
                    Matriz(4, 1) = ""
                End If

                Matriz(5, 0) = "CLI_LOCAL.IE Like"
                If IE.Trim <> "" Then
                    Matriz(5, 1) = "@IE"
                    .Parameters.Add("@IE", OleDbType.Char).Value = "%" & IE.Trim & "%"
                Else
                    Matriz(5, 1) = ""
                End If

                ' Placeholders are added only for filled rows, and in the same order their
                ' parameters were added, which matters because OleDb binds by position. Row 6 is
                ' never filled.
                For C = 0 To 6
                    If Matriz(C, 1) <> "" Then
                        Quant = Quant + 1
                        ConD = ConD & Matriz(C, 0) & Matriz(C, 1) & " AND "
                    End If
                Next

                If ConD.ToString <> "" Then
                    ' With CClifor = 3 and NLocal = "sede", ConD ends as "WHERE
                    ' CLI_LOCAL.CClifor=@CClifor AND CLI_LOCAL.NLocal Like@NLOcal".
                    ConD = "WHERE " & Left(ConD, Len(ConD) - 5)
                End If

                ' Because this is a LEFT JOIN, locations whose CCLIFOR has no CLIFOR row are still
                ' returned, with empty CLIFOR columns.
                Str = "Select * From CLI_LOCAL LEFT JOIN CLIFOR ON CLI_LOCAL.CCLIFOR = CLIFOR.CCLIFOR " & ConD & " order By CLI_LOCAL.CLOCAL"
                .CommandText = Str

            End With

            ' The adapter uses the prepared command, and Fill loads every row into a new
            ' DataTable, which is also kept in the Dt field.
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            ' tratamento do erro levantado'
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

            ' liberando a memória do Garbage Collector
            GC.Collect()

            Desconectar()
        End Try

    End Function


End Class
