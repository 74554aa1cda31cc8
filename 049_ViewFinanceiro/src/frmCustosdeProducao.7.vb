' Event handlers for the production-cost form's quantity-based panel ("Om") and its "Outras
' Despesas" panel. They check the input, work out totals as the user types, and save entries
' through Grava_Dados. They also reload the listing for a date range through Relaciona and print
' through imprimirCp1 with a numeric report code. The handlers share form state: oID picks which
' first argument Grava_Dados gets, retorno holds the last save result, the first row of dtConta
' supplies the account levels and code, and the text of txtCConta_OM picks the category of the Om
' panel. Pressing Enter moves through the fields in a fixed order, and a save is followed by a
' one-shot timer that puts focus back on the description field.
Imports View.Validação
Imports Cadastro.BLL

Imports Extencoes_Solar.Solar.Extencao
Imports System

Imports DirectX.Capture


Imports ClosedXML
Imports ClosedXML.Excel

Imports View.Utilitários

Imports View.Financeiro.RPT_Financeiro

Imports Solar.Core
Imports Transitions


Partial Public Class frmCustosdeProducao
    Inherits Form



#Region "Om COm Quantidade"

    ''' <summary>
    ''' Saves one Om entry after two checks. It builds the account path from the current dtConta
    ''' row, looks it up, and calls Grava_Dados with the arguments laid out for whichever category
    ''' matches txtCConta_OM.
    ''' </summary>
    Private Sub btnGravarOm_Click(sender As Object, e As EventArgs) Handles btnGravarOM.Click


#Region "Valida TextBox"
        ' A description that is blank after trimming stops the save before any lookup or write.
        If CType(txtDescricaoOM, TextBox).Text.Trim = "" Then

            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Descrição vazio.", MetroMessageBox.Botoes.Ok, MetroMessageBox.TipoIcone.Atencao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        ' isNumero must give a positive number, so a total of zero, a negative total or an
        ' unreadable total is refused. txtTotalOM is normally filled by txtHaOM_KeyDown, so the
        ' user has to type in the Ha field before saving.
        If isNumero(CType(txtTotalOM, TextBox).Text.Trim) <= 0 Then

            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Valor ha vazio.", MetroMessageBox.Botoes.Ok, MetroMessageBox.TipoIcone.Atencao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

#End Region

        Dim vConta As String = "1." & dtConta.Rows(0)("Nivel2").ToString & "." & dtConta.Rows(0)("Nivel3").ToString & ".0"
        ' The first row of the looked-up table gives the NConta value passed as the third
        ' argument, and it is also read without a check.
        Dim dt = RelacionaContasx(vConta)
        ' Every call in this branch passes 0 as the first argument; the Else branch passes 1 and
        ' is otherwise the same.
        If oID = 0 Then

            ' Plantio layout: ValorOQ goes in the 16th argument, UNID_SCOM in the 10th and Ha in
            ' the 11th. The date passes through FormatDateTime ShortDate and back to Date, which
            ' drops the time of day.
            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
                retorno = Grava_Dados(0, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, 0, isNumero(CType(txtTotalOM, TextBox).Text), isNumero(CType(txtUNID_SCOM, TextBox).Text), isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, isNumero(CType(txtValorOQ, TextBox).Text), 0)
            End If

            ' Colheita layout: there is no UNID_SCOM value, Ha stays in the 11th argument, and
            ' ValorOQ moves to the last argument.
            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
                retorno = Grava_Dados(0, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, 0, isNumero(CType(txtTotalOM, TextBox).Text), 0, isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, 0, isNumero(CType(txtValorOQ, TextBox).Text))
            End If

            ' Combustível layout: ValorOQ goes in the 8th argument and Ha in the 12th. The three
            ' checks are separate Ifs, so account text holding more than one phrase would call
            ' Grava_Dados once for each match. Text with no match assigns nothing, and retorno
            ' keeps its earlier value.
            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("COMBUSTÍVEL") Then
                retorno = Grava_Dados(0, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, isNumero(CType(txtValorOQ, TextBox).Text), isNumero(CType(txtTotalOM, TextBox).Text), 0, 0, isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, 0)
            End If

        Else

            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
                retorno = Grava_Dados(1, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, 0, isNumero(CType(txtTotalOM, TextBox).Text), isNumero(CType(txtUNID_SCOM, TextBox).Text), isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, isNumero(CType(txtValorOQ, TextBox).Text), 0)
            End If

            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
                retorno = Grava_Dados(1, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, 0, isNumero(CType(txtTotalOM, TextBox).Text), 0, isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, 0, isNumero(CType(txtValorOQ, TextBox).Text))
            End If


            If CType(txtCConta_OM, TextBox).Text.Trim.Contains("COMBUSTÍVEL") Then
                retorno = Grava_Dados(1, vConta, dt.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, CType(FormatDateTime(CType(dtDataOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(txtDescricaoOM, TextBox).Text.Trim, isNumero(CType(txtValorOQ, TextBox).Text), isNumero(CType(txtTotalOM, TextBox).Text), 0, 0, isNumero(CType(txtHaOM, TextBox).Text), 0, 0, 0, 0, 0)
            End If

        End If

        ' After a successful save the fields are reset in the comma-decimal format the form uses,
        ' and oID goes back to 0 so the next save takes the first branch. txtHaOM and the dates
        ' are left as they were, ready for the next entry.
        If retorno = True Then
            CType(txtDescricaoOM, TextBox).Text = ""
            CType(txtTotalOM, TextBox).Text = "0,00"
            CType(txtUNID_SCOM, TextBox).Text = "0,00"
            CType(txtValorOQ, TextBox).Text = "0,00"
            oID = 0
        End If

    End Sub

    Private Sub dtDataOD_ValueChanged(sender As Object, e As EventArgs) Handles dtDataOD.ValueChanged

    End Sub


#End Region

#Region "Outras Despesas"

    ''' <summary>
    ''' Opens the Outras Despesas panel for the "TRANSPORTE EXTERNO" account. It hides the chooser,
    ''' docks the panel to fill the form, shows "CConta-NConta", slides the panel in over 500 ms and
    ''' loads entries for the selected date range.
    ''' </summary>
    Private Sub btnOD1_Click(sender As Object, e As EventArgs) Handles btnOD1.Click

        ' The empty Catch swallows any failure, such as a lookup that returns no rows. Steps
        ' already done stay done, so the panel can stay visible with the account field empty.
        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill

            Dim dt = RelacionaContas("TRANSPORTE EXTERNO")
            CType(txtCConta_OD, TextBox).Text = dt.Rows(0)("CCOnta").ToString & "-" & dt.Rows(0)("NCOnta").ToString
            CType(txtDescricaoOD, TextBox).Focus()
            Transition.run(pnOutrasD, "Left", pnOutrasD, New TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtTotalOD_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOD.TextChanged

    End Sub


    ''' <summary>
    ''' Enter on the Om date moves to the unit value field, the first numeric input in the Om order.
    ''' </summary>
    Private Sub dtDataOm_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDataOM.KeyDown
        If e.KeyCode = Keys.Enter Then
            CType(txtValorOQ, TextBox).Focus()
        End If
    End Sub

    Private Sub dtDataOD_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDataOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            CType(txtValorOD, TextBox).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter saves the entry through btnGravarOD_Click. It then starts tmOD, so the description
    ''' field gets focus on the timer tick and not inside this key event.
    ''' </summary>
    Private Sub txtTotalOD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTotalOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnGravarOD_Click(Nothing, Nothing)
            tmOD.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Works out the total on every KeyDown, before the pressed key changes the text, so the total
    ''' uses the Ha text as it was before this key. Plantio multiplies unit value × UNID_SCOM × Ha:
    ''' 10 × 2 × 5 gives "100,00". Colheita and Combustível multiply unit value × Ha: 10 × 5 gives
    ''' "50,00".
    ''' </summary>
    Private Sub txtHaOM_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHaOM.KeyDown

        If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
            CType(txtTotalOM, TextBox).Text = FormatNumber(isNumero(CType(txtValorOQ, TextBox).Text) * isNumero(CType(txtUNID_SCOM, TextBox).Text.Trim) * isNumero(CType(txtHaOM, TextBox).Text.Trim), 2)
        End If

        If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
            CType(txtTotalOM, TextBox).Text = FormatNumber(isNumero(CType(txtValorOQ, TextBox).Text) * isNumero(CType(txtHaOM, TextBox).Text.Trim), 2)
        End If

        If CType(txtCConta_OM, TextBox).Text.Trim.Contains("COMBUSTÍVEL") Then
            CType(txtTotalOM, TextBox).Text = FormatNumber(isNumero(CType(txtValorOQ, TextBox).Text) * isNumero(CType(txtHaOM, TextBox).Text.Trim), 2)
        End If

        ' Enter saves with the total just worked out and starts tmOm so focus goes back to the
        ' description.
        If e.KeyCode = Keys.Enter Then
            btnGravarOm_Click(Nothing, Nothing)
            tmOm.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The same KeyDown timing applies here: the total is value × area using the text from before
    ''' the pressed key. For example, 12,5 × 4 gives "50,00".
    ''' </summary>
    Private Sub txtAreaTotalOD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAreaTotalOD.KeyDown
        CType(txtTotalOD, TextBox).Text = FormatNumber(isNumero(CType(txtValorOD, TextBox).Text) * isNumero(CType(txtAreaTotalOD, TextBox).Text.Trim), 2)
    End Sub

    ''' <summary>
    ''' Enter moves to the end date and reloads. The account code goes through CInt and then CStr,
    ''' so "007" becomes "7", and a code that is not a number throws. This uses dtConta's code, not
    ''' the account picked by the btnOD buttons.
    ''' </summary>
    Private Sub dtInicioOm_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicioOm.KeyDown
        If e.KeyCode = Keys.Enter Then
            CType(dtFimOm, DateTimePicker).Focus()
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioOm, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOm, DateTimePicker).Value, DateFormat.ShortDate), Date))

        End If
    End Sub

    Private Sub dtInicioOD_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicioOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            CType(dtFimOD, DateTimePicker).Focus()
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
        End If
    End Sub

    ''' <summary>
    ''' The timer turns itself off first, so each Enter-save gives exactly one refocus.
    ''' </summary>
    Private Sub tmOm_Tick(sender As Object, e As EventArgs) Handles tmOm.Tick
        tmOm.Enabled = False
        CType(txtDescricaoOM, TextBox).Focus()

    End Sub



    Private Sub tmOD_Tick(sender As Object, e As EventArgs) Handles tmOD.Tick
        tmOD.Enabled = False
        CType(txtDescricaoOD, TextBox).Focus()

    End Sub

    'Imprimir Outras Despesas
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' Report code 0 prints Outras Despesas for the OD date range.
        imprimirCp1(CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date), 0)
    End Sub
    'Imprimir Outras Materiais
    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click

        ' Codes 1, 2 and 3 follow the same category order as the save logic. Account text that
        ' matches none of the three prints nothing.
        If CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
            imprimirCp1(CType(FormatDateTime(CType(dtInicioOm, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOm, DateTimePicker).Value, DateFormat.ShortDate), Date), 1)
        ElseIf CType(txtCConta_OM, TextBox).Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
            imprimirCp1(CType(FormatDateTime(CType(dtInicioOm, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOm, DateTimePicker).Value, DateFormat.ShortDate), Date), 2)
        ElseIf CType(txtCConta_OM, TextBox).Text.Trim.Contains("COMBUSTÍVEL") Then
            imprimirCp1(CType(FormatDateTime(CType(dtInicioOm, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOm, DateTimePicker).Value, DateFormat.ShortDate), Date), 3)
        End If

    End Sub
    'Imprimir Serviços terceirizado
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click

        ' Code 4 prints the ST listing and uses the ST date pickers, not the Om or OD ones.
        imprimirCp1(CType(FormatDateTime(CType(dtInicioST, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimST, DateTimePicker).Value, DateFormat.ShortDate), Date), 4)

    End Sub


    ''' <summary>
    ''' Enter on the end date reloads and sends focus back to the start date. Together with
    ''' dtInicioOm_KeyDown this lets the user change the range again and again from the keyboard.
    ''' </summary>
    Private Sub dtFimOm_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFimOm.KeyDown
        If e.KeyCode = Keys.Enter Then
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioOm, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOm, DateTimePicker).Value, DateFormat.ShortDate), Date))
            CType(dtInicioOm, DateTimePicker).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same loop for the OD dates, again keyed by dtConta's account code after the CInt round trip.
    ''' </summary>
    Private Sub dtFimOD_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFimOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
            CType(dtInicioOD, DateTimePicker).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same loop for the ST dates, which here reload the listing as well as printing through code
    ''' 4.
    ''' </summary>
    Private Sub dtFimST_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFimST.KeyDown
        If e.KeyCode = Keys.Enter Then
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioST, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimST, DateTimePicker).Value, DateFormat.ShortDate), Date))
            CType(dtInicioST, DateTimePicker).Focus()
        End If
    End Sub

    Private Sub dtInicioST_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicioST.KeyDown
        If e.KeyCode = Keys.Enter Then
            Relaciona(CStr(CInt(dtConta.Rows(0)("CConta").ToString)), CType(FormatDateTime(CType(dtInicioST, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimST, DateTimePicker).Value, DateFormat.ShortDate), Date))
            CType(dtFimST, DateTimePicker).Focus()
        End If
    End Sub


    ''' <summary>
    ''' Same steps as btnOD1_Click, for the "SEGURO DE PRODUÇÃO" account, with the same silent
    ''' Catch.
    ''' </summary>
    Private Sub btnOD2_Click(sender As Object, e As EventArgs) Handles btnOD2.Click

        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill

            Dim dt = RelacionaContas("SEGURO DE PRODUÇÃO")
            CType(txtCConta_OD, TextBox).Text = dt.Rows(0)("CCOnta").ToString & "-" & dt.Rows(0)("NCOnta").ToString
            CType(txtDescricaoOD, TextBox).Focus()
            Transition.run(pnOutrasD, "Left", pnOutrasD, New TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
        Catch ex As Exception

        End Try

    End Sub


    Private Sub btnOD4_Paint(sender As Object, e As PaintEventArgs) Handles btnOD4.Paint

    End Sub

    ''' <summary>
    ''' Same steps as btnOD1_Click, for the "ASSISTENCIA TÉCNICA" account. A lookup that finds
    ''' nothing leaves the panel open with no account shown.
    ''' </summary>
    Private Sub btnOD3_Click(sender As Object, e As EventArgs) Handles btnOD3.Click

        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill

            Dim dt = RelacionaContas("ASSISTENCIA TÉCNICA")
            CType(txtCConta_OD, TextBox).Text = dt.Rows(0)("CCOnta").ToString & "-" & dt.Rows(0)("NCOnta").ToString
            CType(txtDescricaoOD, TextBox).Focus()
            Transition.run(pnOutrasD, "Left", pnOutrasD, New TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOD5_Paint(sender As Object, e As PaintEventArgs) Handles btnOD5.Paint

    End Sub

    ''' <summary>
    ''' Same steps as btnOD1_Click, for the "IMPOSTOS E TAXAS" account. The shown text and the first
    ''' reload both use the CCOnta from this lookup.
    ''' </summary>
    Private Sub btnOD4_Click(sender As Object, e As EventArgs) Handles btnOD4.Click

        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill

            Dim dt = RelacionaContas("IMPOSTOS E TAXAS")
            CType(txtCConta_OD, TextBox).Text = dt.Rows(0)("CCOnta").ToString & "-" & dt.Rows(0)("NCOnta").ToString
            CType(txtDescricaoOD, TextBox).Focus()
            Transition.run(pnOutrasD, "Left", pnOutrasD, New TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, CType(FormatDateTime(CType(dtInicioOD, DateTimePicker).Value, DateFormat.ShortDate), Date), CType(FormatDateTime(CType(dtFimOD, DateTimePicker).Value, DateFormat.ShortDate), Date))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOD6_Paint(sender As Object, e As PaintEventArgs) Handles btnOD6.Paint

    End Sub


#End Region

End Class
