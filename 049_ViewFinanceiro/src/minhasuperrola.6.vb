' Lists, edits and deletes accounts payable entries in a grid-based form. Relaciona turns the
' filter controls into one call to ObterRelacaoContasAPagarBo and stores the column sums in the
' SomaColuna fields. Its Finally block then calls VerificaDadosDataGrid, which marks each row's
' due status and copies those sums into the total boxes, and CheckboxNoHeader places the header
' check box afterwards. ExcluirApagar and AlterarContas both take the record ID from lblID, hand a
' fresh Apagar entity to a BO, show a MetroMessageBox on failure and write a log line only on
' success. The forms share the _Apagar, frmModalGlobal and dtApagar fields.
Imports Key.INTERFACES
Imports Solar
Imports Extencoes_Solar.Solar.Extencao
Imports DirectX.Capture
Imports View.Cadastros
Imports Key.Entidades
Imports Key.BLL
Imports Loguin.BLL
Imports Loguin.Entidades
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Solar.Core
Imports Key.GENERICO
Imports System.Drawing.Printing
Imports WIA
Imports Key.BLL.Generic
Imports Extencoes_Solar
Imports Key.LOG
Imports Financeiro.BLL
Imports Key.INTERFACES.DTO
Imports Compras.BLL
Imports View.Compras.Pedidos
Imports Cadastro.BLL
Imports Solar.Form.Base
Imports Solar.Application
Imports Generic.BLL
Imports Cadastro.BLL.Interface
Imports System.Data.SqlTypes
Imports Financeiro.BLL.Interfaces
Imports Key.BLL.Interface
Imports Wait.BLL
Imports Wait.BLL.Interfaces


Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

