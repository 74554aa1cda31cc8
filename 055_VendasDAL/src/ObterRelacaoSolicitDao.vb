' Queries the Solicit table and returns a DataTable of requests ordered by Controle. The filters
' are an optional DMov date range, a text search on one column chosen by name, a status flag and a
' request type. Each supplied filter becomes a row in a fragment array, with positional OleDb
' parameters added in row order. The non-empty rows are joined with the trailing " And " stripped,
' then the table is filled and Finally disposes the command and disconnects.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoSolicitDao

    Dim dt As DataTable

    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance runs one query.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand()
    Dim da As OleDbDataAdapter = Nothing

    Public Function ObterRelacaoSolicit(Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional TipoRecado As String = "", Optional parametro As String = "", Optional TipodeBusca As String = "", Optional status As String = "") As DataTable

        Try
            Dim strSelect As String = ""
            With Command
                Conectar()
                Command.Connection = connection
                .CommandType = CommandType.Text
                Dim Valores(5, 1) As Object
                Dim lenquery As Integer = 0
                Dim strparam As Object = ""
                Dim c As Integer

                Dim Inicio As String = ""
                ' Both dates are reduced to date only before any check, and the range is applied
                ' only when IsDate accepts both.
                Dim strdInicio As Date = FormatDateTime(dInicio, vbShortDate)
                Dim Fim As String = ""
                Dim strdFim As Date = FormatDateTime(dTFim, vbShortDate)

                Valores(0, 0) = "DMov Between "
                If IsDate(dInicio) AndAlso IsDate(dTFim) Then
                    Valores(1, 1) = ""
                    Inicio = "#" + strdInicio.ToString("MM/dd/yyyy") + "#"
                    Fim = "#" + strdFim.ToString("MM/dd/yyyy") + "#"
                    Valores(0, 1) = Inicio + " and " + Fim
                Else
                    Valores(0, 1) = ""
                    Valores(1, 1) = ""
                End If

                ' TipodeBusca chooses the searched column. An unrecognised value leaves row 2 as
                ' Nothing, which counts as empty and adds no filter.
                If parametro.Trim <> "" AndAlso TipodeBusca.Trim <> "" Then
                    Select Case TipodeBusca.Trim
                        Case "USUARIO"
                            Valores(2, 0) = "NUsuario Like"
                            Valores(2, 1) = "@parametro"
                            .Parameters.Add("@parametro", OleDbType.Char).Value = "%" & parametro.Trim & "%"
                        Case "RECADO"
                            Valores(2, 0) = "Recado Like"
                            Valores(2, 1) = "@parametro"
                            .Parameters.Add("@parametro", OleDbType.Char).Value = "%" & parametro.Trim & "%"
                        Case "OBS"
                            Valores(2, 0) = "OBS Like"
                            Valores(2, 1) = "@parametro"
                            .Parameters.Add("@parametro", OleDbType.Char).Value = "%" & parametro.Trim & "%"
                        Case "NMAQ"
                            Valores(2, 0) = "NMaq Like"
                            Valores(2, 1) = "@parametro"
                            .Parameters.Add("@parametro", OleDbType.Char).Value = "%" & parametro.Trim & "%"
                        Case "DOC"
                            Valores(2, 0) = "DOC Like"
                            Valores(2, 1) = "@parametro"
                            .Parameters.Add("@parametro", OleDbType.Char).Value = "%" & parametro.Trim & "%"
                    End Select
                Else
                    Valores(2, 1) = ""
                End If

                If status.Trim = "TODOS" OrElse status.Trim = "" Then
                    Valores(3, 1) = ""
                Else
                    Valores(3, 0) = "Status="
                    Dim bstatus As Boolean = False
                    If status.Trim.ToLower = "true" Then bstatus = True
                    Valores(3, 1) = "@status"
                    .Parameters.Add("@status", OleDbType.Boolean).Value = bstatus
                End If

                ' Each of the three & codes matches TipoRecado containing the code itself; for
                ' example "&NEGADO" becomes Like "%&NEGADO%". US adds a literal condition
                ' requiring non-empty NUsuario and Senha with no parameter, and any other value
                ' adds no type filter.
                Select Case TipoRecado.Trim
                    Case "&LIBERADO"
                        Valores(4, 0) = "TipoRecado Like"
                        Valores(4, 1) = "@TipoRecado"
                        .Parameters.Add("@TipoRecado", OleDbType.Char).Value = "%" & TipoRecado.Trim & "%"

                    Case "&NEGADO"
                        Valores(4, 0) = "TipoRecado Like"
                        Valores(4, 1) = "@TipoRecado"
                        .Parameters.Add("@TipoRecado", OleDbType.Char).Value = "%" & TipoRecado.Trim & "%"

                    Case "&EXPIRADO"
                        Valores(4, 0) = "TipoRecado Like"
                        Valores(4, 1) = "@TipoRecado"
                        .Parameters.Add("@TipoRecado", OleDbType.Char).Value = "%" & TipoRecado.Trim & "%"
                    Case "US"
                        Valores(4, 0) = "NUsuario <>"
                        Valores(4, 1) = "'' and Senha <> ''"
                    Case Else
                        Valores(4, 1) = ""
                End Select

                ' Rows 2, 3 and 4 received their parameters in that order, matching where their
                ' placeholders appear, as positional binding needs. If no row is set, strparam
                ' stays empty, no WHERE is added and every row is returned.
                For c = 0 To 5
                    If Valores(c, 1) <> "" Then
                        lenquery = lenquery + 1
                        strparam = strparam & Valores(c, 0) & Valores(c, 1) & " And "
                    End If
                Next
                If strparam.ToString <> "" Then strparam = "WHERE " + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(strparam, Len(strparam) - 5)

                strSelect = "SELECT  * from Solicit " & strparam &
                            " order By Solicit.Controle"
                .CommandText = strSelect
            End With
            da = New OleDbDataAdapter(Command)
            dt = New DataTable
            da.Fill(dt)

            Return dt
        Catch ex As Exception
            ' Only the message text reaches the caller; the original exception type and stack
            ' trace are lost.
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
