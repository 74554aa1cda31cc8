' Builds and runs a document listing that joins VENDA to COI and returns the matching VENDA rows
' as a DataTable. Each filter is stored as a column/value pair in a small array, and the pairs are
' joined into one WHERE clause. User text is passed as OleDb parameters, while fixed values and
' dates are written directly into the SQL. The command, adapter and connection are released in
' Finally on every call.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Public Class ObterRelacaoDocumentosDao
    Private Dtv As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter
    Public Function ObterRelacaoDocumentos(Optional Tipo As String = "",
                Optional Convertido As String = "", Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing,
                Optional sParametro As String = "", Optional Vercanceladas As String = "",
                Optional fiscal As Boolean? = Nothing) As DataTable
        Try
            Dim sssSQL As String = ""
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' Slot 0 of each row holds a column prefix and slot 1 its value. A row is used
                ' only when slot 1 is non-empty, so rows 5 and 8, never given a value, are
                ' skipped.
                Dim filtros(8, 1)
                Dim intFiltros As Integer = 0
                Dim criterio_SQL = ""
                ' Rows 0 and 1 are always filled, so the query always has a WHERE clause requiring
                ' COI.NFe=0 and COI.ID=0.
                filtros(0, 0) = "COI.NFe=" : filtros(0, 1) = "0"
                filtros(1, 0) = "COI.ID="
                filtros(1, 1) = "0"


                ' Any other Tipo text leaves row 2 empty, so no class filter is applied.
                If Tipo.Trim = "Ordem de Serviço (Fechada)" Then
                    filtros(2, 0) = "COI.Class="
                    filtros(2, 1) = "'OS'"

                ElseIf Tipo.Trim = "Pedido de Venda" Then
                    filtros(2, 0) = "COI.Class="
                    filtros(2, 1) = "'PEDIDO'"

                ElseIf Tipo.Trim = "Orçamento / Proposta" Then
                    filtros(2, 0) = "COI.Class="
                    filtros(2, 1) = "'PROPOSTA'"

                End If


                If Convertido.Trim = "Todos" Then
                    filtros(3, 1) = ""
                ElseIf Convertido.Trim = "A Converter" Then
                        filtros(3, 0) = "VENDA.CONV="
                        filtros(3, 1) = "'A'"
                ElseIf Convertido.Trim = "Convertidos" Then
                        filtros(3, 0) = "VENDA.CONV="
                        filtros(3, 1) = "'R'"
                End If

                Dim DI As Date = If(dInicio.HasValue, CDate(FormatDateTime(dInicio.Value, DateFormat.ShortDate)), Nothing)
                Dim DI1 = ""
                Dim DF As Date = If(dTFim.HasValue, CDate(FormatDateTime(dTFim.Value, DateFormat.ShortDate)), Nothing)
                Dim DF1 = ""

                filtros(4, 0) = "DEmis Between "
                ' Both dates must be given; with only one, no date filter is applied.
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    filtros(5, 1) = ""
                    ' Dates become month-first literals wrapped in # signs, the date-literal form
                    ' of Access-style SQL.
                    DI1 = "#" + DI.ToString("MM/dd/yyyy") + "#"
                    DF1 = "#" + DF.ToString("MM/dd/yyyy") + "#"
                    filtros(4, 1) = DI1 + " and " + DF1

                    ' When fiscal is False, the rule becomes "issued before the start date" and
                    ' documents whose Doc starts with NF, NC or NS are excluded; the end date is
                    ' then unused. When fiscal is Nothing, Not fiscal is also Nothing, so the
                    ' Between range stays.
                    If Not fiscal Then
                        filtros(4, 0) = "DEmis < "
                        filtros(4, 1) = DI1 & " and (Left(Doc,2) <> 'NF' and Left(Doc,2) <> 'NC'  and Left(Doc,2) <> 'NS')"
                    End If


                Else
                    filtros(4, 1) = ""
                    filtros(5, 1) = ""
                End If

                filtros(6, 0) = "VENDA.NClifor Like"
                If sParametro.Trim = "" Then
                    filtros(6, 1) = ""
                Else
                    filtros(6, 1) = "@sParametro"
                    ' OleDb binds parameters by position, so this one must be added before
                    ' @Vercanceladas to match their order in the WHERE text. The % wrapping makes
                    ' it a contains match.
                    .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" + sParametro.Trim + "%"
                End If

                If Vercanceladas.Trim <> "" Then
                    filtros(7, 0) = "VENDA.Status <> "
                    filtros(7, 1) = "@Vercanceladas"
                    .Parameters.Add("@Vercanceladas", OleDbType.Char).Value = Vercanceladas.Trim

                Else
                    filtros(7, 1) = ""
                End If

                ' Example: with only rows 0 and 1 filled, the loop yields "COI.NFe=0 And COI.ID=0
                ' And ", and the next step cuts the trailing five characters, " And ".
                For f As Integer = 0 To 8
                    If filtros(f, 1) <> "" Then
                        intFiltros = intFiltros + 1
                        criterio_SQL = criterio_SQL & filtros(f, 0) & filtros(f, 1) & " And "
                    End If
                Next

                If criterio_SQL.ToString <> "" Then
                    criterio_SQL = "WHERE " & Left((criterio_SQL), Len(criterio_SQL) - 5)
                End If
                ' With fiscal Nothing, rows are sorted by document number, newest first; otherwise
                ' by issue date, newest first.
                sssSQL = "Select VENDA.*   FROM  VENDA INNER JOIN COI ON VENDA.CCoi = COI.CCoi " & criterio_SQL & If(fiscal Is Nothing, " order By VENDA.DOC  DESC", " order By VENDA.DEmis  DESC")
                .CommandText = sssSQL

            End With

            da = New OleDbDataAdapter(Command)
            Dtv = New DataTable
            da.Fill(Dtv)
            Return Dtv
        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        Finally
            If da Is Nothing = False Then
                da.Dispose()
                da = Nothing
            End If


            If Command Is Nothing = False Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Desconectar()
        End Try
    End Function
End Class
