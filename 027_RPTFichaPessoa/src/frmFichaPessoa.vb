' Lets the user choose how to print the register sheet for the people in the shared table
' dtPessoa, then passes the shared tables to a print form. The caller sets the shared fields
' before showing the form. On load the form fades in and starts tm1, whose first tick calls
' RelacaoPessoa to size the window and set the option buttons from the row count and the Lock and
' NHabil flags. The option Click handlers then enable or disable btnImprimir. btnImprimir_Click
' picks frmPrint or frmPrintR by layout, then hides this form.
Imports Extencoes_Solar.Solar.Extencao

Public Class frmFichaPessoa
    Public Shared _Doc As String
    Public Shared MotivoBloqueio As String
    Dim frmModalGlobal As New Form
    Dim oFormLiberacao As frmPedidoLiberacao
    ' Class-level, as the other fields handed in are: the main menu sets them on the class, and
    ' the register of people on the sheet it opens.
    Public Shared dtConfigGeral As DataTable
    Public Shared _pathApp, LinhaConexao As String
    Public Shared usuario As Loguin.Entidades.Key_Usuario
    Public Shared DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public Shared executavelUninfe As String
    Public Shared LIBERADO As Boolean = False
    Public Shared dtPessoa As DataTable
    Public Shared dtEmail As New DataTable
    Public Shared dtFones As New DataTable
#Region "pega posicao do mouse e arrasta o formulario"
    ''' <summary>
    ''' One drag flag is shared by the PictureBox1, NsLabel1 and SolarBarraMenu handlers, so
    ''' pressing on any of them and moving drags the whole window.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' Offset of the cursor from the form's top-left, taken on MouseDown. For example, with Left at
    ''' 100 and the cursor at 130, mousex is 30; when the cursor reaches 180, MouseMove sets Left to
    ''' 150, so the form keeps its place under the cursor.
    ''' </summary>
    Private mousex, mousey As Integer
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp

        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp

        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp

        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region
