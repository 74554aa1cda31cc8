' Lists service-order documents by joining TMP_DOS to COI, restricted to class OS with COI.NFe and
' COI.ID equal to 0. It returns the rows plus a constant Conv column of 'A'. It uses the same
' filter-array-to-WHERE technique, positional parameters and Finally cleanup as the VENDA listing.
' Tipo and Convertido are accepted but take no part in the query.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Public Class ObterRelacaoDocumentosOSADao
    Private Dt As DataTable
    Private Command As OleDbCommand = New OleDbCommand
    Private da As OleDbDataAdapter = New OleDbDataAdapter
    Public Function ObterRelacaoDocumentos(Optional Tipo As String = "",
                Optional Convertido As String = "", Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing,
                Optional sParametro As String = "", Optional Vercanceladas As String = "") As DataTable
        Try
            Dim sssSQL As String = ""
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                ' Rows 0 to 2 are always filled. Rows 3, 5 and 8 never get a value, so the
                ' assembly loop skips them.
                Dim filtros(8, 1)
                Dim intFiltros As Integer = 0
                Dim criterio_SQL = ""
                filtros(0, 0) = "COI.NFe=" : filtros(0, 1) = "0"
                filtros(1, 0) = "COI.ID="
                filtros(1, 1) = "0"
                filtros(2, 0) = "COI.Class="
                filtros(2, 1) = "'OS'"


                filtros(3, 1) = ""


                Dim DI As Date = If(dInicio.HasValue, CDate(FormatDateTime(dInicio.Value, DateFormat.ShortDate)), Nothing)
                Dim DI1 = ""
                Dim DF As Date = If(dTFim.HasValue, CDate(FormatDateTime(dTFim.Value, DateFormat.ShortDate)), Nothing)
                Dim DF1 = ""

                filtros(4, 0) = "DEmis Between "
                ' The Between range is applied only when both dates are given.
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    filtros(5, 1) = ""
                    DI1 = "#" + DI.ToString("MM/dd/yyyy") + "#"
                    DF1 = "#" + DF.ToString("MM/dd/yyyy") + "#"
                    filtros(4, 1) = DI1 + " and " + DF1
                Else
                    filtros(4, 1) = ""
                    filtros(5, 1) = ""
                End If

                ' Client-name text is matched as a contains pattern through a positional OleDb
                ' parameter. It must be added before @Vercanceladas so the order matches the WHERE
                ' text.
                filtros(6, 0) = "TMP_DOS.NClifor Like"
                If sParametro.Trim = "" Then
                    filtros(6, 1) = ""
                Else
                    filtros(6, 1) = "@sParametro"
                    .Parameters.Add("@sParametro", OleDbType.Char).Value = "%" + sParametro.Trim + "%"
                End If

                If Vercanceladas.Trim <> "" Then
                    filtros(7, 0) = "TMP_DOS.Desab = "
                    filtros(7, 1) = "@Vercanceladas"
                    ' Any non-empty Vercanceladas limits the result to rows with Desab False; the
                    ' text itself is never used as the value.
                    .Parameters.Add("@Vercanceladas", OleDbType.Boolean).Value = False
                Else
                    filtros(7, 1) = ""
                End If

                For f As Integer = 0 To 8
                    If filtros(f, 1) <> "" Then
                        intFiltros = intFiltros + 1
                        criterio_SQL = criterio_SQL & filtros(f, 0) & filtros(f, 1) & " And "
                    End If
                Next

                If criterio_SQL.ToString <> "" Then
                    ' Removes the trailing five-character " And " left by the loop.
                    criterio_SQL = "WHERE " & Left((criterio_SQL), Len(criterio_SQL) - 5)
                End If
                ' The constant 'A' column gives these rows a Conv value, matching the Conv column
                ' of the VENDA listing.
                sssSQL = "Select TMP_DOS.* , 'A' as Conv  FROM  TMP_DOS INNER JOIN COI ON TMP_DOS.CCoi = COI.CCoi " & criterio_SQL & " order By TMP_DOS.Doc DESC"
                .CommandText = sssSQL
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' The adapter, command and connection are released whether the query succeeded or
            ' failed.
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
