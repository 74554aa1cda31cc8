' Loads received-account records through business objects and shapes them for the form. Relaciona
' reads the filter controls, queries ObterrelacaoContasRecebidasBo, copies each result row into a
' fixed typed table, filters it by how late the payment was, sorts it, binds it to dvDocumentos
' and fills the totals and delay labels. RelacionaContaRecebida and RelacionaContasAReceber run
' the same kind of query but only fill a form-level table. Each method creates its business
' object, stores it in a form field and sets that field back to Nothing in Finally, so no query
' object carries over between calls.
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Linq
Imports Solar.Core
Imports RPT.Financeiro.Recebidas_1
Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the received-accounts grid from the current filters. The id argument only reaches
    ''' the query when putodeCliente is 0; the other branch passes 0 instead.
    ''' </summary>
    Public Sub Relaciona(Optional id As Integer = 0)

        Try
            ' Shows zero discount and interest totals first, so an empty or failed query does not
            ' leave old figures on screen.
            txtDC.Text = "0,00"
            txtTJ.Text = "0,00"
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            dvDocumentos.DataSource = Nothing
            ' The three status flags stay Nothing here and are passed unchanged to both queries.
            Dim liquidada As Boolean? = Nothing
            Dim cancelada As Boolean? = Nothing
            Dim aberto As Boolean? = Nothing

            ' The column sums are form fields that the grid loop below adds to, so they must be
            ' reset on every call or a refresh would double them.
            SomaColunaValor = 0.0
            SomaColunaRecebido = 0.0
            SomaColunaValorAtraso = 0.0
            SomaColunaValoremDia = 0.0
            SomaColunaValoAntecipado = 0.0
            Dim sTipo As String = String.Empty

            Dim tipoDinheiro = cboTipo.Text
            ' Only these eight codes are kept; any other combo text leaves sTipo empty. For
            ' example, "XYZ" is sent as "".
            Select Case tipoDinheiro
                Case "DIN"
                    sTipo = "DIN"
                Case "BCO"
                    sTipo = "BCO"
                Case "CHQ"
                    sTipo = "CHQ"
                Case "CCD"
                    sTipo = "CCD"
                Case "BOL"
                    sTipo = "BOL"
                Case "CAR"
                    sTipo = "CAR"
                Case "DUP"
                    sTipo = "DUP"
                Case "OUT"
                    sTipo = "OUT"
            End Select


            Dim sExeto As String = ""
            sExeto = txtExceto.Text.Trim

            Dim sNome As String = String.Empty
            ' Each block below fills one query argument, chosen by cboFiltrar.SelectedIndex. Every
            ' other argument keeps its empty or zero default, so only one parameter filter applies
            ' at a time.
            If cboFiltrar.SelectedIndex = 0 Then
                sNome = txtParametro.Text.Trim
            End If


            Dim sCodgio As Integer = 0
            If cboFiltrar.SelectedIndex = 1 Then
                ' Val reads the leading digits and stops at the first non-numeric character:
                ' "123abc" gives 123, and "abc" gives 0.
                sCodgio = Val(txtParametro.Text.Trim)
            End If

            Dim sCCLifor As String = String.Empty
            If cboFiltrar.SelectedIndex = 2 Then
                sCCLifor = txtParametro.Text.Trim
            End If

            Dim sCCOntaAreceber As String = String.Empty
            If cboFiltrar.SelectedIndex = 3 Then
                sCCOntaAreceber = txtParametro.Text.Trim
            End If

            Dim sNota As Integer = 0
            If cboFiltrar.SelectedIndex = 4 Then
                If txtParametro.Text.Trim <> "" Then
                    ' Only the first five characters are parsed. For example, "1234567/1" becomes
                    ' "12345", which gives 12345.
                    sNota = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtParametro.Text.Trim, 5))
                Else
                    sNota = 0
                End If

            End If


            Dim sCNota As String = String.Empty
            If cboFiltrar.SelectedIndex = 5 Then
                sCNota = txtParametro.Text.Trim
            End If

            Dim OP As String = String.Empty
            If cboFiltrar.SelectedIndex = 6 Then
                OP = txtParametro.Text.Trim
            End If

            Dim iAVencerMaior As Double = 0.0
            If cboFiltrar.SelectedIndex = 7 Then
                ' Indices 7 and 8 fill the two numeric bounds, and only one of them can be set per
                ' call.
                iAVencerMaior = isNumero(txtParametro.Text.Trim)
            End If

            Dim iAVencerMenor As Double = 0.0
            If cboFiltrar.SelectedIndex = 8 Then
                iAVencerMenor = isNumero(txtParametro.Text.Trim)
            End If

            ' DVenc is the default, so a SelectedIndex outside 0–2 still filters on the due date.
            Dim sDaTA As String = "DVenc"
            If cboFiltrarTipo.SelectedIndex = 0 Then
                sDaTA = "DVenc"
            ElseIf cboFiltrarTipo.SelectedIndex = 1 Then
                sDaTA = "DMov"
            ElseIf cboFiltrarTipo.SelectedIndex = 2 Then
                sDaTA = "DEmis"
            End If
            dtRecebidas = Nothing
            dtRecebidas = New DataTable
            _ObterRelacaoContasRecebidas = New ObterrelacaoContasRecebidasBo
            ' When putodeCliente is non-zero, the on-screen filters are ignored except sCNota. The
            ' dates are Nothing, the date field is fixed to "DVenc" and the id is 0.
            If putodeCliente = 0 Then
                dtRecebidas = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(sCodgio, sNome, OP, dtInicio.Value, dtFim.Value, sNota, "", sTipo, liquidada, cancelada, aberto, iAVencerMenor, "S", "S", sCCLifor, sCCOntaAreceber, sCNota, iAVencerMaior, sDaTA, id, Nothing, 0, sExeto, Nothing, Nothing, False, "", 0, "")
            Else
                dtRecebidas = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(putodeCliente, "", "", Nothing, Nothing, 0, "", "", liquidada, cancelada, aberto, 0.0, "S", "S", "", "", sCNota, 0.0, "DVenc", 0, Nothing, 0, "", Nothing, Nothing, False, "", 0, "")
            End If

            ' The columns are typed (Date, Double, Integer), so the row filter, the sort and the
            ' grid totals below work on values rather than the raw strings of the query result.
            Dim dtTMP As DataTable = New DataTable
            With dtTMP
                .Columns.Add("TDoc", GetType(String))
                .Columns.Add("Doc", GetType(String))
                .Columns.Add("Origem1", GetType(String))
                .Columns.Add("DEmis", GetType(Date))
                .Columns.Add("DMov", GetType(Date))
                .Columns.Add("DVenc", GetType(Date))
                .Columns.Add("atraso", GetType(String))
                .Columns.Add("Valor", GetType(Double))
                .Columns.Add("Recebido", GetType(Double))
                .Columns.Add("CCLifor", GetType(String))
                .Columns.Add("CCOnta", GetType(String))
                .Columns.Add("NCOnta", GetType(String))
                .Columns.Add("NClifor", GetType(String))
                .Columns.Add("Juro", GetType(Double))
                .Columns.Add("Desc", GetType(Double))
                .Columns.Add("IDesc", GetType(Double))
                .Columns.Add("estornar", GetType(Boolean))
                .Columns.Add("ID", GetType(Integer))
                .Columns.Add("Obs1", GetType(String))
                .Columns.Add("Obs2", GetType(String))
                .Columns.Add("CBco", GetType(String))
                .Columns.Add("NBco", GetType(String))
                .Columns.Add("CCor", GetType(String))
            End With

            Dim TJuro As Double = 0
            Dim TDesc As Double = 0

            If dtRecebidas.Rows.Count > 0 Then

                For Each r As DataRow In dtRecebidas.Rows
                    Dim Novalinha1 = dtTMP.NewRow

                    Novalinha1("TDoc") = r("TDoc").ToString
                    Novalinha1("Doc") = r("Doc").ToString
                    Novalinha1("Origem1") = r("Origem1").ToString
                    Novalinha1("Obs1") = r("Obs1").ToString
                    Novalinha1("Obs2") = r("Obs2").ToString


                    Dim iAtraso As Integer = 0

                    ' If DEmis or DMov cannot be parsed, the remaining dates and atraso stay
                    ' DBNull, but the row is still added below.
                    Try

                        Novalinha1("DEmis") = FormatDateTime(CDate(r("DEmis").ToString), 2)
                        Novalinha1("DMov") = FormatDateTime(CDate(r("DMov").ToString), 2)
                        Try
                            ' A missing or invalid due date falls back to the issue date, which
                            ' keeps the delay computable.
                            Novalinha1("DVenc") = FormatDateTime(CDate(r("DVenc").ToString), 2)
                        Catch ex As Exception
                            Novalinha1("DVenc") = FormatDateTime(CDate(r("DEmis").ToString), 2)
                        End Try
                        ' The delay is DMov minus DVenc in days. A title due on 10/03 and received
                        ' on 15/03 gives 5, and one received on 08/03 gives -2.
                        iAtraso = Val(DateDiff(DateInterval.Day, DateValue(Novalinha1("DVenc").ToString), DateValue(r("DMov").ToString)))

                        Novalinha1("atraso") = iAtraso

                    Catch ex As Exception

                    End Try

                    ' FormatNumber rounds to two decimals as text, and the Double column converts
                    ' it back to a number.
                    Novalinha1("Valor") = FormatNumber(r("Valor").ToString, 2)
                    Novalinha1("Recebido") = FormatNumber(r("Recebido").ToString, 2)
                    Novalinha1("CCLifor") = r("CCLifor").ToString
                    Novalinha1("NClifor") = r("NClifor").ToString
                    Novalinha1("NConta") = r("NConta").ToString
                    Novalinha1("Juro") = FormatNumber(r("Juro").ToString, 2)
                    Novalinha1("CCOnta") = r("CCOnta").ToString
                    Novalinha1("Desc") = FormatNumber(r("Desc").ToString, 2)
                    ' IDesc starts with the same value as Desc.
                    Novalinha1("iDesc") = FormatNumber(r("Desc").ToString, 2)
                    Novalinha1("estornar") = False
                    Novalinha1("ID") = r("ID").ToString
                    Novalinha1("CBco") = r("CBco").ToString
                    Novalinha1("NBco") = r("NBco").ToString
                    Novalinha1("CCor") = r("CCor").ToString

                    dtTMP.Rows.Add(Novalinha1)
                    ' Rows are marked unchanged as they are added, so the table holds no pending
                    ' additions.
                    dtTMP.AcceptChanges()
                Next
            End If
            ' From here on, dtRecebidas refers to the typed copy rather than the raw query result.
            dtRecebidas.Clear()
            dtRecebidas = New DataTable
            dtRecebidas = dtTMP

            Dim DW As New DataView(dtRecebidas)

            ' The situation combo keeps only late (atraso > 0), on-time (= 0) or early (< 0) rows.
            ' Any other text keeps every row. The expression stays in the form field filtro.
            Select Case cboSutuacao.Text
                Case "Recebidas com Atraso"
                    filtro = "atraso > 0"
                    DW.RowFilter = filtro
                    dtRecebidas = DW.ToTable
                Case "Recebidas em Dia"
                    filtro = "atraso =0"
                    DW.RowFilter = filtro
                    dtRecebidas = DW.ToTable
                Case "Recebidas Antecipado"
                    filtro = "atraso < 0"
                    DW.RowFilter = filtro
                    dtRecebidas = DW.ToTable
            End Select

            Dim DWEMIS As New DataView(dtRecebidas)
            ' Rows are ordered by movement date, oldest first, before charting and binding.
            DWEMIS.Sort = "DMOv Asc"
            dtRecebidas = DWEMIS.ToTable

            ' The chart data is computed from the already filtered and sorted table, so it matches
            ' what the grid shows.
            dtGraficoTMP = TotalizandoDataTable(dtRecebidas)

            ' The average delay shows 0 unless the loop below finds rows.
            lblMa.Text = "Média de Atraso >>>. " & "0" & " Dias"

            If dtRecebidas.Rows.Count > 0 Then
                dvDocumentos.DataSource = dtRecebidas

                txtTotal.Text = "0,00"
                txtRecebido.Text = "0,00"
                txtVA.Text = "0,00"
                txtVC.Text = "0,00"
                txtVH.Text = "0,00"

                Dim iAtrasoTotal As Integer = 0
                Dim iAColuna As Integer = 0
                ' The loop walks the bound grid rows and skips any whose Doc cell is empty; only
                ' the counted rows enter the sums and the average.
                For col As Integer = 0 To dvDocumentos.RowCount - 1

                    If dvDocumentos.Rows(col).Cells("Doc").Value.ToString <> "" Then
                        SomaColunaValor += dvDocumentos.Rows(col).Cells("Valor").Value
                        SomaColunaRecebido += dvDocumentos.Rows(col).Cells("Recebido").Value

                        TJuro = TJuro + FormatNumber(CDbl(dvDocumentos.Rows(col).Cells("Juro").Value), 2)
                        TDesc = TDesc + FormatNumber(CDbl(dvDocumentos.Rows(col).Cells("Desc").Value), 2)

                        iAtrasoTotal += Val(dvDocumentos.Rows(col).Cells("atraso").Value)
                        Dim atrado As Integer = 0
                        ' The delay is recomputed from the grid cells and decides which of the
                        ' three sums gets the Recebido value. A delay of 5 adds to the late sum, 0
                        ' to the on-time sum and -2 to the early sum.
                        atrado = Val(DateDiff(DateInterval.Day, DateValue(dvDocumentos.Rows(col).Cells("DVenc").Value), DateValue(dvDocumentos.Rows(col).Cells("DMov").Value)))
                        If atrado > 0 Then
                            SomaColunaValorAtraso += dvDocumentos.Rows(col).Cells("Recebido").Value
                        End If

                        If atrado = 0 Then
                            SomaColunaValoremDia += dvDocumentos.Rows(col).Cells("Recebido").Value
                        End If
                        If atrado < 0 Then
                            SomaColunaValoAntecipado += dvDocumentos.Rows(col).Cells("Recebido").Value
                        End If
                        ' Recebido and Valor are written back rounded to two decimals. This
                        ' happens after they were added to the sums above, so the sums use the
                        ' unrounded cell values.
                        Dim Recebido As Double = FormatNumber(CDbl(dvDocumentos.Rows(col).Cells("Recebido").Value.ToString), 2)
                        Dim Valor As Double = FormatNumber(CDbl(dvDocumentos.Rows(col).Cells("Valor").Value.ToString), 2)
                        dvDocumentos.Rows(col).Cells("Recebido").Value = Recebido
                        dvDocumentos.Rows(col).Cells("Valor").Value = Valor


                        iAColuna = iAColuna + 1
                        Dim DVenc As DateTime = dvDocumentos.Rows(col).Cells("DVenc").Value
                        Dim DMov As DateTime = dvDocumentos.Rows(col).Cells("DMov").Value

                        ' The sinal cell is colored by the same delay: red for late, green for on
                        ' time, yellow for early.
                        If atrado > 0 Then
                            dvDocumentos.Rows(col).Cells("sinal").Style.BackColor = Color.Red
                        ElseIf atrado = 0 Then
                            dvDocumentos.Rows(col).Cells("sinal").Style.BackColor = Color.Green
                        ElseIf atrado < 0 Then
                            dvDocumentos.Rows(col).Cells("sinal").Style.BackColor = Color.Yellow
                        Else
                            dvDocumentos.Rows(col).Cells("sinal").Style.BackColor = Color.Gray
                        End If


                    End If

                Next

                ' The average is the total delay divided by the number of counted rows. Delays of
                ' 5, 0 and -2 give 3 / 3 = 1.
                Dim iAtrasoMedia As Double = iAtrasoTotal / iAColuna
                iAtrasoMedia = Math.Round(iAtrasoMedia, 2)
                lblMa.Text = "Média de Atraso >>>. " & Val(iAtrasoMedia) & " Dias"

            End If
            txtDC.Text = FormatNumber(TDesc, 2)
            txtTJ.Text = FormatNumber(TJuro, 2)

        Catch ex As Exception

            ' Any error in loading or totalling is shown in a modal message and is not rethrown.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Finally runs on both success and error, so the grid checks and the header checkbox
            ' setup always happen, and the business object is released.
            VerificaDadosDataGrid()
            _ObterRelacaoContasRecebidas = Nothing
            System.GC.Collect()
            CheckboxNoHeader()
        End Try

    End Sub
    ''' <summary>
    ''' Loads the received account with the given id into dtContaRecebida. Every other filter is
    ''' empty or zero, the dates are Nothing and the date field is "", so only the id narrows the
    ''' query. Nothing is bound to the grid here.
    ''' </summary>
    Public Sub RelacionaContaRecebida(ByVal id As Integer)
        Try
            dtContaRecebida = Nothing
            dtContaRecebida = New DataTable
            Dim liquidada As Boolean? = Nothing
            Dim cancelada As Boolean? = Nothing
            Dim aberto As Boolean? = Nothing


            Dim sTipo As String = String.Empty
            Dim sExeto As String = ""
            Dim sNome As String = String.Empty
            Dim sCodgio As Integer = 0
            Dim sCCLifor As String = String.Empty
            Dim sCCOntaAreceber As String = String.Empty
            Dim sNota As Integer = 0
            Dim sCNota As String = String.Empty
            Dim OP As String = String.Empty
            Dim iAVencerMaior As Double = 0.0
            Dim iAVencerMenor As Double = 0.0
            _ObterRelacaoContasRecebidas = New ObterrelacaoContasRecebidasBo
            dtContaRecebida = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(sCodgio, sNome, OP, Nothing, Nothing, sNota, "", sTipo, liquidada, cancelada, aberto, iAVencerMenor, "S", "S", sCCLifor, sCCOntaAreceber, sCNota, iAVencerMaior, "", id, Nothing, 0, sExeto, Nothing, Nothing, False, "", 0, "")
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasRecebidas = Nothing
            System.GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads open receivables into dtAreceber. The numeric code is passed as the first query
    ''' argument and DOC in the third position, and precisamente is forwarded as the last argument.
    ''' </summary>
    Public Sub RelacionaContasAReceber(ByVal DOC As String, ByVal sCCLIFOR As Integer, Optional ByVal precisamente As Boolean = False)
        Try

            Try
                dtAreceber = Nothing
                dtAreceber = New DataTable
                Dim liquidada As Boolean? = Nothing
                Dim cancelada As Boolean? = Nothing
                Dim aberto As Boolean? = Nothing
                Dim sTipo As String = String.Empty
                Dim sExeto As String = ""
                Dim sNome As String = String.Empty
                Dim sCodgio As Integer = sCCLIFOR
                Dim sCCLiforFiltro As String = String.Empty
                Dim sCCOntaAreceber As String = String.Empty
                Dim sNota As Integer = 0
                Dim sCNota As String = String.Empty
                Dim OP As String = DOC
                Dim iAVencerMaior As Double = 0.0
                Dim iAVencerMenor As Double = 0.0

                Dim coTom As String = ""
                _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberBo
                ' The status flags are passed in the order aberto, cancelada, liquidada, unlike
                ' the received-accounts query. All three are Nothing here.
                dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(sCodgio, sNome, OP, Nothing, Nothing, sNota, "", sTipo, aberto, cancelada, liquidada, iAVencerMenor, "S", "S", sCCLiforFiltro, sCCOntaAreceber, sCNota, iAVencerMaior, coTom, 0, Nothing, 0, sExeto, False, "", "", False, 0, 0, 0, 0, True, False, Nothing, precisamente)
            Catch ex As ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.Dispose()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The receivables business object is released on every exit, including after the form
            ' has been disposed.
            _ObterRelacaoContasAReceber = Nothing
            System.GC.Collect()
        End Try
    End Sub
End Class
