''' <summary>
''' Borderless dialog that shows a sale total and lets the user type either a target amount or a
''' percentage, then works out the other. The shared valorOperacao is formatted into txtTotal on
''' Load, the form fades in, and a one-shot timer moves focus to txtDesejado. When txtDesejado loses
''' focus, its entry is rewritten as a final amount and txtPercent gets the matching discount
''' percent. The discount button only hides the form, so the instance and its fields stay alive. The
''' picture box, label and menu bar share one set of drag fields to move the window.
''' </summary>
Public Class frmDescontoTotal
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is first shown.
    ''' </summary>
    Public Shared valorOperacao As Double
#Region "Mover Formulario SemBorda"

    ''' <summary>
    ''' Set on MouseDown and cleared on MouseUp by all three drag surfaces; mousex and mousey hold
    ''' the cursor's offset from the form's top-left corner, so the grab point stays under the
    ''' pointer.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove

        If drag Then

            Me.Left = Cursor.Position.X - mousex

            Me.Top = Cursor.Position.Y - mousey

        End If

    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        drag = True

        ' With Left at 100 and the cursor at X 130, mousex is 30; moving the cursor to 200 then
        ' puts Left at 170.
        mousex = Cursor.Position.X - Me.Left

        mousey = Cursor.Position.Y - Me.Top

    End Sub


    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp

        drag = False

    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then

            Me.Left = Cursor.Position.X - mousex

            Me.Top = Cursor.Position.Y - mousey

        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True

        mousex = Cursor.Position.X - Me.Left

        mousey = Cursor.Position.Y - Me.Top
    End Sub


    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp

        drag = False

    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove

        If drag Then

            Me.Left = Cursor.Position.X - mousex

            Me.Top = Cursor.Position.Y - mousey

        End If

    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown

        drag = True

        mousex = Cursor.Position.X - Me.Left

        mousey = Cursor.Position.Y - Me.Top

    End Sub

#End Region

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, then i reaches 1.5 and the loop ends; Refresh and
    ''' Sleep run on the UI thread, so Load waits for the fade.
    ''' </summary>
    Sub fade_in()

        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub

    Private Sub frmDescontoTotal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        fade_in()
        ' The timer moves focus on its first tick and then disables itself, because calling Focus
        ' before the form is visible has no effect.
        tm1.Enabled = True
        Me.txtTotal.Text = FormatNumber(valorOperacao, 2)
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        txtDesejado.Focus()

    End Sub

    Private Sub brnDesconto_Click(sender As Object, e As EventArgs) Handles brnDesconto.Click
        Me.Hide()
    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub txtDesejado_TextChanged(sender As Object, e As EventArgs) Handles txtDesejado.TextChanged

    End Sub

    Private Sub txtDesejado_Leave(sender As Object, e As EventArgs) Handles txtDesejado.Leave
        Try
            ' A trailing % makes this a percentage: txtPercent gets the number taken from the
            ' entry, and txtDesejado becomes the total minus the amount Percent returns.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(Me.txtDesejado.Text.Trim, 1) = "%" Then
                Dim valor As Double = 0
                valor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Percent(Me.txtDesejado.Text.Trim, Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim))
                Me.txtPercent.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Me.txtDesejado.Text.Trim)), 2)
                Me.txtDesejado.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) - valor, 2)


            Else
                ' Only a positive total and a positive typed amount are processed; zero or
                ' non-numeric input leaves both fields as typed.
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text.Trim) > 0 Then
                    If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtDesejado.Text.Trim) > 0 Then
                        Me.txtPercent.Text = "0,00"
                        Me.txtDesejado.Text = FormatNumber(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtDesejado.Text.Trim), 2)

                        ' The smaller value is divided by the larger. With a total of 200 and 150
                        ' typed, this gives 75 and then 25 percent; with 250 typed, 200/250 gives
                        ' 80 and then 20 percent.
                        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtDesejado.Text) < Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text) Then
                            Me.txtPercent.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtDesejado.Text) / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text) * 100
                        Else
                            Me.txtPercent.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtTotal.Text) / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtDesejado.Text) * 100
                        End If
                        Me.txtPercent.Text = 100 - Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(Me.txtPercent.Text)

                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure falls back to no discount: the percent is zeroed and the amount is reset
            ' to the total.
            Me.txtPercent.Text = "0,00"
            Me.txtDesejado.Text = Me.txtTotal.Text.Trim
        End Try
    End Sub


    Private Sub txtDesejado_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDesejado.KeyDown
        ' Moving focus away fires Leave, so the entry is rewritten before the button can be
        ' pressed.
        If e.KeyCode = Keys.Enter Then
            Me.brnDesconto.Focus()
        End If
    End Sub
End Class
