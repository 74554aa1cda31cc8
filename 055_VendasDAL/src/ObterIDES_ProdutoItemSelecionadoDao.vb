' Reads ID, QUant and TIPO from ES_PRODUTO, filtered by whichever of document text, emission date
' range, product code and ID the caller supplies. Each possible condition is one row of a
' two-column array that holds a SQL fragment and an inlined value or parameter name. A loop joins
' the non-empty rows with And into a WHERE clause, so a call with all defaults returns the whole
' table. Parameters are added in the same order their rows are joined, because OleDb binds them by
' position rather than by name. Finally disposes the adapter and command, forces a collection and
' disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterIDES_ProdutoItemSelecionadoDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As OleDbDataAdapter = Nothing
    Public Function ObterIDES_ProdutoItemSelecionado(Optional ByVal dInicio As Date? = Nothing,
                                   Optional ByVal dTFim As Date? = Nothing,
                                   Optional ByVal Doc As String = "",
                                   Optional ByVal CProd As Integer = 0,
                                   Optional ByVal ID As Integer = 0) As DataTable

        Try
            Dim SQL As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' Dimension 5 gives rows 0 to 5. Row 2 only ever holds an empty value, and row 5
                ' is never filled.
                Dim Array(5, 1)
                Dim Concat As Integer = 0
                Dim ConcatCmd = ""

                'setando Array de Valores da String de Concatenaçao 
                Array(0, 0) = "Doc Like "
                If Doc.Trim = "" Then
                    Array(0, 1) = ""
                Else
                    Array(0, 1) = "@Doc"
                    ' The value is wrapped in % on both sides, so Doc matches anywhere in the
                    ' column. A Nothing Doc fails on the Trim above.
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                End If
                Dim Auxi1 As String = ""
                Dim DataAuxi1 As Date = FormatDateTime(dInicio.GetValueOrDefault(), DateFormat.ShortDate)
                Dim Auxi2 As String = ""
                Dim DataAuxi2 As Date = FormatDateTime(dTFim.GetValueOrDefault(), DateFormat.ShortDate)
                Array(1, 0) = "DEmis Between "
                ' IsDate on a Nullable is true only when it has a value. The range therefore
                ' applies only when both dates are given, and if either is missing neither bound
                ' is used.
                If IsDate(dInicio) = True And IsDate(dTFim) = True Then
                    Array(2, 1) = ""
                    Auxi1 = "#" & DataAuxi1.ToString("MM/dd/yyyy") & "#"
                    Auxi2 = "#" & DataAuxi2.ToString("MM/dd/yyyy") & "#"
                    Array(1, 1) = Auxi1 & " and " & Auxi2
                Else
                    Array(1, 1) = ""
                    Array(2, 1) = ""
                End If
                Array(3, 0) = "CProd= "
                ' A zero or negative code leaves the product filter off; the same rule holds for
                ' ID below.
                If Val(CProd) > 0 Then
                    Array(3, 1) = "@CProd"
                    .Parameters.Add("@CProd", OleDbType.Char).Value = CProd
                Else
                    Array(3, 1) = ""
                End If
                Array(4, 0) = "ID= "
                If Val(ID) > 0 Then
                    Array(4, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Char).Value = ID
                Else
                    Array(4, 1) = ""
                End If

                For I As Integer = 0 To 5
                    If Array(I, 1) <> "" Then
                        Concat += 1
                        ConcatCmd &= Array(I, 0) & Array(I, 1) & " And "
                    End If
                Next
                'reseta a variavel
                If ConcatCmd.ToString <> "" Then
                    ' Five is the length of the " And " left after the last condition. For
                    ' example, giving Doc and CProd yields "WHERE Doc Like @Doc And CProd=
                    ' @CProd".
                    ConcatCmd = "WHERE " & Left(ConcatCmd, Len(ConcatCmd) - 5)
                End If

                SQL = "Select  ID, QUant,TIPO " _
                      & " FROM  ES_PRODUTO  " & ConcatCmd
                .CommandText = SQL
            End With
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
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
            Conexao.Desconectar()
        End Try
    End Function

End Class