#Region "Metodos Publicos"
    ''' <summary>
    ''' Returns False without touching the database unless a document is typed and the delete
    ''' button's Tag is the same "sim" string, so callers must set that Tag before calling.
    ''' </summary>
    Public Function ExcluirApagar() As Boolean
        Dim flag As Boolean = False

        Try
            _ExcluirAPagar = New Global.Financeiro.BLL.ExcluirAPagarBo()

            If ((Me.txtDocumento.Text.Trim <> "") AndAlso (btnExcluir.Tag Is "sim")) Then
                '############  Exclui Documento ####################################'
                _Apagar = New Key.Entidades.Apagar
                ' CInt throws when lblID is empty or not numeric; the Catch below then shows the
                ' message and flag stays False.
                _Apagar.ID = CInt(lblID.Text.Trim)
                _ExcluirAPagar._APagar = _Apagar
                flag = _ExcluirAPagar.ExcluirAPagar()
                If flag = False Then
                    frmModalGlobal = New MetroMessageBox("Erro.", "Não conseguimos excluir o registro selecionado.", MetroMessageBox.enmTipoDialogo.OK)
                    frmModalGlobal.ShowDialog()
                Else
                    ' The log entry is written only after the BO reports success, so a failed
                    ' delete leaves no trace in the LOG folder under _pathApp.
                    _log = New KeyLog
                    Dim regLog As String
                    regLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" _
                             & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Excluiu Contas a Pagar pela Operação Documento : " & Me.txtDocumento.Text.Trim.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, regLog)
                    _log = Nothing
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enmTipoDialogo.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success, failure and exception alike, so no BO instance outlives the call.
            _ExcluirAPagar = Nothing
            GC.Collect()

        End Try
        Return flag
    End Function


    ''' <summary>
    ''' retorno is a form-level field, not a local, so it is reset here; any exception before the BO
    ''' call leaves it False.
    ''' </summary>
    Public Function AlterarContas() As Boolean
        retorno = False

        Try
            _AlterarAPagar = New Global.Financeiro.BLL.AlterarAPagarBo()


            _Apagar = New Key.Entidades.Apagar
            ' txtCClifor is read as a 5-character code, one separator and then the name:
            ' "00012-FORNECEDOR X" gives code "00012" and, from the 7th character on, name
            ' "FORNECEDOR X".
            _Apagar.CCliFor = ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)
            _Apagar.NCliFor = Mid(txtCClifor.Text.Trim, 7, 100)
            _Apagar.CConta = ExtencaoSolar.Left(txtCConta.Text.Trim, 5)

            ' An empty cost center falls back to code 1 instead of an empty value.
            If cboCCusto.Text.Trim = "" Then
                _Apagar.CCusto = 1
            Else
                _Apagar.CCusto = ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)
            End If


            '###########################################################################################################################
            _Apagar.ID = CInt(lblID.Text)
            _Apagar.Doc = txtDocumento.Text.Trim
            ' The cast throws if usuario does not implement IntCClifor; the general Catch then
            ' reports it and retorno stays False.
            _Apagar.CVend = CType(usuario, IntCClifor).CCLifor
            _Apagar.DVenc = FormatDateTime(dtVenc.Value, DateFormat.ShortDate)
            ' The amount is rounded to two decimals by FormatNumber and converted back, so 10.456
            ' becomes 10.46; Saldo gets the same value below, which resets the balance to the full
            ' amount.
            _Apagar.Valor = CDbl(FormatNumber(isNumero(txtValor.Text.Trim), 2))
            _Apagar.Desab = False
            _Apagar.TDoc = cboTipo2.Text.Trim
            _Apagar.Saldo = CDbl(FormatNumber(isNumero(txtValor.Text.Trim), 2))
            _Apagar.Origem1 = txtDocumento.Text.Trim
            _Apagar.Obs1 = txtObs.Text.Trim
            '#####################################################################################################################

            _AlterarAPagar._Apagar = _Apagar
            retorno = _AlterarAPagar.AlterarAPagar()
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Pagar :  " & Me.txtDocumento.Text.Trim.ToString & " para esta operação.", MetroMessageBox.enmTipoDialogo.OK)
                frmModalGlobal.ShowDialog()
            Else
                _log = New KeyLog
                Dim regLog As String
                regLog = usuario.CUsuario & "-" & usuario.NUsuario & "-" _
                         & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                msgLog = "Alterou Contas a Pagar pela Operação Documento : " & Me.txtDocumento.Text.Trim.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, regLog)
                _log = Nothing
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enmTipoDialogo.OK)
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarAPagar = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' The grid is first bound to an empty table, so if the query throws the grid is left empty
    ''' rather than showing the previous list.
    ''' </summary>
    Public Sub Relaciona()
        Try
            dtApagar = Nothing
            dtApagar = New DataTable
            dvDocumentos.DataSource = dtApagar

            ' The three flags start as Nothing, and only one of them is set, depending on the
            ' situation combo's text; any other text leaves all three Nothing.
            Dim _FiltraHoje, _VencHoje, _VencVencido As Nullable(Of Boolean)
            _FiltraHoje = Nothing
            _VencHoje = Nothing
            _VencVencido = Nothing

            Select Case cboSutuacao.Text
                Case "Vencidas"
                    _VencVencido = True
                Case "Vencendo Amanha"
                    _FiltraHoje = True
                Case "Vencendo Hoje"
                    _VencHoje = True
            End Select

            Dim _Origem As String = String.Empty
            ' Only the eight listed codes are passed on; any other combo text leaves _Origem
            ' empty.
            Select Case cboTipo.Text
                Case "DIN"
                    _Origem = "DIN"
                Case "BCO"
                    _Origem = "BCO"
                Case "CHQ"
                    _Origem = "CHQ"
                Case "CCD"
                    _Origem = "CCD"
                Case "BOL"
                    _Origem = "BOL"
                Case "CAR"
                    _Origem = "CAR"
                Case "DUP"
                    _Origem = "DUP"
                Case "OUT"
                    _Origem = "OUT"
            End Select

            Dim _SituacaoDocumentoConta As String = ""
            _SituacaoDocumentoConta = txtExceto.Text.Trim

            Dim _Doc As String = String.Empty
            ' The selected index of cboFiltrar decides which one parameter receives txtParametro
            ' (0 document, 1 supplier code, 2 invoice, 3 number, 4 account, 5 doc type, 6 origin,
            ' 7 exact value, 8 greater value); all others keep their empty or zero defaults.
            If cboFiltrar.SelectedIndex = 0 Then
                _Doc = Me.txtParametro.Text.Trim
            End If

            Dim _CCliFor As Integer = 0
            If cboFiltrar.SelectedIndex = 1 Then
                ' Val reads only leading digits: "123ABC" gives 123 and "ABC" gives 0.
                _CCliFor = CInt(Val(txtParametro.Text.Trim))
            End If

            Dim _notaFiscal As String = String.Empty
            If cboFiltrar.SelectedIndex = 2 Then
                _notaFiscal = Me.txtParametro.Text.Trim
            End If

            Dim _numero As String = String.Empty
            If cboFiltrar.SelectedIndex = 3 Then
                _numero = Me.txtParametro.Text.Trim
            End If

            Dim _CConta As Integer = 0
            If cboFiltrar.SelectedIndex = 4 Then
                If Me.txtParametro.Text.Trim <> "" Then
                    ' The first five characters are implicitly converted to Integer; non-numeric
                    ' text throws and lands in the general Catch.
                    _CConta = ExtencaoSolar.Left(Me.txtParametro.Text.Trim, 5)
                Else
                    _CConta = 0
                End If

            End If

            Dim _TipoDoc As String = String.Empty
            If cboFiltrar.SelectedIndex = 5 Then
                _TipoDoc = Me.txtParametro.Text.Trim
            End If

            Dim _Origem1 As String = String.Empty
            If cboFiltrar.SelectedIndex = 6 Then
                _Origem1 = Me.txtParametro.Text.Trim
            End If

            Dim _Valor As Double = 0
            If cboFiltrar.SelectedIndex = 7 Then
                _Valor = isNumero(Me.txtParametro.Text.Trim)
            End If

            Dim _ValorMaior As Double = 0
            If cboFiltrar.SelectedIndex = 8 Then
                _ValorMaior = isNumero(Me.txtParametro.Text.Trim)
            End If

            ' The date range dtInicio..dtFim is applied to the column named here, which is DVenc
            ' unless index 1 or 2 is chosen.
            Dim _campoData As String = "DVenc"
            If cboFiltrarTipo.SelectedIndex = 0 Then
                _campoData = "DVenc"
            ElseIf cboFiltrarTipo.SelectedIndex = 1 Then
                _campoData = "DMov"
            ElseIf cboFiltrarTipo.SelectedIndex = 2 Then
                _campoData = "DEmis"
            End If


            _ObterRelacaoContasAPagar = New Global.Financeiro.BLL.ObterRelacaoContasAPagarBo()
            dtApagar = _ObterRelacaoContasAPagar.ObterRelacaoContasAPagar(_CCliFor, _Doc, _Origem1, dtInicio.Value, dtFim.Value, _CConta, "", _Origem, _VencVencido, _FiltraHoje, _VencHoje, _ValorMaior, "S", "S", _notaFiscal, _numero, _TipoDoc, _Valor, _campoData, 0, Nothing, 0, _SituacaoDocumentoConta, False, "", "", True, 0, False)
            ' Grid formatting and the sums happen only when rows come back.
            If dtApagar.Rows.Count > 0 Then
                PFormataGridView()
                dvDocumentos.DataSource = dtApagar

                Me.txtBaixar.Text = "0,00"
                Me.txtVA.Text = "0,00"
                Me.txtVC.Text = "0,00"
                Me.txtVH.Text = "0,00"


                ' Compute returns DBNull when no row matches, which ToString turns into "", and
                ' VerificaDadosDataGrid checks for that empty string before formatting.
                SomaColunaValor = dtApagar.Compute("SUM(Valor)", Nothing).ToString
                SomaColunaSaldo = dtApagar.Compute("SUM(Saldo)", Nothing).ToString

                ' The filters compare DVenc with today's short date text; tomorrow is today plus
                ' one day via DateAdd.
                SomaColunaValorVencemHoje = dtApagar.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(DateTime.Now, DateFormat.ShortDate) & "'").ToString
                SomaColunaValorVencido = dtApagar.Compute("SUM(Valor)", "DVenc<'" & FormatDateTime(DateTime.Now, DateFormat.ShortDate) & "'").ToString
                SomaColunaValorVenceAmanha = dtApagar.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(DateAdd("d", 1, DateTime.Now), DateFormat.ShortDate) & "'").ToString

            End If

        Catch ex As ObterRelacaoContasAReceberExceptions
            ' For this exception type the message is shown and the form is disposed; the Finally
            ' block below still runs afterwards.
            frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Pagar", ex.Message, MetroMessageBox.enmTipoDialogo.USUARIO_SENHA)
            frmModalGlobal.ShowDialog()
            Me.Dispose()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", MetroMessageBox.enmTipoDialogo.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' Running this in Finally refreshes the row marks, count label and totals even after
            ' an error.
            VerificaDadosDataGrid()
            _ObterRelacaoContasAPagar = Nothing
            GC.Collect()
        End Try
        CheckboxNoHeader()
    End Sub

