' Records production-cost entries on one Windows Forms screen made of several panels. A button on
' the chooser panel pnEscolha looks up a fixed account by name with RelacionaContas and writes its
' "code-name" text into an entry panel's account box (pnOutrasD, pnOM or pnST). It then slides
' that panel in with Transition.run and calls Relaciona with the account code and a date range.
' KeyDown handlers recompute each panel's total from its fields. The OM handlers pick their
' formula by matching substrings of that account text, so the button pressed decides later
' calculations. btnGravarST_Click validates the ST panel and saves through Grava_Dados, using the
' shared oID field to choose the mode flag and resetting it to 0 after a successful save.
Imports Solar.Core
Imports RPT.Financeiro.Pagas_1
Imports CrystalDecisions.CrystalReports.Engine
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms
Imports Wait.BLL
Imports Key.LOG
Imports System.Data.SqlClient
Imports System
Imports System.Data
Imports Cadastro.BLL.Class_Cadastro
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Imaging
Imports Solar.Entidades
Imports Solar.Entidades.Cadastro
Imports Solar.Entidades.Devolucao
Imports Solar.Entidades.LOG
Imports Solar.Entidades.Compras
Imports Solar.Entidades.Produto
Imports Solar.Entidades.Fiscal
Imports Solar.Entidades.Financeiro
Imports System.Transactions
Imports Transitions
Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the other-expenses panel for the account named "SERVIÇOS DIVERSOS". Row 0 of the
    ''' lookup is taken as the account, so an empty result makes Rows(0) throw. The empty Catch then
    ''' ends the handler silently, after the panel has already been shown.
    ''' </summary>
    Private Sub btnOD5_Click(sender As Object, e As EventArgs) Handles btnOD5.Click
        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("SERVIÇOS DIVERSOS")

            ' Produces "code-name" text, for example code 5 and name FINANCIAMENTOS give
            ' "5-FINANCIAMENTOS". The OM and ST handlers elsewhere match account names inside this
            ' combined text.
            txtCConta_OD.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoOD.Focus()

            ' Runs a 500 ms accelerating animation on the panel's Left property so the panel
            ' slides into place.
            Transition.run(pnOutrasD, "Left", pnOutrasD,
                       New TransitionType_Acceleration(500))


            ' Loads entries for this account over the period in dtInicioOD..dtFimOD, with both
            ' dates rendered by FormatDateTime in general format.
            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioOD.Value), FormatDateTime(dtFimOD.Value))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOM1_Paint(sender As Object, e As PaintEventArgs) Handles btnOM1.Paint
    End Sub

    ''' <summary>
    ''' Same flow as btnOD5_Click, but for the "FINANCIAMENTOS" account.
    ''' </summary>
    Private Sub btnOD6_Click(sender As Object, e As EventArgs) Handles btnOD6.Click
        Try
            pnEscolha.Visible = False
            pnOutrasD.Visible = True
            pnOutrasD.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("FINANCIAMENTOS")

            txtCConta_OD.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoOD.Focus()

            Transition.run(pnOutrasD, "Left", pnOutrasD,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioOD.Value), FormatDateTime(dtFimOD.Value))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOM2_Paint(sender As Object, e As PaintEventArgs) Handles btnOM2.Paint

    End Sub

    ''' <summary>
    ''' Sets up the shared OM panel for planting machinery services. The value label reads "Valor
    ''' Saca" and the sack-units field is shown. The grid shows the sack-unit, sack-value and Ha
    ''' columns and hides the contracted and total-area columns.
    ''' </summary>
    Private Sub btnOM1_Click(sender As Object, e As EventArgs) Handles btnOM1.Click
        Try
            pnEscolha.Visible = False
            pnOM.Visible = True
            pnOM.Dock = DockStyle.Fill
            lblValorOQ.Text = "Valor Saca"
            lblUNID_SC.Visible = True
            txtUNID_SCOM.Visible = True
            Dim dtC As DataTable = RelacionaContas("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO")

            txtCConta_OM.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoOM.Focus()

            dvLancamentosOM.Columns("CONTRATADOOM").Visible = False
            dvLancamentosOM.Columns("AREA_TOTALOM").Visible = False

            'OM
            dvLancamentosOM.Columns("UNID_SCOM").Visible = True
            dvLancamentosOM.Columns("VALOR_SACAOM").Visible = True
            dvLancamentosOM.Columns("HaOM").Visible = True


            Transition.run(pnOM, "Left", pnOM,
                       New TransitionType_Acceleration(500))


            ' The period passed here comes from the OD date pickers (dtInicioOD/dtFimOD), the same
            ' ones the other-expenses panel uses.
            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioOD.Value), FormatDateTime(dtFimOD.Value))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets up the OM panel for harvest machinery services. The value label reads "Valor
    ''' Contratado", the sack-units field is hidden, and the grid shows the contracted-value and Ha
    ''' columns instead of the sack columns.
    ''' </summary>
    Private Sub btnOM2_Click(sender As Object, e As EventArgs) Handles btnOM2.Click
        Try
            pnEscolha.Visible = False
            pnOM.Visible = True
            pnOM.Dock = DockStyle.Fill

            lblValorOQ.Text = "Valor Contratado"

            lblUNID_SC.Visible = False
            txtUNID_SCOM.Visible = False
            Dim dtC As DataTable = RelacionaContas("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA")

            txtCConta_OM.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoOM.Focus()

            dvLancamentosOM.Columns("CONTRATADOOM").Visible = True
            dvLancamentosOM.Columns("AREA_TOTALOM").Visible = False
            dvLancamentosOM.Columns("UNID_SCOM").Visible = False
            dvLancamentosOM.Columns("VALOR_SACAOM").Visible = False
            dvLancamentosOM.Columns("HaOM").Visible = True


            Transition.run(pnOM, "Left", pnOM,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioOD.Value), FormatDateTime(dtFimOD.Value))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns from the OM panel to pnEscolha4 and centres p4 in the client area. The / operator
    ''' gives a Double that is converted to Integer on assignment: a client width of 1001 with p4 at
    ''' 400 gives 300.5, which rounds to even, so Left is 300.
    ''' </summary>
    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles pnBack6.Click
        pnOM.Visible = False
        pnEscolha4.Visible = True
        pnEscolha4.Dock = DockStyle.Fill
        p4.Left = (Me.ClientSize.Width - p4.Width) / 2
        p4.Top = (Me.ClientSize.Height - p4.Height) / 2

        Transition.run(pnEscolha4, "Left", pnEscolha4,
                   New TransitionType_Acceleration(500))


    End Sub

    ''' <summary>
    ''' Returns from the ST panel to pnEscolha5 and centres p5 with the same arithmetic as the OM
    ''' back button.
    ''' </summary>
    Private Sub pnBack7_Click(sender As Object, e As EventArgs) Handles pnBack7.Click
        pnST.Visible = False
        pnEscolha5.Visible = True
        pnEscolha5.Dock = DockStyle.Fill
        p5.Left = (Me.ClientSize.Width - p5.Width) / 2
        p5.Top = (Me.ClientSize.Height - p5.Height) / 2

        Transition.run(pnEscolha5, "Left", pnEscolha5,
                   New TransitionType_Acceleration(500))

    End Sub

    Private Sub txtValorOQ_TextChanged(sender As Object, e As EventArgs) Handles txtValorOQ.TextChanged

    End Sub

    ''' <summary>
    ''' Sets up the OM panel for fuel. The value label becomes "Preço" and the Ha label becomes
    ''' "Litros", so txtHaOM now holds litres. The grid hides every area and sack column and shows
    ''' only the price and litres columns.
    ''' </summary>
    Private Sub btnOM3_Click(sender As Object, e As EventArgs) Handles btnOM3.Click
        Try
            pnEscolha.Visible = False
            pnOM.Visible = True
            pnOM.Dock = DockStyle.Fill

            lblValorOQ.Text = "Preço"
            lblHA.Text = "Litros"
            lblUNID_SC.Visible = False
            txtUNID_SCOM.Visible = False
            Dim dtC As DataTable = RelacionaContas("COMBUSTÍVEL")

            txtCConta_OM.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoOM.Focus()

            dvLancamentosOM.Columns("CONTRATADOOM").Visible = False
            dvLancamentosOM.Columns("AREA_TOTALOM").Visible = False
            dvLancamentosOM.Columns("UNID_SCOM").Visible = False
            dvLancamentosOM.Columns("VALOR_SACAOM").Visible = False
            dvLancamentosOM.Columns("HaOM").Visible = False
            dvLancamentosOM.Columns("PrecoOM").Visible = True
            dvLancamentosOM.Columns("LitrosOM").Visible = True


            Transition.run(pnOM, "Left", pnOM,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioOD.Value), FormatDateTime(dtFimOD.Value))

        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtHaOM_TextChanged(sender As Object, e As EventArgs) Handles txtHaOM.TextChanged

    End Sub

    Private Sub dtDataOM_ValueChanged(sender As Object, e As EventArgs) Handles dtDataOM.ValueChanged

    End Sub

    Private Sub btnOM3_Paint(sender As Object, e As PaintEventArgs) Handles btnOM3.Paint

    End Sub

    Private Sub pnEscolha2_Paint(sender As Object, e As PaintEventArgs) Handles pnEscolha2.Paint
    End Sub

    Private Sub dtDataST_ValueChanged(sender As Object, e As EventArgs) Handles dtDataST.ValueChanged
    End Sub

    ''' <summary>
    ''' Points txtValorOQ.PassaFoco at the field that follows the value for the current account: the
    ''' sack-units box for planting, and the Ha/Litros box for harvest or fuel. Contains is used
    ''' because the account text also carries the code prefix.
    ''' </summary>
    Private Sub txtValorOQ_Enter(sender As Object, e As EventArgs) Handles txtValorOQ.Enter
        If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
            txtValorOQ.PassaFoco = txtUNID_SCOM
        End If
        If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") OrElse txtCConta_OM.Text.Trim.Contains("COMBUSTÍVEL") Then
            txtValorOQ.PassaFoco = txtHaOM
        End If

    End Sub


    ''' <summary>
    ''' Recomputes the ST total as quantity per ha × price × ha. For example, 2 × 50 × 10 gives
    ''' 1000, shown with two decimals in the current culture. KeyDown fires before the pressed key
    ''' changes the text, so the total reflects the text as it was before this keystroke.
    ''' </summary>
    Private Sub txtHaST_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHaST.KeyDown
        txtTotalST.Text = FormatNumber(((isNumero(txtQTD_HAST.Text.Trim)) * isNumero(txtPrecoST.Text.Trim)) * isNumero(txtHaST.Text.Trim), 2)
        If e.KeyCode = Keys.Enter Then

            ' On Enter, the timer is armed before saving, so focus returns to the description box
            ' on a later tick, after this key event and any message box from the save have
            ' finished.
            tmST.Enabled = True

            btnGravarST_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub tmST_Tick(sender As Object, e As EventArgs) Handles tmST.Tick
        ' Disables itself first so the focus move happens once per Enter press.
        tmST.Enabled = False
        txtDescricaoST.Focus()
    End Sub

    Private Sub dtDataST_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDataST.KeyDown

        ' Enter in the date picker moves straight to the quantity-per-ha field.
        If e.KeyCode = Keys.Enter Then
            txtQTD_HAST.Focus()
        End If
    End Sub

    Private Sub txtPrecoST_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrecoST.KeyDown
        Try
            ' Uses the same quantity × price × ha formula as txtHaST_KeyDown, so editing any of
            ' the three fields refreshes the total.
            txtTotalST.Text = FormatNumber(((isNumero(txtQTD_HAST.Text.Trim)) * isNumero(txtPrecoST.Text.Trim)) * isNumero(txtHaST.Text.Trim), 2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtQTD_HAST_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQTD_HAST.KeyDown
        Try
            ' Uses the same formula again, here for edits to the quantity field.
            txtTotalST.Text = FormatNumber(((isNumero(txtQTD_HAST.Text.Trim)) * isNumero(txtPrecoST.Text.Trim)) * isNumero(txtHaST.Text.Trim), 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the OM formula from the account text set by the OM button handlers. Planting is
    ''' value × sack units × ha, for example 80 × 2 × 10 = 1600. Harvest is value × ha. Fuel is
    ''' price × the Ha box, which holds litres: 6 × 100 = 600. If no name matches, the total is left
    ''' unchanged.
    ''' </summary>
    Private Sub txtValorOQ_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorOQ.KeyDown
        Try
            If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
                txtTotalOM.Text = FormatNumber(((isNumero(txtValorOQ.Text)) * isNumero(txtUNID_SCOM.Text.Trim)) * isNumero(txtHaOM.Text.Trim), 2)
            End If
            If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
                txtTotalOM.Text = FormatNumber(((isNumero(txtValorOQ.Text)) * isNumero(txtHaOM.Text.Trim)), 2)
            End If
            If txtCConta_OM.Text.Trim.Contains("COMBUSTÍVEL") Then
                txtTotalOM.Text = FormatNumber(((isNumero(txtValorOQ.Text)) * isNumero(txtHaOM.Text.Trim)), 2)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the ST entry. It stops with a modal message if the description is blank, or if
    ''' isNumero reads the total as zero or less. Both checks run before any account lookup.
    ''' </summary>
    Private Sub btnGravarST_Click(sender As Object, e As EventArgs) Handles btnGravarST.Click
        If txtDescricaoST.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Descrição vazio.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If isNumero(txtTotalST.Text.Trim) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preencha todos os campos.", "Campos Total vazio.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim CCONTA_Centro As String = "1." & dtConta.Rows(0).Item("Nivel2").ToString & "." & dtConta.Rows(0).Item("Nivel3").ToString & ".0"
        Dim dtResult As DataTable = RelacionaContasx(CCONTA_Centro)

        ' Grava_Dados gets flag 0 while oID is 0 and flag 1 otherwise, and all other arguments are
        ' identical. Price, total, quantity per ha and ha fill their slots, and the remaining
        ' numeric slots are passed as 0.
        If oID = 0 Then
            retorno = Grava_Dados(0,
                                  CCONTA_Centro,
                                  dtResult.Rows(0).Item("NConta").ToString,
                                  dtConta.Rows(0).Item("CConta").ToString,
                                  dtConta.Rows(0).Item("NConta").ToString,
                                  FormatDateTime(dtDataST.Value),
                                  txtDescricaoST.Text.Trim,
                                  isNumero(txtPrecoST.Text.Trim),
                                  isNumero(txtTotalST.Text),
                                  0,
                                  0,
                                  0,
                                  isNumero(txtQTD_HAST.Text.Trim),
                                  isNumero(txtHaST.Text.Trim), 0, 0, 0)
        Else


            retorno = Grava_Dados(1,
                                  CCONTA_Centro,
                                  dtResult.Rows(0).Item("NConta").ToString,
                                  dtConta.Rows(0).Item("CConta").ToString,
                                  dtConta.Rows(0).Item("NConta").ToString,
                                  FormatDateTime(dtDataST.Value),
                                  txtDescricaoST.Text.Trim,
                                  isNumero(txtPrecoST.Text.Trim),
                                  isNumero(txtTotalST.Text),
                                  0,
                                  0,
                                  0,
                                  isNumero(txtQTD_HAST.Text.Trim),
                                  isNumero(txtHaST.Text.Trim), 0, 0, 0)

        End If

        ' Only a true result clears the description, total, quantity and price boxes and resets
        ' oID to 0, so the next save uses flag 0. txtHaST keeps its value for the next entry.
        If retorno Then
            txtDescricaoST.Text = ""
            txtTotalST.Text = ("0,00")
            txtQTD_HAST.Text = ("0,00")
            txtPrecoST.Text = ("0,00")
            oID = 0
        End If
    End Sub

    Private Sub txtHaST_TextChanged(sender As Object, e As EventArgs) Handles txtHaST.TextChanged

    End Sub

    ''' <summary>
    ''' The other-expenses total is value × total area, for example 150 × 20 = 3000, computed from
    ''' the text as it was before this keystroke.
    ''' </summary>
    Private Sub txtValorOD_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorOD.KeyDown
        Try
            txtTotalOD.Text = FormatNumber(((isNumero(txtValorOD.Text)) * isNumero(txtAreaTotalOD.Text.Trim)), 2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the ST panel for the "SEMENTES E MUDAS" account. Unlike the OM buttons, the ST buttons
    ''' take their period from the ST date pickers, dtInicioST/dtFimST.
    ''' </summary>
    Private Sub btnST1_Click(sender As Object, e As EventArgs) Handles btnST1.Click

        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("SEMENTES E MUDAS")

            txtCConta_ST.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoST.Focus()

            Transition.run(pnST, "Left", pnST,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioST.Value), FormatDateTime(dtFimST.Value))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same ST setup as btnST1_Click, but for the "DESSECAÇÃO ANTECIPADA" account.
    ''' </summary>
    Private Sub btnST2_Click(sender As Object, e As EventArgs) Handles btnST2.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("DESSECAÇÃO ANTECIPADA")

            txtCConta_ST.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoST.Focus()

            Transition.run(pnST, "Left", pnST,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioST.Value), FormatDateTime(dtFimST.Value))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same ST setup, but for the "TRATAMENTO DE SEMENTES" account.
    ''' </summary>
    Private Sub btnST3_Click(sender As Object, e As EventArgs) Handles btnST3.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("TRATAMENTO DE SEMENTES")

            txtCConta_ST.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoST.Focus()

            Transition.run(pnST, "Left", pnST,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioST.Value), FormatDateTime(dtFimST.Value))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same ST setup, but for the "FERTILIZANTES" account.
    ''' </summary>
    Private Sub btnST4_Click(sender As Object, e As EventArgs) Handles btnST4.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dtC As DataTable = RelacionaContas("FERTILIZANTES")

            txtCConta_ST.Text = dtC.Rows(0).Item("CCOnta").ToString & "-" & dtC.Rows(0).Item("NCOnta").ToString

            txtDescricaoST.Focus()

            Transition.run(pnST, "Left", pnST,
                       New TransitionType_Acceleration(500))


            Relaciona(dtC.Rows(0).Item("CCOnta").ToString, FormatDateTime(dtInicioST.Value), FormatDateTime(dtFimST.Value))

        Catch ex As Exception

        End Try
    End Sub
End Class
