' Lets the receipt form be dragged by its picture, label and menu bar, and fills the payer fields
' from the person registry. Those three controls share one drag flag and the mousex/mousey offset:
' MouseDown records the offset, MouseMove moves the window while the flag is set, and MouseUp
' clears it. ChamaFormPesquisaPessoa opens the person search dialog, writes the chosen code and
' name into txtNClifor and hands the code to RelacaoPessoa. RelacaoPessoa queries the registry and
' fills the name, CPF/CNPJ and address boxes from the first row returned. Errors in both methods
' are shown in a modal message box instead of being raised.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core


Partial Public Class frmRecibo
    Inherits System.Windows.Forms.Form

    Public WithEvents txtEnd As Solar.Core.SolarTextBox_
    Public WithEvents txtCBanco As Solar.Core.SolarTextBox_
    Public WithEvents txtAgencia As Solar.Core.SolarTextBox_
    Public WithEvents txtCheque As Solar.Core.SolarTextBox_
    Public WithEvents txtExtenso As Solar.Core.SolarTextBox_
    Public WithEvents txtreferente As Solar.Core.SolarTextBox_

#Region "VARIÁVEIS"
    ''' <summary>
    ''' Reused as the holder for every error message box this class shows.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim oFormPessoa As New VIew.Cadastros.frmConsultaPessoas
    Dim filtro As String = ""
    Dim dtRecibos As New DataTable
    Dim dtPessoa As New DataTable
    ''' <summary>
    ''' Holds the rows of the latest RelacaoPessoa lookup; only row 0 is ever read.
    ''' </summary>
    Dim dtClifor As New DataTable
    Dim campoFiltroRetorno1 As Integer = 3
    Dim retorno As Boolean = False
    Dim drag As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Keeps the stored offset while moving: with mousex 30 and the cursor now at X 200,
            ' Left becomes 170.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's distance from the form's top-left corner, e.g. Left 100 with cursor X
    ''' 130 gives mousex 30.
    ''' </summary>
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

    ''' <summary>
    ''' The menu bar uses the same drag pattern, so the window can be grabbed anywhere along the
    ''' header.
    ''' </summary>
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

    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait screen is closed before ShowDialog so it does not sit over the modal search
            ' dialog; Finally closes it again for the error path.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Leaving the dialog without a selection returns with the fields unchanged; Finally
            ' still runs.
            If oFormPessoa.CClifor Is Nothing Then
                Exit Sub
            End If
            txtNClifor.Text = (ZeroFill((oFormPessoa.CClifor.ToString), 5)) & "  " & (oFormPessoa.NClifor.ToString)
            ' The first five characters are the zero-filled code, converted implicitly to the
            ' Integer parameter, e.g. "00042  MARIA" gives 42; the empty name means the lookup
            ' filters by code only, and RelacaoPessoa then overwrites txtNClifor with the registry
            ' values.
            RelacaoPessoa(ExtencaoSolar.Left((txtNClifor.Text.ToString.Trim), 5), "")
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, , MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional nClifor As String = "")
        Try
            _ObterRelacaoClientes = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor
            ' The default 0 leaves IdClifor unset, so no code filter is applied.
            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If nClifor.Trim <> "" Then
                _Pessoa.NCliFor = nClifor
            End If
            _ObterRelacaoClientes._Pessoa = _Pessoa
            _ObterRelacaoClientes._Cliente = _Cliente
            _ObterRelacaoClientes._Funcionario = _Funcionario
            _ObterRelacaoClientes._Fornecedor = _Fornecedor
            dtClifor = _ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
            ' A null result is routed to the matching catch below, which shows the support message
            ' instead of the raw text.
            If dtClifor Is Nothing Then Throw New Cadastro.BLL.ObterRelacaoClientesExceptions()
            If dtClifor.Rows.Count > 0 Then
                If dtClifor.Rows.Count > 0 Then
                    txtNClifor.Text = (ZeroFill((dtClifor.Rows(0).Item("CClifor")).ToString, 5)) & "  " & (dtClifor.Rows(0).Item("NClifor")).ToString
                    ' CPF takes priority over CGC; when both are empty the box keeps whatever it
                    ' held before.
                    If dtClifor.Rows(0).Item("CPF").ToString <> "" Then
                        txtCPFCNPJ.Text = dtClifor.Rows(0).Item("CPF").ToString
                    ElseIf dtClifor.Rows(0).Item("CGC").ToString <> "" Then
                        txtCPFCNPJ.Text = dtClifor.Rows(0).Item("CGC").ToString
                    End If
                    txtEnd.Text = dtClifor.Rows(0).Item("End").ToString
                End If
            End If
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, , MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", , MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, , MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases the business object and entities after every lookup, successful or not,
            ' then forces a collection.
            _ObterRelacaoClientes = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
