' Lists CT-e records with their sender and recipient names, newest ID first, filtered by whichever
' criteria the caller passes. Each condition is one row of a two-column array that holds a SQL
' fragment and an inlined value or parameter name. Non-empty rows are joined with And into a WHERE
' clause placed after the joins. Parameters are added in row order, matching their place in the
' SQL, because OleDb binds them by position. Finally disposes the adapter and command, forces a
' collection and disconnects.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoCTeDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoCTe(Optional ByVal dInicio As Date? = Nothing, Optional ByVal dTFim As Date? = Nothing,
                                    Optional ByVal Doc As String = "", Optional ByVal NDestinatario As String = "",
                                    Optional ByVal NRemetente As String = "", Optional ByVal Valor As Double = 0,
                                    Optional ByVal SituacaoCte As String = "",
                                    Optional ByVal inutilizada As String = "Inutilizado", Optional cMDF As String = "") As DataTable
        Try
            Dim SQL As String = ""
            With Command
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text

                ' Dimension 7 gives rows 0 to 7. Rows 0 to 6 carry filters and row 7 is never
                ' filled.
                Dim Array(7, 1)
                Dim Concat As Integer = 0
                Dim ConcatCmd = ""

                'setando Array de Valores da String de Concatenaçao
                Dim Auxi1 As String = ""
                Dim DataAuxi1 As Date = FormatDateTime(dInicio.GetValueOrDefault(), DateFormat.ShortDate)
                Dim Auxi2 As String = ""
                Dim DataAuxi2 As Date = FormatDateTime(dTFim.GetValueOrDefault(), DateFormat.ShortDate)
                Array(0, 0) = "DEmis Between "
                ' The range is used only when both nullable dates have values. The bounds are
                ' written as #MM/dd/yyyy# literals, and the FormatDateTime round trip drops the
                ' time of day.
                If IsDate(dInicio) = True And IsDate(dTFim) = True Then
                    Array(0, 1) = ""
                    Auxi1 = "#" & DataAuxi1.ToString("MM/dd/yyyy") & "#"

                    Auxi2 = "#" & DataAuxi2.ToString("MM/dd/yyyy") & "#"
                    Array(0, 1) = Auxi1 & " and " & Auxi2
                Else
                    Array(0, 1) = ""

                End If

                Array(1, 0) = "Doc Like "
                If Doc.Trim <> "" Then
                    Array(1, 1) = "@Doc"
                    .Parameters.Add("@Doc", OleDbType.Char).Value = "%" & Doc.Trim & "%"
                Else
                    Array(1, 1) = ""
                End If

                ' The column fragment is set only when a name is given, since only then is the row
                ' joined. D is the recipient alias, and R, below, is the sender alias.
                If NDestinatario.Trim <> "" Then
                    Array(2, 0) = "D.NCLifor Like "
                    Array(2, 1) = "@NDestinatario"
                    .Parameters.Add("@NDestinatario", OleDbType.Char).Value = "%" & NDestinatario.Trim & "%"
                Else
                    Array(2, 1) = ""

                End If

                If NRemetente.Trim <> "" Then
                    Array(3, 0) = "R.NCLifor Like "
                    Array(3, 1) = "@NRemetente"
                    .Parameters.Add("@NRemetente", OleDbType.Char).Value = "%" & NRemetente.Trim & "%"
                Else
                    Array(3, 1) = ""

                End If


                Array(4, 0) = "SituacaoCte <> "
                ' Any non-blank SituacaoCte only switches this filter on. The bound value is
                ' always the fixed text "CT-e Cancelado", so rows with that situation are
                ' excluded.
                If SituacaoCte.Trim <> "" Then
                    Array(4, 1) = "@SituacaoCte"
                    .Parameters.Add("@SituacaoCte", OleDbType.Char).Value = "CT-e Cancelado"
                Else
                    Array(4, 1) = ""

                End If

                Array(5, 0) = "SituacaoCte <> "
                ' inutilizada defaults to "Inutilizado", so rows with that situation are also left
                ' out unless a caller passes a blank string. Under SQL's <> comparison, rows whose
                ' SituacaoCte is Null are dropped by either of these filters.
                If inutilizada.Trim <> "" Then
                    Array(5, 1) = "@Inutilizada"
                    .Parameters.Add("@Inutilizada", OleDbType.Char).Value = "Inutilizado"
                Else
                    Array(5, 1) = ""

                End If

                Array(6, 0) = "cMDF ="
                If cMDF.Trim <> "" Then
                    Array(6, 1) = "@cMDF"
                    .Parameters.Add("@cMDF", OleDbType.Char).Value = cMDF.Trim
                Else
                    Array(6, 1) = ""

                End If


                For I As Integer = 0 To 7
                    If Array(I, 1) <> "" Then
                        Concat += 1
                        ConcatCmd &= Array(I, 0) & Array(I, 1) & " And "
                    End If
                Next
                'reseta a variavel
                If ConcatCmd.ToString <> "" Then
                    ' The 5 is the length of the " And " after the last condition. For example,
                    ' with Doc and cMDF given and inutilizada left at its default, the clause
                    ' becomes "WHERE Doc Like @Doc And SituacaoCte <> @Inutilizada And cMDF
                    ' =@cMDF".
                    ConcatCmd = "WHERE " & ExtencaoSolar.Left(ConcatCmd, Len(ConcatCmd) - 5)
                End If

                ' Both joins are inner, so a CT-e whose CDest or CReme has no matching CLIFOR row
                ' is not returned.
                SQL = "Select CTE.*,R.NClifor as NReme, D.NClifor as NDest " & _
                " FROM  (CTE INNER JOIN CLIFOR AS D ON CTE.CDest = D.CCLIFOR) INNER JOIN CLIFOR AS R ON CTE.CReme = R.CCLIFOR " & ConcatCmd & " order By ID DESC"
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