#Region "efeitos"
    ''' <summary>
    ''' Opacity goes 0.0, 0.5, 1.0, and the next value, 1.5, fails the 1.1 test, so the loop makes
    ''' three steps and ends fully opaque. Refresh repaints each step because the loop holds the UI
    ''' thread.
    ''' </summary>
    Sub fade_in()
        Dim op As Double = 0.0
        Do
            Me.Opacity = op
            Me.Refresh()
            Threading.Thread.Sleep(2)
            op = op + 0.5
        Loop While op <= 1.1
    End Sub
#End Region
    ''' <summary>
    ''' Exactly one row gives the single-person layout. Any other count, zero included, gives the
    ''' list layout, which hides the code box and the resumido and completo options. dtPessoa must
    ''' be set before the first tick.
    ''' </summary>
    Sub RelacaoPessoa()
        If dtPessoa.Rows.Count = 1 Then
            'SINGULAR
            Me.Size = New Size(467, 285)
            ' A set Lock or NHabil flag leaves optBloqN and optHabilN checked and uses the taller
            ' size 288 to show those options, and btnImprimir is not enabled here. Otherwise the
            ' height of 164 hides them and printing is enabled.
            If CBool(dtPessoa.Rows(0)("Lock")) OrElse CBool(dtPessoa.Rows(0)("NHabil")) Then
                If CBool(dtPessoa.Rows(0)("Lock")) Then
                    optBloqS.Checked = False
                    optBloqN.Checked = True
                    optHabilN.Checked = True
                    optHabilS.Checked = False

                End If
                If CBool(dtPessoa.Rows(0)("NHabil")) Then
                    optBloqS.Checked = False
                    optBloqN.Checked = True
                    optHabilN.Checked = True
                    optHabilS.Checked = False
                End If
                Me.Size = New Size(467, 288)
            Else
                optHabilN.Checked = False
                optHabilS.Checked = True
                optBloqS.Checked = True
                optBloqN.Checked = False
                btnImprimir.Enabled = True

                Me.Size = New Size(467, 164)
            End If
            ' btnImprimir_Click tests this text to tell the single case from the list, and appends
            ' it to the sheet title.
            txtCClifor.Text = dtPessoa.Rows(0)("CClifor").ToString.ZeroFill(5) & "  " & dtPessoa.Rows(0)("NClifor").ToString
        Else
            'PLURAL
            txtCClifor.Visible = False
            optResumido.Visible = False
            optCompleto.Visible = False
            Me.Size = New Size(467, 135)
            btnImprimir.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' usuario must be set, because it is read outside the Try. The Try falls back to a
    ''' version-only label when the company part cannot be built, for example when
    ''' DadosEmpresaLogada is Nothing.
    ''' </summary>
    Private Sub frmFichaPessoa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Turns off the check that stops controls being touched from another thread.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        fade_in()
        ' Defers RelacaoPessoa until after loading and the fade have finished.
        tm1.Enabled = True


    End Sub
    ''' <summary>
    ''' An empty txtCClifor means the list layout, because only the single-row branch of
    ''' RelacaoPessoa fills it. The list passes 1 as the last frmPrint argument, and the complete
    ''' single sheet passes 0. optVerS.Checked is passed through as a Boolean.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        If txtCClifor.Text.Trim = "" Then 'COM EXCESSAO DO CASO DE UMA UNICA PESSOA
            Dim frmprint1 = New frmPrint
            frmprint1.executavelUninfe = executavelUninfe
            frmprint1 = New frmPrint(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Lista ", "de Pessoas ", "FichaPessoa", IIf(optVerS.Checked = True, True, False), "Lista de Pessoas", dtPessoa, dtEmail, dtFones, Nothing, dtConfigGeral, 1)
            Me.ShowInTaskbar = False
            frmprint1.Show()
            ' The form is hidden rather than closed and is taken off the taskbar, so only the
            ' print form shows.
            Me.Hide()
        Else
            If optCompleto.Checked = True Then
                Dim frmprint1 = New frmPrint
                frmprint1.executavelUninfe = executavelUninfe
                frmprint1 = New frmPrint(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Ficha ", "Individual de Cadastro ", "FichaPessoa", IIf(optVerS.Checked = True, True, False), "Ficha Cadastral de " & txtCClifor.Text.Trim, dtPessoa, dtEmail, dtFones, Nothing, dtConfigGeral, 0)
                Me.ShowInTaskbar = False
                frmprint1.Show()
                Me.Hide()
            Else
                'resumido
                Dim frmprint1 = New frmPrintR
                frmprint1.executavelUninfe = executavelUninfe
                ' The resumido layout uses frmPrintR, which takes no final numeric argument.
                frmprint1 = New frmPrintR(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Ficha ", "Individual de Cadastro ", "FichaPessoa", IIf(optVerS.Checked = True, True, False), "Ficha Cadastral de " & txtCClifor.Text.Trim, dtPessoa, dtEmail, dtFones, Nothing, dtConfigGeral)
                Me.ShowInTaskbar = False
                frmprint1.Show()
                Me.Hide()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Creates a frmPrint on the worker thread and does not keep the instance.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim f As New frmPrint
    End Sub

    Private Sub btnDesistir_Click(sender As System.Object, e As System.EventArgs) Handles btnDesistir.Click
        ' Disposes the form directly and then forces a garbage collection.
        MyBase.Dispose()
        GC.Collect()

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub optBloqN_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optBloqN.CheckedChanged

    End Sub

    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' Disabled first, so RelacaoPessoa runs only once.
        tm1.Enabled = False
        RelacaoPessoa()
    End Sub

    ''' <summary>
    ''' These are Click handlers, not CheckedChanged, so the Checked values set in RelacaoPessoa do
    ''' not fire them. Only a user's choice of optHabilN or optBloqS disables printing.
    ''' </summary>
    Private Sub optBloqS_Click(sender As System.Object, e As System.EventArgs) Handles optHabilN.Click, optBloqS.Click
        btnImprimir.Enabled = False

    End Sub

    ''' <summary>
    ''' A user's choice of optBloqN or optHabilS enables printing again.
    ''' </summary>
    Private Sub optBloqN_Click(sender As System.Object, e As System.EventArgs) Handles optBloqN.Click, optHabilS.Click
        btnImprimir.Enabled = True
    End Sub
End Class
