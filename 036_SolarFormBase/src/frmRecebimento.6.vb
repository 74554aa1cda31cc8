' Runs a form where the user builds an installment plan from a parcelamento code, a day interval,
' interest and an installment count, reviews and edits the resulting parcel grid, and then hides
' the form to confirm it. Load reads its defaults from dtConfigGeral rows selected by CHAVE. Enter
' keys and Leave events then chain txtCParc, txtNParc or txtDias, txtJuros and btnProcessar, which
' calls GerarParcelas. Shared flags tie the handlers together: manter keeps an already loaded
' parcel set from being cleared or regenerated, and Alterarvencimentos decides whether Gravar
' warns about an unreviewed change. temEntrada and jadoidecidido decide whether a down-payment
' confirmation is shown, while blanking txtDoc or txtNParc drops the parcel tables and turns
' manter off.
Imports VIew.Cadastros
Imports Financeiro.BLL
Imports Key.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Wait.BLL

Partial Public Class frmRecebimento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the entry fields and empties the grid, but only while manter is False, so a parcel
    ''' set loaded for editing survives. Blanking txtNParc here also fires txtNParc_TextChanged.
    ''' </summary>
    Public Sub LimpaCampos()
        If manter = False Then
            txtCParc.Text = ""
            valorDias = ""
            valorDias = ""
            txtJuros.Text = "0,00"
            txtAcres.Text = "0,00"
            txtAPrazo.Text = "0,00"
            txtAVista.Text = "0,00"
            txtNParc.Text = ""
            dgParcelas.Rows.Clear()
            dgParcelas.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with a 2 ms pause and a repaint between steps. The loop
    ''' exits when i reaches 1.5, so the form ends fully opaque after three steps.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0


        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' On Enter, the leading number of the text is taken as the parcelamento code. For example, "12
    ''' - MENSAL" gives Left 5 = "12 - " and Val = 12. An empty box opens the search form instead.
    ''' </summary>
    Private Sub txtCParc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCParc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim QTDCOND As Integer = 0
            If txtCParc.Text.Trim <> "" Then
                Try
                    ' Val stops at the first non-numeric character, so text without a leading
                    ' number yields 0 and falls to the warning branch.
                    If Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)) > 0 Then
                        QTDCOND = CInt(Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)))
                        RelacaoParcela(QTDCOND)
                        ' Focus skips txtNParc when configuration key 136 has locked it, going
                        ' straight to the day interval.
                        If txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao Then
                            txtCParc.PassaFoco = txtNParc
                        Else
                            txtCParc.PassaFoco = txtDias
                        End If
                    Else
                        If Val(ExtencaoSolar.Left(txtCParc.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaParcela()
                        Else
                            ' Reached when the leading number is 0 or absent: the user is told to
                            ' choose a parcelamento first, and the fields are cleared.
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Forma de Parcelamento.", Solar.Core.MsgIcoGlobal.Atencao, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            LimpaCampos()
                        End If
                    End If
                Catch ex As Exception
                    ' Any failure while loading the chosen parcelamento is shown to the user, and
                    ' the fields are reset so no half-filled plan remains.
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    LimpaCampos()
                Finally

                End Try
            Else
                ChamaFormPesquisaParcela()
            End If
        End If
    End Sub

    Private Sub txtCParc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCParc.TextChanged
        ' Clearing the code by hand wipes the dependent fields, again only when manter is False.
        If txtCParc.Text.Trim = "" Then LimpaCampos()
    End Sub


    Private Sub frmRecebimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off cross-thread checks for every control, so calls from other threads are not
        ' rejected.
        CheckForIllegalCrossThreadCalls = False

        picCalc.Image = My.Resources.calculadora128Vermelho

        ' temDados marks a plan already confirmed through Gravar; only without one are the fields
        ' blanked on load.
        If temDados = False Then LimpaCampos()
        ' Each configuration key is read the same way: a DataView over dtConfigGeral filtered to
        ' one CHAVE, with the Dados column parsed by Val. Key 133 chooses simple (1) or compound
        ' interest.
        filtro = "CHAVE = 133"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 1 Then
                optSimples.Checked = True
            Else
                optComposto.Checked = True
            End If
        End If

        ' Key 134 with any value other than 1 leaves both interest options unchecked, overriding
        ' key 133.
        filtro = "CHAVE = 134"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 1 Then

            Else
                optComposto.Checked = False
                optSimples.Checked = False
            End If
        End If

        ' Key 165 = 0 makes the interest box read-only, which also changes where txtDias sends
        ' focus.
        filtro = "CHAVE = 165"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 0 Then
                txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.BloqueiaDigitacao
            Else
                txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
            End If
        End If
        ' Key 149 supplies a default day interval when it is positive.
        filtro = "CHAVE = 149"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) > 0 Then
                txtDias.Text = CStr(Val(dv(0).Row("Dados").ToString()))
            End If
        End If

        ' A positive key 136 fixes the installment count at 1 and locks the box.
        filtro = "CHAVE = 136"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) > 0 Then
                txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.BloqueiaDigitacao
                txtNParc.Text = "1"
            Else
                txtNParc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
            End If
        End If

        ' A positive key 71 preloads that parcelamento code and loads its data at once, as if the
        ' user had typed it and pressed Enter.
        filtro = "CHAVE = 71"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) > 0 Then
                txtCParc.Text = CStr(Val(dv(0).Row("Dados").ToString()))
                RelacaoParcela(CInt(txtCParc.Text.Trim))
            End If
        End If


        ' Key 565 only sets the sairLiteralImpresso flag; a missing key leaves the flag unchanged.
        filtro = "CHAVE = 565"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) > 0 Then
                sairLiteralImpresso = True
            Else
                sairLiteralImpresso = False
            End If
        End If


        fade_in()

        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim tmp As System.Version = My.Application.Info.Version
            ' The version label also shows the logged company's CGC and Fant. If reading them
            ' throws, the label falls back to the version alone.
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            tmp = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        Finally

        End Try
        lblAviso.Visible = False
        lblAviso.Text = ""
        ' When the choice column is hidden, the document number becomes editable, and the notice
        ' is shown. txtDoc_Enter later looks for this notice text.
        If OcultarColunaEscolha = True Then
            dgParcelas.Columns("Tipo").Visible = False
            dgParcelas.Refresh()
            txtDoc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
            lblAviso.Visible = True
            lblAviso.Text = "O Número do Documento poderá estar alterando para um padrão mais comumente conhecido por sua empresa." & vbNewLine & "Pode até ser o número de uma das notas Fiscais que estão dando origem a esta negociação."
        End If
        PFormataGridView()
        VerificaDadosDataGrid()
        tm1.Enabled = True
        ' A single hidden DateTimePicker is added as a child of the grid. It is moved over column
        ' 3 cells while they are edited and acts as their date editor.
        dtCompe = New DateTimePicker
        dtCompe.Format = DateTimePickerFormat.Short
        dtCompe.Visible = False
        dtCompe.Width = 120

        dtCompe.Height = 48
        dgParcelas.Controls.Add(dtCompe)

        ' With manter set, the existing dtParcelas is shown as is. The document number comes from
        ' its first row, and the installment count from its row count.
        If manter = True Then
            txtTotal.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao

            If dtParcelas.Rows.Count > 0 Then
                dgParcelas.DataSource = dtParcelas

                oDocumento = dtParcelas.Rows(0).Item("Documento").ToString
                txtNParc.Text = CStr(dtParcelas.Rows.Count)
            End If
        End If
        VerificaDadosDataGrid()


        ' Renegotiation gets a fresh document number of the form "RN" plus the last 7 characters
        ' of a random number. For example, "000123456789" gives "RN3456789", which is 9 characters
        ' and meets the minimum that txtDoc_Leave enforces.
        If toRenegiciando = True Then
            txtTotal.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
            txtDoc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
            txtTotal.BackColor = Color.Azure
            Dim vs As New Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
            Try
                Dim tmp As String = ""
                tmp = vs.ObterNumeroRandonico("ARECEBER")
                txtDoc.Text = "RN" + ExtencaoSolar.Right(tmp.ToString, 7)
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                vs = Nothing
            End Try
        End If

        If oDtPessoa IsNot Nothing Then
            dtPessoa = oDtPessoa
        End If
        ' dv is reused from the key 565 block, so only its RowFilter changes here; it still views
        ' dtConfigGeral.
        filtro = "CHAVE = 648"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString()) = 1 Then
                perguntarquantoparcelaavista = True
            Else
                perguntarquantoparcelaavista = False
            End If
        Else
            ' When key 648 does not exist, it is created with value "1". If that insert returns
            ' False, the user is asked to add the key manually.
            Try

                Dim BLL As New Key.BLL.IncluirKey_SysBo
                Dim tmp As Boolean = BLL.IncluirKey_SysBo(648, "SEMPRE PERGUNTAR AO USUÁRIO QUANDO TIVER ENTRADA NO PARCELAMENTO", "1", False)
                If tmp = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 648", "SEMPRE PERGUNTAR AO USUÁRIO QUANDO TIVER ENTRADA NO PARCELAMENTO" & vbNewLine &
                                               "INCLUA MANUALMENTE.",
                                               Solar.Core.MsgIcoGlobal.Atencao, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    BLL = Nothing
                Else
                    chkPergunt.Checked = True
                End If

                BLL = Nothing

            Catch ex As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                GC.Collect()
            End Try
        End If
        ' Whichever branch above ran, the checkbox ends up mirroring perguntarquantoparcelaavista.
        If perguntarquantoparcelaavista = True Then
            chkPergunt.Checked = True
        Else
            chkPergunt.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' On Enter, the day interval is stored as a normalized number string. For example, "030"
    ''' becomes "30" and non-numeric text becomes "0". Focus then goes to interest if it is
    ''' editable; otherwise the plan is processed at once.
    ''' </summary>
    Private Sub txtDias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDias.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorDias = CStr(Val(txtDias.Text.Trim))
            If txtJuros.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao Then
                txtDias.PassaFoco = txtJuros
            Else
                txtDias.PassaFoco = btnProcessar
                btnProcessar_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the parcelamento maintenance form without a modal wait, handing it the configuration
    ''' table, paths, user, permissions, company and connection. The wait message is shown only
    ''' while the form is being built.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        oForm = New frmFormasDeParcelamento
        ' This value is assigned through the type name frmFormasDeParcelamento, not through the
        ' oForm instance.
        frmFormasDeParcelamento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        'tudo abaixo foi preciso herdar no Formulário frmFormasDeParcelamento para que não dependa do frmPrincipal.
        oForm.dtConfigGeral = dtConfigGeral
        oForm._pathApp = _pathApp
        oForm.executavelUninfe = executavelUninfe
        oForm.permissaoUsuario = permissaoUsuario
        oForm.usuario = usuario
        oForm.DadosEmpresaLogada = DadosEmpresaLogada
        oForm.LinhaConexao = LinhaConexao
        oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oForm.ShowInTaskbar = True
        oForm.Show()
        Wait.BLL.Wait.Close()

    End Sub

    ''' <summary>
    ''' At least one installment is required. Otherwise the user is sent back to the code box and
    ''' manter is dropped, so the next run regenerates the plan.
    ''' </summary>
    Private Sub btnProcessar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcessar.Click
        If txtNParc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Erro.", "Deve existir pelo menos UMA parcela nem que esta seja à vista para prosseguir.", Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtCParc.Focus()
            txtCParc.SelectAll()
            manter = False
        Else
            ' A kept parcel set (manter True) is never regenerated here; only focus moves on to
            ' Gravar.
            If manter = False Then GerarParcelas()

            btnGravar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Confirms the plan and hides the form. Alterarvencimentos False means something changed since
    ''' the user last entered the count or the grid, so a warning is shown first, and a No answer
    ''' aborts.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Alterarvencimentos = False Then
            frmModalGlobal = New MetroMessageBox("Leia com Atenção..." & vbNewLine & "Muita Atenção mesmo !!!",
                                                      "Você fez alterações que levaram o Parcelamento ser modificado." & vbNewLine &
                                                      "Quer mesmo seguir adiante sem dar uma conferida no novo parcelamento ?",
                                                      Solar.Core.MsgIcoGlobal.Pergunta_Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim click As DialogResult
            click = frmModalGlobal.DialogResult
            If click = Windows.Forms.DialogResult.No Then
                Me.Select()
                Exit Sub
            End If
        End If

        ' An empty grid is filled before confirming, so the form is never hidden with no parcels.
        If dgParcelas.Rows.Count = 0 Then GerarParcelas()
        If perguntarquantoparcelaavista = True Then
            If temEntrada = True Then
                ' The down-payment question is asked only once per plan, because jadoidecidido is
                ' set after the first pass. A No answer rebuilds the plan as a single parcel and
                ' keeps the form open for review.
                If jadoidecidido = False Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma o Recebimento de uma Entrada A VISTA ?", Solar.Core.MsgIcoGlobal.Pergunta_Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Dim click As DialogResult
                    click = frmModalGlobal.DialogResult
                    If click = Windows.Forms.DialogResult.No Then
                        frmModalGlobal = New MetroMessageBox("Faça a manutenção das parcelas.", "Por favor reveja as parcelas de seu documento antes de prosseguir.", Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        temDados = False
                        dgParcelas.Rows.Clear()
                        txtNParc.Text = CStr(1)
                        GerarParcelas()
                        Exit Sub
                    End If
                End If
                jadoidecidido = True
            End If
        End If
        Alterarvencimentos = True
        temDados = True
        ' The form is hidden rather than closed, so the instance and its fields and tables remain
        ' in memory.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' For shutdown, application exit, task manager or user closing, the method returns without
    ''' cancelling, and the close goes ahead. For any other reason, such as the owner form closing,
    ''' the close is cancelled and the Gravar routine runs, which ends by hiding the form.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(e As System.Windows.Forms.FormClosingEventArgs)
        If e.CloseReason = CloseReason.WindowsShutDown OrElse
            e.CloseReason = CloseReason.ApplicationExitCall OrElse
            e.CloseReason = CloseReason.TaskManagerClosing OrElse
            e.CloseReason = CloseReason.UserClosing Then
            Exit Sub
        End If
        ' Cancel the FormClosing event.
        e.Cancel = True
        btnGravar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the same confirm-and-hide routine as the Gravar button.
    ''' </summary>
    Private Sub frmRecebimento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        btnGravar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' One-shot timer started at the end of Load: it disables itself, then puts focus in the code
    ''' box with its text selected.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCParc.Focus()
        txtCParc.SelectAll()
    End Sub

    ''' <summary>
    ''' Mirrors the picker's displayed text into the cell being edited while the user changes the
    ''' date.
    ''' </summary>
    Private Sub dtCompe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtCompe.ValueChanged
        dgParcelas.CurrentCell.Value = dtCompe.Text
    End Sub
    ''' <summary>
    ''' When a column 3 edit ends with the grid focused, the picker's value is written back and the
    ''' picker is hidden. Then, for real rows, the edited position is stored so SelectionChanged can
    ''' move to the next cell.
    ''' </summary>
    Private Sub dgParcelas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgParcelas.CellEndEdit
        If dgParcelas.Focused = True Then
            If dgParcelas.CurrentCell.ColumnIndex = 3 Then
                dgParcelas.CurrentCell.Value = dtCompe.Value
                dtCompe.Visible = False

            End If
        End If
        If e.RowIndex >= 0 AndAlso Not dgParcelas.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex < 0 Then Return
            resetRow = True
            currentRow = e.RowIndex
            currentCell = e.ColumnIndex
            ' Column 2 edits go to Acerta_Dias and column 3 edits go to Acerta_Data, each given
            ' the row index. Both paths then run Valores(0) and TotalizaParcela.
            If e.ColumnIndex = 2 Then
                Acerta_Dias(e.RowIndex)
            ElseIf e.ColumnIndex = 3 Then
                Acerta_Data(e.RowIndex)
            End If
            Valores(0)
            Me.TotalizaParcela()

        End If
    End Sub

    ''' <summary>
    ''' Places the shared picker over the column 3 cell being edited, and hides it for any other
    ''' column. A DBNull cell starts the picker at the current date.
    ''' </summary>
    Private Sub dvRetorno_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgParcelas.CellBeginEdit
        Try
            If dgParcelas.Focused = True Then
                If dgParcelas.CurrentCell.ColumnIndex = 3 Then
                    dtCompe.Location = dgParcelas.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                    dtCompe.Visible = True
                    dtCompe.Height = 48
                    dtCompe.Font = New Font("Segoe UI Semibold", 13, FontStyle.Bold)

                    If dgParcelas.CurrentCell.Value IsNot System.DBNull.Value Then
                        dtCompe.Value = CDate(dgParcelas.CurrentCell.Value)



                    Else
                        dtCompe.Value = Date.Now
                    End If

                Else
                    dtCompe.Visible = False
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' After an edit, the current cell moves one column to the right, or to column 0 of the next
    ''' row when at the last column. resetRow is cleared first because setting CurrentCell raises
    ''' this event again.
    ''' </summary>
    Private Sub dgParcelas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParcelas.SelectionChanged
        Try
            If resetRow Then
                resetRow = False
                If dgParcelas.CurrentCell.ColumnIndex <> dgParcelas.Columns.Count - 1 Then
                    dgParcelas.CurrentCell = dgParcelas.Rows(currentRow).Cells(currentCell + 1)
                Else
                    dgParcelas.CurrentCell = dgParcelas.Rows(currentRow + 1).Cells(0)
                End If
            End If
        Catch ex As Exception
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Copies the first row's due day to later rows and keeps each row's own month and year. The
    ''' copy stops at the first blank due date, and it only runs when the first row holds a valid
    ''' date.
    ''' </summary>
    Private Sub btnDatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatas.Click
        Alterarvencimentos = True
        If IsDate(dgParcelas.Rows(0).Cells("Vencimento").Value) = True Then
            Dim vencimento As String
            Dim comandoSQL As String

            Dim i As Integer
            For i = 0 To dgParcelas.RowCount - 1
                If dgParcelas.Rows(i).Cells("Vencimento").Value.ToString <> "" Then
                    ' These are the first two characters of row 0's due date, padded to two
                    ' digits; in a day-first short date format they are the day.
                    vencimento = String.Format("{0}", ExtencaoSolar.ZeroFill(ExtencaoSolar.Left(dgParcelas.Rows(0).Cells("Vencimento").Value.ToString, 2), 2))
                    ' Only rows from index 2 onward are rewritten.
                    If i > 1 Then
                        comandoSQL = FormatDateTime(CDate(dgParcelas.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                        ' The Mid statement replaces at most as many characters as the 2-character
                        ' replacement holds. For example, a first-row day of 15 turns a row
                        ' starting "10/" into one starting "15/".
                        Mid(comandoSQL, 1, 3) = vencimento
                        dgParcelas.Rows(i).Cells("Vencimento").Value = comandoSQL

                    End If
                Else
                    Exit Sub
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Rounds each parcel value to two decimals, adds up the total r, and counts the rows in p.
    ''' Then the whole-unit part of the gap between txtAPrazo and that total goes onto the last
    ''' parcel. At least one row is needed, and because p is a Byte, at most 255.
    ''' </summary>
    Private Sub btnValor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValor.Click
        Dim t As Integer = 0
        Dim r As Double
        Dim val1 As Double = isNumero(txtAPrazo.Text.Trim)
        Dim p As Byte = 0

        For t = 0 To dgParcelas.RowCount - 1
            dgParcelas.Rows(t).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows(t).Cells("Valor").Value.ToString), 2)
            r += isNumero(dgParcelas.Rows(t).Cells("Valor").Value.ToString)
            p += CByte(1)
        Next

        ' Int floors the gap, so fractions stay. For example, with txtAPrazo at 101,00 and parcels
        ' of 3 × 33,33 = 99,99, the gap is 1,01, Int gives 1, and the last parcel becomes 34,33. A
        ' gap of 0,01 adds nothing.
        dgParcelas.Rows(p - 1).Cells("Valor").Value = FormatNumber(isNumero(dgParcelas.Rows(p - 1).Cells("Valor").Value.ToString) + Int(val1 - r), 2)


        ' txtAPrazo is then reset to txtTotal, so the surcharge computed next comes out 0,00
        ' before Totaliza_Parcela(0) runs.
        r = 0
        r += isNumero(txtTotal.Text.Trim)
        txtAPrazo.Text = FormatNumber(r, 2)
        txtAcres.Text = FormatNumber((isNumero((txtAPrazo.Text.Trim)) - isNumero(txtTotal.Text.Trim)), 2)
        Totaliza_Parcela(0)
    End Sub

    ''' <summary>
    ''' pRow tracks the row of the cell the user last entered.
    ''' </summary>
    Private Sub dgParcelas_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgParcelas.CellEnter
        pRow = e.RowIndex
    End Sub

    ''' <summary>
    ''' On Enter, the day interval is captured from txtDias as in txtDias_KeyDown, and the plan is
    ''' processed.
    ''' </summary>
    Private Sub txtNParc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNParc.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorDias = CStr(Val(txtDias.Text.Trim))

            txtNParc.PassaFoco = btnProcessar
            btnProcessar_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the code box always runs the process step, so tabbing away also validates the
    ''' installment count.
    ''' </summary>
    Private Sub txtCParc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCParc.Leave
        btnProcessar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The document number must be at least 9 characters; the message asks for two letters followed
    ''' by 7 digits. A shorter value keeps focus in the box.
    ''' </summary>
    Private Sub txtDoc_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc.Leave

        Dim tmp As String = txtDoc.Text.Trim
        If tmp.Length < 9 Then
            frmModalGlobal = New MetroMessageBox("Erro!", "Este campo precisa de um conteúdo que contemple DUAS LETRAS e 7 Números", Solar.Core.MsgIcoGlobal.Atencao, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
            Exit Sub
        End If
        Dim letras As String = ExtencaoSolar.Left(tmp.ToString, 2)
        Dim numeros As String = ExtencaoSolar.Right(tmp.ToString, 7)
        ' Marking the plan as changed makes the next Gravar show the review warning.
        Alterarvencimentos = False
        btnProcessar_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The box becomes editable only when Load showed the document-number notice.
    ''' </summary>
    Private Sub txtDoc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoc.Enter
        If lblAviso.Text.Trim.Contains("O Número do Documento poderá estar alterando") Then
            txtDoc.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.HabilitaDigitacao
        End If
    End Sub

    ''' <summary>
    ''' Entering the installment count counts as reviewing the plan, which suppresses the Gravar
    ''' warning. Entering the grid does the same.
    ''' </summary>
    Private Sub txtNParc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNParc.Enter
        Alterarvencimentos = True


    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub dgParcelas_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParcelas.Enter
        Alterarvencimentos = True
    End Sub

    ''' <summary>
    ''' Non-numeric totals are replaced by 1,00; numeric ones are rewritten with two decimals.
    ''' </summary>
    Private Sub txtTotal_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.Leave
        If IsNumeric(txtTotal.Text.Trim) = False Then
            txtTotal.Text = "1,00"
        Else
            txtTotal.Text = FormatNumber(isNumero(txtTotal.Text.Trim), 2)
        End If
    End Sub

    ''' <summary>
    ''' During renegotiation, each click on the document box draws a new RN number, unless manter is
    ''' set, in which case the loaded document number is restored.
    ''' </summary>
    Private Sub txtDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoc.Click
        If toRenegiciando = True Then
            If manter = False Then
                Dim vs As New Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
                Try
                    Dim tmp As String = ""
                    tmp = vs.ObterNumeroRandonico("ARECEBER")
                    txtDoc.Text = "RN" + ExtencaoSolar.Right(tmp.ToString, 7)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MsgIcoGlobal.Erro, Solar.Core.MsgBotaoGlobal.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    vs = Nothing
                End Try
            Else
                txtDoc.Text = oDocumento
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hovering swaps in the green calculator image and sets the tooltip; leaving restores the red
    ''' one.
    ''' </summary>
    Private Sub picCalc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc.MouseHover
        picCalc.Image = My.Resources.calculadora128Verde
        Dim txtdica As String = " Abrir a calculadora do Sistema."
        ToolTip1.SetToolTip(Me.picCalc, txtdica)
    End Sub

    Private Sub picCalc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc.MouseLeave
        picCalc.Image = My.Resources.calculadora128Vermelho
    End Sub

    ''' <summary>
    ''' Starts the system calculator minimized with focus and does not wait for it to exit.
    ''' </summary>
    Private Sub picCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCalc.Click
        Shell("calc.exe", AppWinStyle.MinimizedFocus, False)
    End Sub


    ''' <summary>
    ''' Blanking the document drops the parcelamento and parcel tables, unbinds the grid and clears
    ''' manter, so the next process step builds a new plan.
    ''' </summary>
    Private Sub txtDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc.TextChanged
        If txtDoc.Text.Trim = "" Then
            dtFormadeParcelamento.Clear()
            dtParcelas.Clear()
            dgParcelas.DataSource = Nothing
            manter = False
        End If

    End Sub

    ''' <summary>
    ''' Blanking the installment count does the same; LimpaCampos triggers this when it clears
    ''' txtNParc.
    ''' </summary>
    Private Sub txtNParc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNParc.TextChanged
        If txtNParc.Text.Trim = "" Then
            dtFormadeParcelamento.Clear()
            dtParcelas.Clear()
            dgParcelas.DataSource = Nothing
            manter = False
        End If
    End Sub
End Class