#End Region

#Region "Métodos Privado"

    Private Sub PFormataGridView()
        'Formataçao cabeçalho 
        With Me.dvDocumentos
            ' With AutoGenerateColumns off, only the designer's columns appear, so a new field in
            ' the DataTable shows up only if a matching column exists.
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            ' Para mudar a altura das linhas. 
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With

            .GridColor = Color.Blue

            With .DefaultCellStyle
                .Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
                .ForeColor = Color.Black
            End With

            With .RowsDefaultCellStyle

                .BackColor = Color.White
            End With

            With .AlternatingRowsDefaultCellStyle
                .BackColor = SystemColors.GradientInactiveCaption
            End With
            ' The later assignment wins, so the grid lines end up Silver, not Blue.
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    Private Sub VerificaDadosDataGrid()

        ' The loop stops at the first row whose ID is empty, so rows after it get no status mark.
        For I As Integer = 0 To dvDocumentos.Rows.Count - 1
            Dim VerificaLinha As String = dvDocumentos.Rows(I).Cells("ID").Value.ToString
            If VerificaLinha = "" Then
                Exit For
            End If

            ' DMov is the fallback date: if reading DVenc as a Date fails, the DMov value is
            ' written into the DVenc cell.
            Dim dataVenc As Date = dvDocumentos.Rows(I).Cells("DMov").Value

            Try
                dataVenc = dvDocumentos.Rows(I).Cells("DVenc").Value
            Catch exp As Exception
                dvDocumentos.Rows(I).Cells("DVenc").Value = dataVenc
            End Try


            ' The checks run in order: past due gives red and the high icon, tomorrow gives green,
            ' today gives yellow, and anything later gives gray; for example, a row due yesterday
            ' turns red.
            If DateValue(dataVenc) < DateValue(Now()) Then
                dvDocumentos.Rows(I).Cells("Situacao").Value = My.Resources.HighPriority
                dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Red

            ElseIf DateValue(dataVenc) = DateValue(DateAdd("d", 1, Now())) Then
                dvDocumentos.Rows(I).Cells("Situacao").Value = My.Resources.LowPriority___Copia
                dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Green

            ElseIf DateValue(dataVenc) = DateValue(Now()) Then
                dvDocumentos.Rows(I).Cells("Situacao").Value = My.Resources.MediumPriority
                dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Yellow

            Else
                dvDocumentos.Rows(I).Cells("sinal").Style.BackColor = Color.Gray
            End If

        Next

        ' With no rows, the "no data" label replaces the result count.
        If dvDocumentos.RowCount = 0 Then
            Me.lblMensagem.Visible = True
            Me.lblResult.Visible = False
            Me.lblResult.Text = "Registros Encontrados : 0"
        Else
            Me.lblMensagem.Visible = False
            Me.lblResult.Visible = True
            Me.lblResult.Text = "Registros Encontrados : " & dvDocumentos.RowCount


        End If

        ' The boxes are cleared and then refilled from the SomaColuna fields; an empty sum string
        ' shows 0,00.
        Me.txtBaixar.Text = "0,00"
        Me.txtVA.Text = "0,00"
        Me.txtVC.Text = "0,00"
        Me.txtVH.Text = "0,00"


        If SomaColunaValor.Trim <> "" Then
            Me.txtTotal.Text = FormatNumber(SomaColunaValor, 2)
        Else
            Me.txtTotal.Text = FormatNumber(0, 2)
        End If

        If SomaColunaSaldo.Trim <> "" Then
            Me.txtSaldo.Text = FormatNumber(SomaColunaSaldo, 2)
        Else
            Me.txtSaldo.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValorVencemHoje.Trim <> "" Then
            Me.txtVH.Text = FormatNumber(SomaColunaValorVencemHoje, 2)
        Else
            Me.txtVH.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValorVencido.Trim <> "" Then
            Me.txtVC.Text = FormatNumber(SomaColunaValorVencido, 2)
        Else
            Me.txtVC.Text = FormatNumber(0, 2)
        End If

        If SomaColunaValorVenceAmanha.Trim <> "" Then
            Me.txtVA.Text = FormatNumber(SomaColunaValorVenceAmanha, 2)
        Else
            Me.txtVA.Text = FormatNumber(0, 2)
        End If

    End Sub

    Private Sub gridLocal_CellMouseEnter(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellMouseEnter
        If (e.RowIndex >= 0) Then
            If Me.dvDocumentos.Rows(e.RowIndex).IsNewRow Then Return
        End If

        Return

    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount: with 120 rows, row 5 shows "005".
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            Dim pintarLinha As String = (e.RowIndex + 1).ToString
            While pintarLinha.Length < Me.dvDocumentos.RowCount.ToString.Length
                pintarLinha = "0" & pintarLinha
            End While
            Dim size As SizeF = e.Graphics.MeasureString(pintarLinha, Font)
            ' The header only ever grows, to the text width plus 20 pixels, so long numbers are
            ' never clipped.
            If dvDocumentos.RowHeadersWidth < CInt(size.Width + 20) Then
                dvDocumentos.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' The text starts 15 pixels into the row and is centred vertically by subtracting the
            ' text height from the row height and halving it.
            e.Graphics.DrawString(pintarLinha, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.enmTipoDialogo.OK)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' Places headerCheckBox over the header of column 13, using row 0's cell rectangle moved 60
    ''' pixels right and 39 up into the header band.
    ''' </summary>
    Sub CheckboxNoHeader()
        Try
            Dim rectangle As System.Drawing.Point = dvDocumentos.GetCellDisplayRectangle(0, -1, True).Location

            ' With no rows, asking for row 0 throws, and the empty Catch leaves the check box
            ' unplaced.
            Dim rect As Object = dvDocumentos.GetCellDisplayRectangle(13, 0, True).Location


            headerCheckBox.Location = New Drawing.Point(rect.X + 60, rect.Y - 39)

            headerCheckBox.BackColor = Drawing.Color.SteelBlue
            headerCheckBox.Size = New Drawing.Size(18, 18)


            ' The handler is attached on every call, and Relaciona calls this after each search.
            AddHandler headerCheckBox.Click, AddressOf HeaderCheckBox_Clicked
            dvDocumentos.Controls.Add(headerCheckBox)

        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
