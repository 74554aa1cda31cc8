' Searches receivables (contas a receber) and shows them in the dvDocumentos grid. Relaciona turns
' the filter controls into arguments for the business-layer query, binds the returned table, and
' fills the total, balance, due-today and overdue boxes. It then refreshes the record-count labels
' and places a select-all checkbox over the grid header. ChamaFormPesquisaContas fills
' txtParametro with a five-character account code, a space and the account name, which Relaciona
' later reads back with Left(…, 5). Grid events number the rows and colour or mark each title by
' due date, and ObterDadosLinhaSelecionada pulls the bank-slip details out of a row's Obs1 text.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports VIew.Cadastros
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades

Partial Public Class frmConsultaAreceber
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value is seen by every instance of this form; Relaciona resets it to 0 at the
    ''' start of every search.
    ''' </summary>
    Public Shared VouAgruparOSaldoSelecionadoqueEemumaContaApenas As Double

    ''' <summary>
    ''' Opens the account lookup preset to CRÉDITO / ANALÍTICA with _bancos off, passing along the
    ''' configuration, the logged user and the company. The wait screen is closed before ShowDialog
    ''' so it does not sit over the modal dialog. It is closed again in Finally so that an exception
    ''' during setup still removes it.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = Me.dtConfigGeral
            oFormContas.usuario = Me.usuario 'passando o usario logado  para traz
            oFormContas.DadosEmpresaLogada = Me.DadosEmpresaLogada
            With oFormContas
                CType(.cboClass, ComboBox).Text = "CRÉDITO"
                CType(.cboTipo, ComboBox).Text = "ANALÍTICA"
                ._bancos = False
            End With
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' Val gives 0 for an empty or non-numeric code, so closing the lookup without choosing
            ' leaves txtParametro as it was. Relaciona reads the first five characters back as the
            ' account code, so the code part must take exactly five characters before the space.
            If Val(oFormContas.CCOnta) > 0 Then
                txtParametro.Text = oFormContas.CCOnta.ToString.Trim.ZeroFill(5) & " " & oFormContas.NCOnta.ToString.Trim
            End If
            Call txtParametro.SelectAll()
            Call txtParametro.Focus()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' CConta only decides whether the query runs; the query arguments are fixed. The full list is
    ''' loaded into dtContas with the "C" and "A" filters.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) <= 0 Then
                Return
            End If
            _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", "C", "A", "", Nothing, "")
            ' A Nothing result is turned into the specific exception so that the user sees the
            ' dedicated message rather than a generic error.
            If dtContas Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a receivables search from the current filter controls. The order is: clear the boleto
    ''' boxes, bind an empty table, query, bind and total, then in Finally update the count labels,
    ''' and finally place the header checkbox.
    ''' </summary>
    Public Sub Relaciona()
        VouAgruparOSaldoSelecionadoqueEemumaContaApenas = 0
        Try
            txtNossoNUmero.Text = ""
            txtLinhaDigitavel.Text = ""
            txtPDF.Text = ""
            Try
                ' An empty table is bound first so that the grid is cleared even when the query
                ' fails or returns no rows.
                dtAreceber = Nothing
                dtAreceber = New DataTable
                dvDocumentos.DataSource = dtAreceber
                Dim Vencidas As Boolean? = Nothing
                Dim VenceAmanha As Boolean? = Nothing
                Dim VenceHoje As Boolean? = Nothing

                ' At most one situation flag becomes True. With any other text all three stay
                ' Nothing, which is passed to the query as "no situation filter".
                Select Case cboSutuacao.Text
                    Case "Vencidas"
                        Vencidas = True
                    Case "Vencendo Amanha"
                        VenceAmanha = True
                    Case "Vencendo Hoje"
                        VenceHoje = True
                End Select

                'Relação dos parametros
                Dim TipoTit As String = String.Empty
                ' Only the eight listed codes pass through; any other text leaves TipoTit empty.
                Select Case cboTipo.Text
                    Case "DIN"
                        TipoTit = "DIN"
                    Case "BCO"
                        TipoTit = "BCO"
                    Case "CHQ"
                        TipoTit = "CHQ"
                    Case "CCD"
                        TipoTit = "CCD"
                    Case "BOL"
                        TipoTit = "BOL"
                    Case "CAR"
                        TipoTit = "CAR"
                    Case "DUP"
                        TipoTit = "DUP"
                    Case "OUT"
                        TipoTit = "OUT"
                End Select

                Dim Exceto As String = ""
                Exceto = txtExceto.Text.Trim
                Dim Nome As String = String.Empty
                ' txtParametro is read according to whichever option button is checked. Every
                ' other criterion keeps its empty or zero default.
                If optNome.Checked = True Then
                    Nome = txtParametro.Text.Trim
                End If
                Dim Codigo As Integer = 0
                If optCódigo.Checked = True Then
                    Codigo = Val(txtParametro.Text.Trim)
                End If
                Dim CPF_CNPJ As String = String.Empty
                If optCPFCNPJ.Checked = True Then
                    CPF_CNPJ = txtParametro.Text.Trim
                End If
                Dim InscEstadual As String = String.Empty
                If optIE.Checked = True Then
                    InscEstadual = txtParametro.Text.Trim
                End If
                Dim CodigoConta As Integer = 0
                If optCConta.Checked = True Then
                    If Not txtParametro.Text.Trim = "" Then
                        ' With "00042 VENDAS" in the box, Left gives "00042", which is implicitly
                        ' converted to 42. Text whose first five characters are not numeric fails
                        ' that conversion and ends in the generic error handler.
                        CodigoConta = ExtencaoSolar.Left(txtParametro.Text.Trim, 5)
                    Else
                        CodigoConta = 0
                    End If
                End If
                Dim NossoNumero As String = String.Empty
                If optNossoNumero.Checked = True Then
                    NossoNumero = txtParametro.Text.Trim
                End If
                Dim NumDoc As String = String.Empty
                If optDoc.Checked = True Then
                    NumDoc = txtParametro.Text.Trim
                End If
                Dim Saldo As Double = 0
                If optSaldo.Checked = True Then
                    Saldo = isNumero(txtParametro.Text.Trim)
                End If
                Dim Valor As Double = 0
                If optValor.Checked = True Then
                    Valor = isNumero(txtParametro.Text.Trim)
                End If
                ' Due date (DVenc) is the default, so the search still has a date field when none
                ' of the three date options is checked.
                Dim pTipoData As String = "DVenc"
                If optVenc.Checked = True Then
                    pTipoData = "DVenc"
                ElseIf optMov.Checked = True Then
                    pTipoData = "DMov"
                ElseIf optEmis.Checked = True Then
                    pTipoData = "DEmis"
                End If
                _ObterRelacaoContasAReceber = New Global.Financeiro.BLL.ObterRelacaoContasAReceberBo
                dtAreceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(Codigo,
                                                                                    Nome,
                                                                                    NumDoc,
                                                                                    dtInicio.Value,
                                                                                    dtFim.Value,
                                                                                    CodigoConta,
                                                                                    "",
                                                                                    TipoTit,
                                                                                    Vencidas, VenceAmanha, VenceHoje,
                                                                                    Valor,
                                                                                    "S",
                                                                                    "S",
                                                                                    CPF_CNPJ, InscEstadual, NossoNumero,
                                                                                    Saldo, pTipoData, 0, Nothing,
                                                                                    0, Exceto,
                                                                                    False, "", "",
                                                                                    True, 0, 0, 0,
                                                                                    0, True,
                                                                                    False, Nothing, False)

                ' With no rows, formatting and totals are skipped. The Finally block still updates
                ' the count labels.
                If dtAreceber.Rows.Count = 0 Then
                Else
                    Call PFormataGridView()
                    dvDocumentos.DataSource = dtAreceber
                    ' Compute returns DBNull when there is nothing to add, and its ToString is
                    ' empty, hence the fallback to zero. For example, values 100.50 and 49.50 give
                    ' 150, shown as 150.00 in the current culture's number format.
                    Dim oTotal = dtAreceber.Compute("SUM(Valor)", Nothing).ToString()
                    If oTotal.Trim <> "" Then
                        txtTotal.Text = FormatNumber(oTotal, 2)
                    Else
                        txtTotal.Text = FormatNumber(0, 2)
                    End If

                    Dim OSaldo = dtAreceber.Compute("SUM(Saldo)", Nothing).ToString()
                    If OSaldo.Trim <> "" Then
                        txtSaldo.Text = FormatNumber(OSaldo, 2)
                    Else
                        txtSaldo.Text = FormatNumber(0, 2)
                    End If

                    ' Adds Valor only for rows whose DVenc equals today's short date, for txtVH.
                    ' The date is written as a string literal inside the DataTable filter
                    ' expression.
                    Dim SomaDeValoresQueVenceraNoDiaPraFrente = dtAreceber.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(Now, DateFormat.ShortDate) & "'").ToString()
                    If SomaDeValoresQueVenceraNoDiaPraFrente.Trim <> "" Then
                        txtVH.Text = FormatNumber(SomaDeValoresQueVenceraNoDiaPraFrente, 2)
                    Else
                        txtVH.Text = FormatNumber(0, 2)
                    End If

                    ' Same sum for rows due before today, for txtVC. For example, with rows due
                    ' yesterday for 30 and today for 20, txtVC shows 30.00 and txtVH shows 20.00.
                    Dim SomaDeValoresQueVenceramNodia_Ontem = dtAreceber.Compute("SUM(Valor)", "DVenc<'" & FormatDateTime(Now, DateFormat.ShortDate) & "'").ToString()
                    If SomaDeValoresQueVenceramNodia_Ontem.Trim <> "" Then
                        txtVC.Text = FormatNumber(SomaDeValoresQueVenceramNodia_Ontem, 2)
                    Else
                        txtVC.Text = FormatNumber(0, 2)
                    End If


                End If
            Catch ex As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                ' The form is disposed after this message, so a query-layer error closes the
                ' screen rather than leaving it open.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Contas à Receber", ex.Message, Solar.Core.MetroMessageBoxButtons.OKCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                MyBase.Dispose()
            End Try
        Catch ex As Exception
            'exibe a mensagem padrão de erro 
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine &
                                                                  "Informe ao Suporte.", Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs after success, an empty result or an error, so the labels always match
            ' the grid's row count.
            Call VerificaDadosDataGrid()
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()
        End Try
        ' Runs after every search so that the header checkbox is repositioned against the freshly
        ' bound rows.
        Call CheckboxNoHeader()
    End Sub

    Public Sub CentralizaForm()
        ' Uses the primary screen even when the form is on another monitor. With a screen 1080
        ' high and a form 600 high, Top becomes 240; the Double result of / is converted
        ' implicitly to Integer.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    Private Sub Maximizar()

        'exemplo 1 - com tamanho restrito ao 'WorkingArea' do monitor

        Dim oMonitor = Screen.FromPoint(Me.Location)

        ' WorkingArea excludes the taskbar, so the form fills the usable area of the monitor
        ' containing its current location before being moved to (0,0).
        Me.Size = oMonitor.WorkingArea.Size

        'deixa o form todo no canto superior esquerdo, já ajustado ao tamanho máximo
        Me.Location = Point.Empty

    End Sub

    ''' <summary>
    ''' c takes the values 0, 0.5 and 1.0, each painted and followed by a 2 ms pause. The loop stops
    ''' once c reaches 1.5, above 1.1, so the fade has three steps.
    ''' </summary>
    Public Sub fade_in()
        Dim c As Double
        c = 0
        Do
            Me.Opacity = c
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            c += 0.5
        Loop While c <= 1.1
    End Sub

    ''' <summary>
    ''' Reads the row's Obs1 history text. The three boxes are cleared first, so a row without
    ''' boleto text shows them empty. Parsing happens only when the text contains "LINHA DIGITÁVEL".
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal i As Integer)
        Try
            txtNossoNUmero.Text = ""
            txtLinhaDigitavel.Text = ""
            txtPDF.Text = ""
            Dim Doc As String = dvDocumentos.Rows(i).Cells("Obs1").Value.ToString.Trim

            '  RESGATAR DO HISTÓRICO O NOSSO NUMERO E  A LINHA DIGITAÁVEL
            If Doc.ToString.Trim.Contains("LINHA DIGITÁVEL") Then

                '   Resgatando Nosso Numero
                Dim NOSSONUMERO As String = ""
                NOSSONUMERO = PegarParteDeUmaString(Doc, "NOSSO NÚMERO : ")
                ' Each value is cut at the next label in the text: here "LINHA DIGITÁVEL", and
                ' below "CÓDIGO DE BARRAS" and "DOCUMENTO QUE ORIGINOU O BOLETO : ". The leading
                ' label and line breaks are then removed. CompareMethod.Binary makes the label
                ' match case-sensitive.
                Dim PartesDaString() As String = Split(NOSSONUMERO, "LINHA DIGITÁVEL", , CompareMethod.Binary)
                txtNossoNUmero.Text = PartesDaString(0).ToString.Trim.Replace("NOSSO NÚMERO : ", "").ToString.Replace(vbNewLine, "")

                '   Resgatando a Linha Digitavel
                Dim LinhaDigitavel As String = ""
                LinhaDigitavel = PegarParteDeUmaString(Doc, "LINHA DIGITÁVEL : ")
                PartesDaString = Split(LinhaDigitavel, "CÓDIGO DE BARRAS", , CompareMethod.Binary)
                txtLinhaDigitavel.Text = PartesDaString(0).ToString.Trim.Replace("LINHA DIGITÁVEL : ", "").ToString.Replace(vbNewLine, "")

                '   Resgatando o Nome do PDFCriado
                Dim PDFitavel As String = ""
                PDFitavel = PegarParteDeUmaString(Doc, "PDF DO BOLETO SALVO EM : ")
                PartesDaString = Split(PDFitavel, "DOCUMENTO QUE ORIGINOU O BOLETO : ", , CompareMethod.Binary)
                txtPDF.Text = PartesDaString(0).ToString.Trim.Replace("PDF DO BOLETO SALVO EM : ", "").ToString.Replace(vbNewLine, "")
            End If
        Catch ex As Exception
            'exibe a mensagem padrão de erro 
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only the columns already defined on the grid are shown.
    ''' GridColor is set twice and the later value, Silver, is the one that stays.
    ''' </summary>
    Private Sub PFormataGridView()
        With Me.dvDocumentos
            .AutoGenerateColumns = False
            'Estilo do cabeçalho das colunas
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            'altua das linhas setandos as propriedadee da collection
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Switches between the empty-result message and the count label based on
    ''' dvDocumentos.RowCount.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros Encontrados : 0"
        Else
            lblMensagem.Visible = False
            lblResult.Visible = True
            lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount
        End If
    End Sub


    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            ' Pads the row number with zeros to the width of the total count. With 120 rows, row 5
            ' is drawn as "005".
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dvDocumentos.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The row header only ever grows, to the text width plus 20. It is never narrowed for
            ' shorter numbers.
            If dvDocumentos.RowHeadersWidth < CInt(size.Width + 20) Then
                dvDocumentos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Drawn 15 pixels in from the row's left edge and centred vertically in the row.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            'exibe a mensagem padrão de erro 
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub dvDocumentos_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dvDocumentos.CellFormatting
        Try
            ' Retrieve the current row's cell to be formatted.
            If e.ColumnIndex = dvDocumentos.Columns.Item("Situacao").Index Then
                With dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    Dim data As Date = dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value
                    Select Case DateValue(data)
                        Case Is < DateValue(Now)
                            e.Value = My.Resources.HighPriority
                        Case Is = DateValue(DateAdd("d", 1, Now))
                            e.Value = My.Resources.LowPriority___Copia
                        Case Is = DateValue(Now())
                            e.Value = My.Resources.MediumPriority
                    End Select
                End With
            End If
            ' Colours the sinal cell the same way. For example, if today is the 10th, the 9th is
            ' red, the 10th yellow, the 11th green and the 12th gray (Case Else). Past dates are
            ' tested first.
            If e.ColumnIndex = dvDocumentos.Columns.Item("sinal").Index Then
                With dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    Dim data As Date = dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value
                    Select Case DateValue(data)
                        Case Is < DateValue(Now)
                            e.CellStyle.BackColor = Color.Red
                        Case Is = DateValue(DateAdd("d", 1, Now))
                            e.CellStyle.BackColor = Color.Green
                        Case Is = DateValue(Now())
                            e.CellStyle.BackColor = Color.Yellow
                        Case Else
                            e.CellStyle.BackColor = Color.Gray
                    End Select
                End With
            End If
        Catch ex As Exception
            'exibe a mensagem padrão de erro 
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Public Sub CheckboxNoHeader()
        Try
            ' Positions are taken from the display rectangle of column 12 in row 0, so the grid
            ' needs at least one row.
            Dim cbHeaderPosition As System.Drawing.Point = dvDocumentos.GetCellDisplayRectangle(0, -1, True).Location
            Dim cbHeaderPosition2 As Object = dvDocumentos.GetCellDisplayRectangle(12, 0, True).Location

            ' With an empty grid, the row-0 lookup throws and the empty Catch leaves the checkbox
            ' unplaced.
            headerCheckBox.Location = New System.Drawing.Point(cbHeaderPosition2.X + 163, cbHeaderPosition2.Y - 27)
            headerCheckBox.BackColor = Color.SteelBlue
            headerCheckBox.Size = New Size(18, 18)

            'Attach the Header Check box Click event 
            AddHandler headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked

            'Add the checkbox to the header cell location in the GridView 
            dvDocumentos.Controls.Add(headerCheckBox)
        Catch ex As Exception

        End Try
    End Sub

    'Select All Rows when Header Checked 
    Private Sub HeaderCheckBox_Clicked(sender As Object, e As EventArgs)

        ' Commits any pending cell edit first so that a checkbox still being edited does not keep
        ' its old value.
        dvDocumentos.EndEdit()

        'Loop all checkboxes on Grid 
        For Each row As DataGridViewRow In dvDocumentos.Rows
            ' Sets every row's Selecionar cell to the header checkbox's state.
            Dim itemCheckBox As DataGridViewCheckBoxCell = TryCast(row.Cells("Selecionar"), DataGridViewCheckBoxCell)
            itemCheckBox.Value = headerCheckBox.Checked
        Next

        ' ClicarNoGrid is called once, after all rows are updated, with True as its third
        ' argument.
        ClicarNoGrid(Nothing, Nothing, True)
    End Sub
End Class
