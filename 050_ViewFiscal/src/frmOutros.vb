' Shows a window that gathers extra fiscal options: combos for finalidade and consumidor final,
' the person's tax contributor type, and a list of CPF/CNPJ numbers authorized for XML. Before the
' form loads, the caller must fill the shared dtPessoa and the public DadosEmpresaLogada,
' dtConfigGeral and usuario, because Load and Inicia read them. The picture, the label and the
' menu bar all drag the window through one shared drag state. Any close not started by the system
' becomes a hide with temDados set, so the caller can still read the instance.
Imports System.Threading
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Public Class frmOutros

    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Shared by all instances. Inicia reads only row 0's tTributo column, so this table needs at
    ''' least one row before the form loads.
    ''' </summary>
    Public Shared dtPessoa As New DataTable
    Private _looOut As Boolean
    Private retorno As Boolean
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _log As Key.LOG.KeyLog
    Private msgLog As String = String.Empty
    Public Shared toPesquisando As Boolean = False
    ''' <summary>
    ''' btnGravar_Click sets this to True, and every non-system close runs that method; nothing here
    ''' sets it back to False.
    ''' </summary>
    Public temDados As Boolean = False
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    Sub fade_in()
        ' Opacity steps through 0.0, 0.5 and 1.0, since 1.5 passes the 1.1 bound, pausing 2 ms at
        ' each step.
        For i As Double = 0.0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' All three sets of drag handlers share these fields. On mouse down, mousex and mousey store
    ''' the cursor's offset from the form's top-left corner.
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
        ' Example: with Left at 100 and the cursor at X 130, mousex is 30. Moving the cursor to
        ' 200 then puts Left at 170, so the grabbed point stays under the pointer.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ' Mover o formulário quando clicar (segurar) e mover o MOUSE em cima da label do formulário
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
    Sub Inicia()
        Me.CboFinalidade.SelectedIndex = 0
        cboCFinal.Text = "SIM"

        ' Rows(0) throws if dtPessoa is empty. A null tTributo defaults to 9. A value other than
        ' 0, 1, 2 or 9 matches no case and leaves the combo text unchanged.
        If Not IsDBNull(dtPessoa.Rows(0).Item("tTributo")) Then
            Select Case Val(dtPessoa.Rows(0).Item("tTributo"))

                Case 0
                    cbotTributo.Text = "0 - Substituto Tributário"
                Case 1
                    cbotTributo.Text = "1 - Contribuinte ICMS pagamento à vista"
                Case 2
                    cbotTributo.Text = "2 - Contribuinte isento de inscrição"
                Case 9
                    cbotTributo.Text = "9 - Não Contribuinte"
            End Select
        Else
            cbotTributo.Text = "9 - Não Contribuinte"
        End If

        '*** AutXML
        cboAutXML.Items.Clear()
        'Ajuste Legalidade - 07/03/2020

        If DadosEmpresaLogada.UF.Trim = "BA" Then cboAutXML.Items.Add("13937073000156")

        Dim query As String
        query = "CHAVE = 72"
        ' Adds the Dados of the first dtConfigGeral row whose CHAVE is 72, unless it is blank.
        Dim dv As New DataView(dtConfigGeral)
        dv.RowFilter = query
        If dv.Count > 0 Then
            If dv.Item(0).Row("Dados").ToString.Trim <> "" Then cboAutXML.Items.Add(dv.Item(0).Row("Dados").ToString.Trim)
        End If
    End Sub

    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        ' Removes the selected entry, then returns focus to the entry box.
        If cboAutXML.Text <> "" Then
            cboAutXML.Items.Remove(cboAutXML.SelectedItem)
            txtAutXML.Focus()
            txtAutXML.SelectAll()
        End If
    End Sub

    Private Sub frmOutros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is a static setting, so it turns off cross-thread checks for every control in the
        ' process.
        Control.CheckForIllegalCrossThreadCalls = False
        fade_in()
        lblUsuario.Text += usuario.NUsuario.ToString
        ' If DadosEmpresaLogada is Nothing, the catch shows only the version. The lblUsuario line
        ' above sits outside the Try, so usuario must already be set.
        Try
            With My.Application.Info.Version
                lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            End With
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        tm1.Enabled = True
        Inicia()

    End Sub

    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        ' The length of the PreparaStringNFe result chooses the check: 11 means CPF, 14 means
        ' CNPJ, and any other length is rejected. On any rejection the typed text is selected so
        ' it can be retyped.
        Dim v_cpfCnpj As String = PreparaStringNFe(txtAutXML.Text.Trim, True, True)

        If v_cpfCnpj.Trim.Length <> 11 AndAlso v_cpfCnpj.Trim.Length <> 14 Then
            txtAutXML.Focus()
            txtAutXML.SelectAll()
            Exit Sub
        End If

        If v_cpfCnpj.Trim.Length = 14 Then
            If Not ValidaCNPJ(v_cpfCnpj.Trim) Then
                txtAutXML.Focus()
                txtAutXML.SelectAll()
            Else
                ' Adds the trimmed text as typed, not v_cpfCnpj.
                cboAutXML.Items.Add(txtAutXML.Text.Trim)
            End If
        Else
            If Not validaCPF(v_cpfCnpj.Trim) Then
                txtAutXML.Focus()
                txtAutXML.SelectAll()
            Else
                cboAutXML.Items.Add(txtAutXML.Text.Trim)
            End If
        End If
    End Sub


    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' The form is hidden, not disposed, so temDados and the control values stay readable
        ' afterwards.
        temDados = True
        Me.Hide()
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' Shutdown, application-exit and Task Manager closes return without cancelling, so they
        ' proceed. Every other reason, including Alt+F4, is cancelled and handled as a save
        ' followed by a hide.
        Select Case e.CloseReason
            Case CloseReason.WindowsShutDown, CloseReason.ApplicationExitCall
                Exit Sub
            Case CloseReason.TaskManagerClosing
                Exit Sub
        End Select
        e.Cancel = True
        btnGravar_Click(Nothing, Nothing)
    End Sub

    Private Sub frmTransporte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        btnGravar_Click(Nothing, Nothing)

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ' This goes through OnFormClosing, so the form ends up hidden with temDados set.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
    End Sub
End Class
