<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormasDeParcelamento
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormasDeParcelamento))
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tabFPG = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.optDados = New System.Windows.Forms.RadioButton()
        Me.optID = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.cboAtivo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel19 = New Solar.Core.SolarLabel()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.txtAlias = New Solar.Core.SolarTextBox_()
        Me.MetroLabel4 = New Solar.Core.SolarLabel()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.txtDados = New Solar.Core.SolarTextBox_()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblIDFormaDeParcelamento = New Solar.Core.SolarLabel()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.tabFPG.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SuspendLayout()
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(881, 42)
        Me.SolarBarraMenu.TabIndex = 77944
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(436, 40)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Formas de Parcelamento"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(824, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = Global.VIew.Cadastros.My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = Global.VIew.Cadastros.My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.VIew.Cadastros.My.Resources.Resources.formadepagamento128b
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 549)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(881, 28)
        Me.SolarPanel1.TabIndex = 77945
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(499, 6)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'tabFPG
        '
        Me.tabFPG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabFPG.Controls.Add(Me.tabRelacao)
        Me.tabFPG.Controls.Add(Me.TabCadastro)
        Me.tabFPG.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabFPG.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabFPG.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabFPG.Location = New System.Drawing.Point(0, 43)
        Me.tabFPG.Name = "tabFPG"
        Me.tabFPG.Padding = New System.Drawing.Point(24, 5)
        Me.tabFPG.SelectedIndex = 0
        Me.tabFPG.Size = New System.Drawing.Size(881, 464)
        Me.tabFPG.TabIndex = 77946
        '
        'tabRelacao
        '
        Me.tabRelacao.BackColor = System.Drawing.Color.White
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Controls.Add(Me.pnBusca)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(873, 428)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação de Formas de Pagamento"
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(30, 184)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(817, 137)
        Me.lblMensagem.TabIndex = 77949
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 94)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(867, 324)
        Me.lstResultado.TabIndex = 77948
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Controls.Add(Me.optDados)
        Me.pnBusca.Controls.Add(Me.optID)
        Me.pnBusca.Controls.Add(Me.optValor)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Location = New System.Drawing.Point(0, 0)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(873, 88)
        Me.pnBusca.TabIndex = 77947
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(209, 14)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Average
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtParametro.Location = New System.Drawing.Point(227, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(633, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'optDados
        '
        Me.optDados.Checked = True
        Me.optDados.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDados.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDados.Location = New System.Drawing.Point(108, 36)
        Me.optDados.Name = "optDados"
        Me.optDados.Size = New System.Drawing.Size(186, 16)
        Me.optDados.TabIndex = 23
        Me.optDados.TabStop = True
        Me.optDados.Text = "Descrição"
        '
        'optID
        '
        Me.optID.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optID.ForeColor = System.Drawing.Color.SteelBlue
        Me.optID.Location = New System.Drawing.Point(108, 58)
        Me.optID.Name = "optID"
        Me.optID.Size = New System.Drawing.Size(67, 16)
        Me.optID.TabIndex = 22
        Me.optID.Text = "Código"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(108, 14)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(112, 16)
        Me.optValor.TabIndex = 21
        Me.optValor.Text = "Valor"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.VIew.Cadastros.My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 84)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'TabCadastro
        '
        Me.TabCadastro.BackColor = System.Drawing.Color.White
        Me.TabCadastro.Controls.Add(Me.pnCadastros)
        Me.TabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.TabCadastro.Name = "TabCadastro"
        Me.TabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadastro.Size = New System.Drawing.Size(873, 428)
        Me.TabCadastro.TabIndex = 1
        Me.TabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.cboAtivo)
        Me.pnCadastros.Controls.Add(Me.MetroLabel19)
        Me.pnCadastros.Controls.Add(Me.MetroLabel5)
        Me.pnCadastros.Controls.Add(Me.txtAlias)
        Me.pnCadastros.Controls.Add(Me.MetroLabel4)
        Me.pnCadastros.Controls.Add(Me.txtValor)
        Me.pnCadastros.Controls.Add(Me.MetroLabel2)
        Me.pnCadastros.Controls.Add(Me.txtDados)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblIDFormaDeParcelamento)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(867, 422)
        Me.pnCadastros.TabIndex = 3
        '
        'cboAtivo
        '
        Me.cboAtivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAtivo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAtivo.ArrowPersonalized = False
        Me.cboAtivo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Average
        Me.cboAtivo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAtivo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAtivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAtivo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAtivo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboAtivo.FormattingEnabled = True
        Me.cboAtivo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAtivo.ItemHeight = 17
        Me.cboAtivo.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboAtivo.Location = New System.Drawing.Point(743, 146)
        Me.cboAtivo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboAtivo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAtivo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAtivo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAtivo.MEUWatermark = "Opcional"
        Me.cboAtivo.Name = "cboAtivo"
        Me.cboAtivo.PassaFoco = Nothing
        Me.cboAtivo.Size = New System.Drawing.Size(67, 25)
        Me.cboAtivo.SizeHeight = 25
        Me.cboAtivo.TabIndex = 77897
        Me.cboAtivo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAtivo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Não
        Me.cboAtivo.WaterMarkText = "Opcional"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel19.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetroLabel19.Location = New System.Drawing.Point(701, 151)
        Me.MetroLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel19.TabIndex = 3
        Me.MetroLabel19.Text = "Ativo:"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetroLabel5.Location = New System.Drawing.Point(45, 118)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel5.TabIndex = 77870
        Me.MetroLabel5.Text = "Alias:"
        '
        'txtAlias
        '
        Me.txtAlias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAlias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAlias.ArrowPersonalized = False
        Me.txtAlias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Average
        Me.txtAlias.BackColor = System.Drawing.Color.Snow
        Me.txtAlias.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAlias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAlias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAlias.Location = New System.Drawing.Point(121, 115)
        Me.txtAlias.MaxLength = 88888
        Me.txtAlias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAlias.MEUDecimais = 2
        Me.txtAlias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAlias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAlias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtAlias.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAlias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtAlias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.PassaFoco = Me.cboAtivo
        Me.txtAlias.Size = New System.Drawing.Size(689, 25)
        Me.txtAlias.SizeHeight = 25
        Me.txtAlias.TabIndex = 2
        Me.txtAlias.UF = Nothing
        Me.txtAlias.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAlias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtAlias.WaterMarkText = "Obrigatório"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel4.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetroLabel4.Location = New System.Drawing.Point(45, 87)
        Me.MetroLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(43, 19)
        Me.MetroLabel4.TabIndex = 77868
        Me.MetroLabel4.Text = "Valor:"
        '
        'txtValor
        '
        Me.txtValor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Average
        Me.txtValor.BackColor = System.Drawing.Color.Snow
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtValor.Location = New System.Drawing.Point(121, 84)
        Me.txtValor.MaxLength = 88888
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtAlias
        Me.txtValor.Size = New System.Drawing.Size(689, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 1
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtValor.WaterMarkText = "Obrigatório"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetroLabel2.Location = New System.Drawing.Point(45, 56)
        Me.MetroLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel2.TabIndex = 77866
        Me.MetroLabel2.Text = "Descrição:"
        '
        'txtDados
        '
        Me.txtDados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDados.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDados.ArrowPersonalized = False
        Me.txtDados.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Average
        Me.txtDados.BackColor = System.Drawing.Color.Snow
        Me.txtDados.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDados.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDados.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDados.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDados.Location = New System.Drawing.Point(121, 53)
        Me.txtDados.MaxLength = 88888
        Me.txtDados.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDados.MEUDecimais = 2
        Me.txtDados.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDados.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDados.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtDados.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDados.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDados.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Normal
        Me.txtDados.Name = "txtDados"
        Me.txtDados.PassaFoco = Me.txtValor
        Me.txtDados.Size = New System.Drawing.Size(689, 25)
        Me.txtDados.SizeHeight = 25
        Me.txtDados.TabIndex = 0
        Me.txtDados.UF = Nothing
        Me.txtDados.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDados.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtDados.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetroLabel7.Location = New System.Drawing.Point(25, 29)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(216, 19)
        Me.MetroLabel7.TabIndex = 77863
        Me.MetroLabel7.Text = "Dados da Forma de Parcelamento"
        '
        'lblIDFormaDeParcelamento
        '
        Me.lblIDFormaDeParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIDFormaDeParcelamento.AutoSize = True
        Me.lblIDFormaDeParcelamento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDFormaDeParcelamento.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIDFormaDeParcelamento.ForeColor = System.Drawing.Color.Red
        Me.lblIDFormaDeParcelamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIDFormaDeParcelamento.Location = New System.Drawing.Point(561, 10)
        Me.lblIDFormaDeParcelamento.Name = "lblIDFormaDeParcelamento"
        Me.lblIDFormaDeParcelamento.Size = New System.Drawing.Size(249, 19)
        Me.lblIDFormaDeParcelamento.TabIndex = 77862
        Me.lblIDFormaDeParcelamento.Text = "Forma de Parcelamento Código :00000"
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.AutoSize = True
        Me.btnPesquisar.BackColor = System.Drawing.Color.LightGray
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPesquisar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Location = New System.Drawing.Point(390, 513)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77950
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(264, 513)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77949
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.AutoSize = True
        Me.btnEditar.BackColor = System.Drawing.Color.LightGray
        Me.btnEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEditar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Location = New System.Drawing.Point(138, 513)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77948
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.AutoSize = True
        Me.btnNovo.BackColor = System.Drawing.Color.LightGray
        Me.btnNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovo.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Location = New System.Drawing.Point(12, 513)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77947
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.AutoSize = True
        Me.btnLimpar.BackColor = System.Drawing.Color.LightGray
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.Color.Black
        Me.btnLimpar.Location = New System.Drawing.Point(749, 513)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77951
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'tm1
        '
        Me.tm1.Interval = 1000
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 507)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(877, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 507)
        Me.Label1.TabIndex = 78179
        '
        'frmFormasDeParcelamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(881, 577)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabFPG)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmFormasDeParcelamento"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma de Parcelamento"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.tabFPG.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tabFPG As System.Windows.Forms.TabControl
    Friend WithEvents tabRelacao As System.Windows.Forms.TabPage
    Friend WithEvents TabCadastro As System.Windows.Forms.TabPage
    Private WithEvents btnPesquisar As System.Windows.Forms.Button
    Private WithEvents btnExcluir As System.Windows.Forms.Button
    Private WithEvents btnEditar As System.Windows.Forms.Button
    Private WithEvents btnNovo As System.Windows.Forms.Button
    Private WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents optDados As System.Windows.Forms.RadioButton
    Friend WithEvents optID As System.Windows.Forms.RadioButton
    Friend WithEvents optValor As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnCadastros As Solar.Core.SolarPanel
    Public WithEvents cboAtivo As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel19 As Solar.Core.SolarLabel
    Private WithEvents MetroLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtAlias As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtValor As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtDados As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Private WithEvents lblIDFormaDeParcelamento As Solar.Core.SolarLabel
    Friend WithEvents tm2 As System.Windows.Forms.Timer
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
