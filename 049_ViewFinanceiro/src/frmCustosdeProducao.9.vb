' Each button handler in the ST region opens the ST entry panel for one fixed account name, and
' the picture-box handlers print bases for the dtEntreI–dtEntreF period. An ST handler hides
' pnEscolha and fills the form with pnST. It then resolves the name with RelacionaContas, writes
' the first row's code and name into txtCConta_ST, and slides the panel in. Finally it passes that
' code and the dtInicioST–dtFimST period to Relaciona. The handlers share these controls and
' differ only in the account name they look up.
Imports Cadastro.BLL
Imports Solar.Core
Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form

#Region "St"
    ''' <summary>
    ''' The steps here are repeated in every ST handler, so a change to the flow has to be made in
    ''' each one.
    ''' </summary>
    Private Sub btnST5_Click(sender As Object, e As EventArgs) Handles btnST5.Click
        Try
            ' The panel swap comes before the lookup, so pnST stays shown even when a later step
            ' throws and the Catch skips the rest.
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable

            ' Only row 0 is read. If the lookup returns no rows, Rows(0) throws, the field stays
            ' unfilled and Relaciona is never called.
            dt = RelacionaContas("PÓS EMERGENTE")
            ' The field shows code and name joined by a hyphen; for example, code 5 and name X
            ' give "5-X".
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString
            Me.txtDescricaoST.Focus()
            ' The Transitions library animates pnST's Left property with a 500 ms accelerating
            ' transition.
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            ' The date pickers' values are passed as short-date strings, so only the date part of
            ' each value reaches Relaciona.
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnST6_Click(sender As Object, e As EventArgs) Handles btnST6.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable
            ' Same flow as btnST5, but for the "MICROS V5" account.
            dt = RelacionaContas("MICROS V5")
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString


            Me.txtDescricaoST.Focus()
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnST7_Click(sender As Object, e As EventArgs) Handles btnST7.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable

            ' Same flow, but for "FUNGICIDA V4".
            dt = RelacionaContas("FUNGICIDA V4")
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString

            Me.txtDescricaoST.Focus()
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnST8_Click(sender As Object, e As EventArgs) Handles btnST8.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable

            ' Same flow, but for "FUNGICIDA V8".
            dt = RelacionaContas("FUNGICIDA V8")
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString

            Me.txtDescricaoST.Focus()
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnST9_Click(sender As Object, e As EventArgs) Handles btnST9.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable

            ' Same flow, but for "FUNGICIDA PRÉ PENDÃO".
            dt = RelacionaContas("FUNGICIDA PRÉ PENDÃO")
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString

            Me.txtDescricaoST.Focus()
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub PictureBox9_Click_1(sender As Object, e As EventArgs) Handles picIOD.Click
        ' imprimirBases gets the period as short-date strings, an integer selector and a dotted
        ' code; this handler passes 0 and "1.3.3".
        imprimirBases(FormatDateTime(Me.dtEntreI.Value, DateFormat.ShortDate), FormatDateTime(Me.dtEntreF.Value, DateFormat.ShortDate), 0, "1.3.3")
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles picIDC.Click
        ' This handler passes selector 1 with an empty code, unlike the selector-0 handlers, which
        ' each pass a dotted code.
        imprimirBases(FormatDateTime(Me.dtEntreI.Value, DateFormat.ShortDate), FormatDateTime(Me.dtEntreF.Value, DateFormat.ShortDate), 1, "")
    End Sub

    Private Sub PictureBox15_Click(sender As Object, e As EventArgs) Handles pciST.Click
        ' Same call as picIOD, with code "1.2.2".
        imprimirBases(FormatDateTime(Me.dtEntreI.Value, DateFormat.ShortDate), FormatDateTime(Me.dtEntreF.Value, DateFormat.ShortDate), 0, "1.2.2")
    End Sub

    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles picIOM.Click
        imprimirBases(FormatDateTime(Me.dtEntreI.Value, DateFormat.ShortDate), FormatDateTime(Me.dtEntreF.Value, DateFormat.ShortDate), 0, "1.1.1.1")
    End Sub

    Private Sub PictureBox18_Click(sender As Object, e As EventArgs) Handles PictureBox18.Click
        ' This handler passes selector 2 with an empty code.
        imprimirBases(FormatDateTime(Me.dtEntreI.Value, DateFormat.ShortDate), FormatDateTime(Me.dtEntreF.Value, DateFormat.ShortDate), 2, "")
    End Sub

    Private Sub btnST10_Click(sender As Object, e As EventArgs) Handles btnST10.Click
        Try
            pnEscolha.Visible = False
            pnST.Visible = True
            pnST.Dock = DockStyle.Fill
            Dim dt As DataTable

            ' Same flow as the ST region handlers, but for "FUNGICIDA APÓS POLINIZAÇÃO", even
            ' though this handler sits outside that region.
            dt = RelacionaContas("FUNGICIDA APÓS POLINIZAÇÃO")
            Me.txtCConta_ST.Text = dt.Rows(0)("CCOnta").ToString + "-" + dt.Rows(0)("NCOnta").ToString

            Me.txtDescricaoST.Focus()
            Transitions.Transition.run(Me.pnST, "Left", Me.pnST, New Transitions.TransitionType_Acceleration(500))
            Relaciona(dt.Rows(0)("CCOnta").ToString, FormatDateTime(Me.dtInicioST.Value, DateFormat.ShortDate), FormatDateTime(Me.dtFimST.Value, DateFormat.ShortDate))
        Catch ex As Exception

        End Try
    End Sub

End Class
