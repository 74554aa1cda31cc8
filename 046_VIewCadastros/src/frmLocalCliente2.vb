Partial Public Class frmLocalCliente
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocalCliente))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tabLocal = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.optCodigo = New System.Windows.Forms.RadioButton()
        Me.optNome = New System.Windows.Forms.RadioButton()
        Me.optCLocal = New System.Windows.Forms.RadioButton()
        Me.optNomeLocal = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.tabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.cboAtivo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel23 = New Solar.Core.SolarLabel()
        Me.MetroLabel20 = New Solar.Core.SolarLabel()
        Me.MetroLabel19 = New Solar.Core.SolarLabel()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.txtAAlgodao = New Solar.Core.SolarTextBox_()
        Me.MetroLabel17 = New Solar.Core.SolarLabel()
        Me.txtASoja = New Solar.Core.SolarTextBox_()
        Me.MetroLabel18 = New Solar.Core.SolarLabel()
        Me.txtAMilho = New Solar.Core.SolarTextBox_()
        Me.MetroLabel16 = New Solar.Core.SolarLabel()
        Me.txtAPasto = New Solar.Core.SolarTextBox_()
        Me.MetroLabel15 = New Solar.Core.SolarLabel()
        Me.txtAArren = New Solar.Core.SolarTextBox_()
        Me.MetroLabel14 = New Solar.Core.SolarLabel()
        Me.txtAPlant = New Solar.Core.SolarTextBox_()
        Me.MetroLabel13 = New Solar.Core.SolarLabel()
        Me.txtATotal = New Solar.Core.SolarTextBox_()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.MetroLabel11 = New Solar.Core.SolarLabel()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.txtResp = New Solar.Core.SolarTextBox_()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.txtCOm = New Solar.Core.SolarTextBox_()
        Me.txtCEP = New Solar.Core.SolarTextBox_()
        Me.txtFone = New Solar.Core.SolarTextBox_()
        Me.MetroLabel21 = New Solar.Core.SolarLabel()
        Me.MetroLabel25 = New Solar.Core.SolarLabel()
        Me.MetroLabel41 = New Solar.Core.SolarLabel()
        Me.txtCompl = New Solar.Core.SolarTextBox_()
        Me.MetroLabel8 = New Solar.Core.SolarLabel()
        Me.txtxEnder = New Solar.Core.SolarTextBox_()
        Me.txtxBairro = New Solar.Core.SolarTextBox_()
        Me.txtUF = New Solar.Core.SolarTextBox_()
        Me.txtCidade = New Solar.Core.SolarTextBox_()
        Me.MetroLabel24 = New Solar.Core.SolarLabel()
        Me.MetroLabel27 = New Solar.Core.SolarLabel()
        Me.MetroLabel6 = New Solar.Core.SolarLabel()
        Me.txtxIE = New Solar.Core.SolarTextBox_()
        Me.txtCPF_CNPJ = New Solar.Core.SolarTextBox_()
        Me.lblCPF_CNPJ = New Solar.Core.SolarLabel()
        Me.lblIE_RG = New Solar.Core.SolarLabel()
        Me.txtCliente = New Solar.Core.SolarTextBox_()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.lblUF = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.MetroLabel4 = New Solar.Core.SolarLabel()
        Me.txtNLocal = New Solar.Core.SolarTextBox_()
        Me.lblCLocal = New Solar.Core.SolarLabel()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabLocal.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCadastro.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnLimpar.Location = New System.Drawing.Point(919, 528)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 39
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(394, 528)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 38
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
        Me.btnExcluir.Location = New System.Drawing.Point(268, 528)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 37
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
        Me.btnEditar.Location = New System.Drawing.Point(142, 528)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 36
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
        Me.btnNovo.Location = New System.Drawing.Point(16, 528)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 35
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tabLocal
        '
        Me.tabLocal.Controls.Add(Me.tabRelacao)
        Me.tabLocal.Controls.Add(Me.tabCadastro)
        Me.tabLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabLocal.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabLocal.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabLocal.Location = New System.Drawing.Point(0, 43)
        Me.tabLocal.Name = "tabLocal"
        Me.tabLocal.Padding = New System.Drawing.Point(24, 5)
        Me.tabLocal.SelectedIndex = 0
        Me.tabLocal.Size = New System.Drawing.Size(1051, 484)
        Me.tabLocal.TabIndex = 27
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
        Me.tabRelacao.Size = New System.Drawing.Size(1043, 448)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação de Locais/Fazendas"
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
        Me.lblMensagem.Location = New System.Drawing.Point(32, 187)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(985, 121)
        Me.lblMensagem.TabIndex = 77944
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
        Me.lstResultado.Location = New System.Drawing.Point(6, 97)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1034, 342)
        Me.lstResultado.TabIndex = 77943
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.optCodigo)
        Me.pnBusca.Controls.Add(Me.optNome)
        Me.pnBusca.Controls.Add(Me.optCLocal)
        Me.pnBusca.Controls.Add(Me.optNomeLocal)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Location = New System.Drawing.Point(0, 3)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1043, 88)
        Me.pnBusca.TabIndex = 77942
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(284, 15)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 57)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'optCodigo
        '
        Me.optCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCodigo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCodigo.Location = New System.Drawing.Point(108, 67)
        Me.optCodigo.Name = "optCodigo"
        Me.optCodigo.Size = New System.Drawing.Size(155, 21)
        Me.optCodigo.TabIndex = 26
        Me.optCodigo.Text = "Código do Cliente"
        '
        'optNome
        '
        Me.optNome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNome.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNome.Location = New System.Drawing.Point(108, 45)
        Me.optNome.Name = "optNome"
        Me.optNome.Size = New System.Drawing.Size(177, 21)
        Me.optNome.TabIndex = 25
        Me.optNome.Text = "Nome do Cliente"
        '
        'optCLocal
        '
        Me.optCLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCLocal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCLocal.Location = New System.Drawing.Point(108, 23)
        Me.optCLocal.Name = "optCLocal"
        Me.optCLocal.Size = New System.Drawing.Size(155, 21)
        Me.optCLocal.TabIndex = 24
        Me.optCLocal.Text = "Código Fazenda / Local"
        '
        'optNomeLocal
        '
        Me.optNomeLocal.Checked = True
        Me.optNomeLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNomeLocal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNomeLocal.Location = New System.Drawing.Point(108, 3)
        Me.optNomeLocal.Name = "optNomeLocal"
        Me.optNomeLocal.Size = New System.Drawing.Size(177, 21)
        Me.optNomeLocal.TabIndex = 23
        Me.optNomeLocal.TabStop = True
        Me.optNomeLocal.Text = "Nome da Fazenda / Local"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 84)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtParametro.BackColor = System.Drawing.Color.White
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtParametro.Location = New System.Drawing.Point(309, 28)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(721, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'tabCadastro
        '
        Me.tabCadastro.BackColor = System.Drawing.Color.White
        Me.tabCadastro.Controls.Add(Me.pnCadastros)
        Me.tabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.tabCadastro.Name = "tabCadastro"
        Me.tabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCadastro.Size = New System.Drawing.Size(1043, 448)
        Me.tabCadastro.TabIndex = 1
        Me.tabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.cboAtivo)
        Me.pnCadastros.Controls.Add(Me.MetroLabel23)
        Me.pnCadastros.Controls.Add(Me.MetroLabel20)
        Me.pnCadastros.Controls.Add(Me.MetroLabel19)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.txtAAlgodao)
        Me.pnCadastros.Controls.Add(Me.MetroLabel17)
        Me.pnCadastros.Controls.Add(Me.txtASoja)
        Me.pnCadastros.Controls.Add(Me.MetroLabel18)
        Me.pnCadastros.Controls.Add(Me.txtAMilho)
        Me.pnCadastros.Controls.Add(Me.MetroLabel16)
        Me.pnCadastros.Controls.Add(Me.txtAPasto)
        Me.pnCadastros.Controls.Add(Me.MetroLabel15)
        Me.pnCadastros.Controls.Add(Me.txtAArren)
        Me.pnCadastros.Controls.Add(Me.MetroLabel14)
        Me.pnCadastros.Controls.Add(Me.txtAPlant)
        Me.pnCadastros.Controls.Add(Me.MetroLabel13)
        Me.pnCadastros.Controls.Add(Me.txtATotal)
        Me.pnCadastros.Controls.Add(Me.MetroLabel12)
        Me.pnCadastros.Controls.Add(Me.MetroLabel11)
        Me.pnCadastros.Controls.Add(Me.MetroLabel10)
        Me.pnCadastros.Controls.Add(Me.txtResp)
        Me.pnCadastros.Controls.Add(Me.MetroLabel9)
        Me.pnCadastros.Controls.Add(Me.txtCOm)
        Me.pnCadastros.Controls.Add(Me.txtCEP)
        Me.pnCadastros.Controls.Add(Me.MetroLabel21)
        Me.pnCadastros.Controls.Add(Me.MetroLabel25)
        Me.pnCadastros.Controls.Add(Me.MetroLabel41)
        Me.pnCadastros.Controls.Add(Me.txtFone)
        Me.pnCadastros.Controls.Add(Me.txtCompl)
        Me.pnCadastros.Controls.Add(Me.MetroLabel8)
        Me.pnCadastros.Controls.Add(Me.txtxEnder)
        Me.pnCadastros.Controls.Add(Me.txtxBairro)
        Me.pnCadastros.Controls.Add(Me.MetroLabel24)
        Me.pnCadastros.Controls.Add(Me.MetroLabel27)
        Me.pnCadastros.Controls.Add(Me.MetroLabel6)
        Me.pnCadastros.Controls.Add(Me.txtxIE)
        Me.pnCadastros.Controls.Add(Me.txtCPF_CNPJ)
        Me.pnCadastros.Controls.Add(Me.lblCPF_CNPJ)
        Me.pnCadastros.Controls.Add(Me.lblIE_RG)
        Me.pnCadastros.Controls.Add(Me.txtCliente)
        Me.pnCadastros.Controls.Add(Me.MetroLabel22)
        Me.pnCadastros.Controls.Add(Me.MetroLabel5)
        Me.pnCadastros.Controls.Add(Me.txtCidade)
        Me.pnCadastros.Controls.Add(Me.txtUF)
        Me.pnCadastros.Controls.Add(Me.lblUF)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.MetroLabel4)
        Me.pnCadastros.Controls.Add(Me.txtNLocal)
        Me.pnCadastros.Controls.Add(Me.lblCLocal)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1037, 442)
        Me.pnCadastros.TabIndex = 3
        '
        'cboAtivo
        '
        Me.cboAtivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAtivo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAtivo.ArrowPersonalized = False
        Me.cboAtivo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.arNada
        Me.cboAtivo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAtivo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAtivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAtivo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAtivo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboAtivo.FormattingEnabled = True
        Me.cboAtivo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAtivo.ItemHeight = 17
        Me.cboAtivo.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboAtivo.Location = New System.Drawing.Point(957, 356)
        Me.cboAtivo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.dbdSemNumeros
        Me.cboAtivo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAtivo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAtivo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAtivo.MEUWatermark = "Opcional"
        Me.cboAtivo.Name = "cboAtivo"
        Me.cboAtivo.PassaFoco = Nothing
        Me.cboAtivo.Size = New System.Drawing.Size(65, 25)
        Me.cboAtivo.SizeHeight = 25
        Me.cboAtivo.TabIndex = 77943
        Me.cboAtivo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAtivo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.cboAtivo.WaterMarkText = "Opcional"
        '
        'MetroLabel23
        '
        Me.MetroLabel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel23.AutoSize = True
        Me.MetroLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel23.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel23.Location = New System.Drawing.Point(913, 358)
        Me.MetroLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel23.Name = "MetroLabel23"
        Me.MetroLabel23.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel23.TabIndex = 77944
        Me.MetroLabel23.Text = "Ativo:"
        '
        'MetroLabel20
        '
        Me.MetroLabel20.AutoSize = True
        Me.MetroLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel20.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel20.Location = New System.Drawing.Point(15, 356)
        Me.MetroLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel20.Name = "MetroLabel20"
        Me.MetroLabel20.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel20.TabIndex = 77942
        Me.MetroLabel20.Text = "Observações:"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel19.Location = New System.Drawing.Point(15, 329)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(166, 19)
        Me.MetroLabel19.TabIndex = 77941
        Me.MetroLabel19.Text = "Observações do Cadastro"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs.Location = New System.Drawing.Point(111, 356)
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObs.Size = New System.Drawing.Size(796, 71)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 21
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtObs.WaterMarkText = "Opcional"
        '
        'txtAAlgodao
        '
        Me.txtAAlgodao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAAlgodao.ArrowPersonalized = False
        Me.txtAAlgodao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtAAlgodao.BackColor = System.Drawing.Color.White
        Me.txtAAlgodao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAAlgodao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAAlgodao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAAlgodao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAAlgodao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAAlgodao.Location = New System.Drawing.Point(957, 298)
        Me.txtAAlgodao.MaxLength = 14
        Me.txtAAlgodao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtAAlgodao.MEUDecimais = 2
        Me.txtAAlgodao.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAAlgodao.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAAlgodao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAAlgodao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAAlgodao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAAlgodao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtAAlgodao.Name = "txtAAlgodao"
        Me.txtAAlgodao.PassaFoco = Me.txtObs
        Me.txtAAlgodao.Size = New System.Drawing.Size(65, 25)
        Me.txtAAlgodao.SizeHeight = 25
        Me.txtAAlgodao.TabIndex = 20
        Me.txtAAlgodao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAAlgodao.UF = Nothing
        Me.txtAAlgodao.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAAlgodao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtAAlgodao.WaterMarkText = "Opcional"
        '
        'MetroLabel17
        '
        Me.MetroLabel17.AutoSize = True
        Me.MetroLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel17.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel17.Location = New System.Drawing.Point(888, 300)
        Me.MetroLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel17.Name = "MetroLabel17"
        Me.MetroLabel17.Size = New System.Drawing.Size(63, 19)
        Me.MetroLabel17.TabIndex = 77939
        Me.MetroLabel17.Text = "Algodão:"
        '
        'txtASoja
        '
        Me.txtASoja.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtASoja.ArrowPersonalized = False
        Me.txtASoja.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtASoja.BackColor = System.Drawing.Color.White
        Me.txtASoja.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtASoja.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtASoja.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtASoja.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtASoja.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtASoja.Location = New System.Drawing.Point(817, 298)
        Me.txtASoja.MaxLength = 14
        Me.txtASoja.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtASoja.MEUDecimais = 2
        Me.txtASoja.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtASoja.MEULostFocusColor = System.Drawing.Color.White
        Me.txtASoja.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtASoja.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtASoja.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtASoja.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtASoja.Name = "txtASoja"
        Me.txtASoja.PassaFoco = Me.txtAAlgodao
        Me.txtASoja.Size = New System.Drawing.Size(65, 25)
        Me.txtASoja.SizeHeight = 25
        Me.txtASoja.TabIndex = 19
        Me.txtASoja.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtASoja.UF = Nothing
        Me.txtASoja.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtASoja.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtASoja.WaterMarkText = "Opcional"
        '
        'MetroLabel18
        '
        Me.MetroLabel18.AutoSize = True
        Me.MetroLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel18.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel18.Location = New System.Drawing.Point(774, 300)
        Me.MetroLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel18.Name = "MetroLabel18"
        Me.MetroLabel18.Size = New System.Drawing.Size(37, 19)
        Me.MetroLabel18.TabIndex = 77937
        Me.MetroLabel18.Text = "Soja:"
        '
        'txtAMilho
        '
        Me.txtAMilho.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAMilho.ArrowPersonalized = False
        Me.txtAMilho.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtAMilho.BackColor = System.Drawing.Color.White
        Me.txtAMilho.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAMilho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAMilho.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAMilho.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAMilho.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAMilho.Location = New System.Drawing.Point(703, 298)
        Me.txtAMilho.MaxLength = 14
        Me.txtAMilho.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtAMilho.MEUDecimais = 2
        Me.txtAMilho.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAMilho.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAMilho.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAMilho.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAMilho.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAMilho.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtAMilho.Name = "txtAMilho"
        Me.txtAMilho.PassaFoco = Me.txtASoja
        Me.txtAMilho.Size = New System.Drawing.Size(65, 25)
        Me.txtAMilho.SizeHeight = 25
        Me.txtAMilho.TabIndex = 18
        Me.txtAMilho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAMilho.UF = Nothing
        Me.txtAMilho.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAMilho.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtAMilho.WaterMarkText = "Opcional"
        '
        'MetroLabel16
        '
        Me.MetroLabel16.AutoSize = True
        Me.MetroLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel16.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel16.Location = New System.Drawing.Point(645, 300)
        Me.MetroLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel16.Name = "MetroLabel16"
        Me.MetroLabel16.Size = New System.Drawing.Size(47, 19)
        Me.MetroLabel16.TabIndex = 77935
        Me.MetroLabel16.Text = "Milho:"
        '
        'txtAPasto
        '
        Me.txtAPasto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAPasto.ArrowPersonalized = False
        Me.txtAPasto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtAPasto.BackColor = System.Drawing.Color.White
        Me.txtAPasto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAPasto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPasto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAPasto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAPasto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAPasto.Location = New System.Drawing.Point(574, 298)
        Me.txtAPasto.MaxLength = 14
        Me.txtAPasto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtAPasto.MEUDecimais = 2
        Me.txtAPasto.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAPasto.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAPasto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAPasto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAPasto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAPasto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtAPasto.Name = "txtAPasto"
        Me.txtAPasto.PassaFoco = Me.txtAMilho
        Me.txtAPasto.Size = New System.Drawing.Size(65, 25)
        Me.txtAPasto.SizeHeight = 25
        Me.txtAPasto.TabIndex = 16
        Me.txtAPasto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAPasto.UF = Nothing
        Me.txtAPasto.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAPasto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtAPasto.WaterMarkText = "Opcional"
        '
        'MetroLabel15
        '
        Me.MetroLabel15.AutoSize = True
        Me.MetroLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel15.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel15.Location = New System.Drawing.Point(522, 300)
        Me.MetroLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel15.Name = "MetroLabel15"
        Me.MetroLabel15.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel15.TabIndex = 77933
        Me.MetroLabel15.Text = "Pasto:"
        '
        'txtAArren
        '
        Me.txtAArren.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAArren.ArrowPersonalized = False
        Me.txtAArren.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtAArren.BackColor = System.Drawing.Color.White
        Me.txtAArren.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAArren.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAArren.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAArren.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAArren.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAArren.Location = New System.Drawing.Point(451, 298)
        Me.txtAArren.MaxLength = 14
        Me.txtAArren.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtAArren.MEUDecimais = 2
        Me.txtAArren.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAArren.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAArren.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAArren.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAArren.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAArren.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtAArren.Name = "txtAArren"
        Me.txtAArren.PassaFoco = Me.txtAPasto
        Me.txtAArren.Size = New System.Drawing.Size(65, 25)
        Me.txtAArren.SizeHeight = 25
        Me.txtAArren.TabIndex = 15
        Me.txtAArren.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAArren.UF = Nothing
        Me.txtAArren.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAArren.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtAArren.WaterMarkText = "Opcional"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel14.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel14.Location = New System.Drawing.Point(369, 300)
        Me.MetroLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(76, 19)
        Me.MetroLabel14.TabIndex = 77931
        Me.MetroLabel14.Text = "Arrendada:"
        '
        'txtAPlant
        '
        Me.txtAPlant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAPlant.ArrowPersonalized = False
        Me.txtAPlant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtAPlant.BackColor = System.Drawing.Color.White
        Me.txtAPlant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAPlant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPlant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAPlant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAPlant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAPlant.Location = New System.Drawing.Point(300, 298)
        Me.txtAPlant.MaxLength = 14
        Me.txtAPlant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtAPlant.MEUDecimais = 2
        Me.txtAPlant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAPlant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAPlant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAPlant.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAPlant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAPlant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtAPlant.Name = "txtAPlant"
        Me.txtAPlant.PassaFoco = Me.txtAArren
        Me.txtAPlant.Size = New System.Drawing.Size(65, 25)
        Me.txtAPlant.SizeHeight = 25
        Me.txtAPlant.TabIndex = 14
        Me.txtAPlant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAPlant.UF = Nothing
        Me.txtAPlant.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAPlant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtAPlant.WaterMarkText = "Opcional"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel13.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel13.Location = New System.Drawing.Point(241, 300)
        Me.MetroLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel13.Name = "MetroLabel13"
        Me.MetroLabel13.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel13.TabIndex = 77929
        Me.MetroLabel13.Text = "Plantio:"
        '
        'txtATotal
        '
        Me.txtATotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtATotal.ArrowPersonalized = False
        Me.txtATotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtATotal.BackColor = System.Drawing.Color.White
        Me.txtATotal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtATotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtATotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtATotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtATotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtATotal.Location = New System.Drawing.Point(170, 298)
        Me.txtATotal.MaxLength = 14
        Me.txtATotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtATotal.MEUDecimais = 2
        Me.txtATotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtATotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtATotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtATotal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtATotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtATotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpValor
        Me.txtATotal.Name = "txtATotal"
        Me.txtATotal.PassaFoco = Me.txtAPlant
        Me.txtATotal.Size = New System.Drawing.Size(65, 25)
        Me.txtATotal.SizeHeight = 25
        Me.txtATotal.TabIndex = 13
        Me.txtATotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtATotal.UF = Nothing
        Me.txtATotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtATotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtATotal.WaterMarkText = "Opcional"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(123, 300)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(41, 19)
        Me.MetroLabel12.TabIndex = 77927
        Me.MetroLabel12.Text = "Total:"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel11.Location = New System.Drawing.Point(15, 278)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(118, 19)
        Me.MetroLabel11.TabIndex = 77925
        Me.MetroLabel11.Text = "Área de Produção"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel10.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel10.Location = New System.Drawing.Point(458, 247)
        Me.MetroLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(87, 19)
        Me.MetroLabel10.TabIndex = 77924
        Me.MetroLabel10.Text = "Responsável:"
        '
        'txtResp
        '
        Me.txtResp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResp.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtResp.ArrowPersonalized = False
        Me.txtResp.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtResp.BackColor = System.Drawing.Color.White
        Me.txtResp.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtResp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResp.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtResp.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtResp.Location = New System.Drawing.Point(551, 245)
        Me.txtResp.MaxLength = 20
        Me.txtResp.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtResp.MEUDecimais = 2
        Me.txtResp.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtResp.MEULostFocusColor = System.Drawing.Color.White
        Me.txtResp.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtResp.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtResp.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtResp.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtResp.Name = "txtResp"
        Me.txtResp.PassaFoco = Me.txtATotal
        Me.txtResp.Size = New System.Drawing.Size(471, 25)
        Me.txtResp.SizeHeight = 25
        Me.txtResp.TabIndex = 12
        Me.txtResp.UF = Nothing
        Me.txtResp.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtResp.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtResp.WaterMarkText = "Opcional"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(232, 245)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel9.TabIndex = 77922
        Me.MetroLabel9.Text = "Fone 2:"
        '
        'txtCOm
        '
        Me.txtCOm.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCOm.ArrowPersonalized = False
        Me.txtCOm.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCOm.BackColor = System.Drawing.Color.White
        Me.txtCOm.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCOm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCOm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCOm.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCOm.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCOm.Location = New System.Drawing.Point(288, 245)
        Me.txtCOm.MaxLength = 20
        Me.txtCOm.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCOm.MEUDecimais = 2
        Me.txtCOm.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCOm.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCOm.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCOm.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCOm.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCOm.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtCOm.Name = "txtCOm"
        Me.txtCOm.PassaFoco = Me.txtResp
        Me.txtCOm.Size = New System.Drawing.Size(157, 25)
        Me.txtCOm.SizeHeight = 25
        Me.txtCOm.TabIndex = 11
        Me.txtCOm.UF = Nothing
        Me.txtCOm.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCOm.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCOm.WaterMarkText = "Opcional"
        '
        'txtCEP
        '
        Me.txtCEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCEP.ArrowPersonalized = False
        Me.txtCEP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCEP.BackColor = System.Drawing.Color.White
        Me.txtCEP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCEP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCEP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCEP.Location = New System.Drawing.Point(942, 188)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCEP.MEUDecimais = 2
        Me.txtCEP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCEP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCEP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCEP.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCEP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCEP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpNumeros
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.PassaFoco = Me.txtFone
        Me.txtCEP.Size = New System.Drawing.Size(80, 25)
        Me.txtCEP.SizeHeight = 25
        Me.txtCEP.TabIndex = 9
        Me.txtCEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCEP.UF = Nothing
        Me.txtCEP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCEP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCEP.WaterMarkText = "Opcional"
        '
        'txtFone
        '
        Me.txtFone.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone.ArrowPersonalized = False
        Me.txtFone.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtFone.BackColor = System.Drawing.Color.White
        Me.txtFone.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone.Location = New System.Drawing.Point(69, 245)
        Me.txtFone.MaxLength = 20
        Me.txtFone.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtFone.MEUDecimais = 2
        Me.txtFone.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFone.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtFone.Name = "txtFone"
        Me.txtFone.PassaFoco = Me.txtCOm
        Me.txtFone.Size = New System.Drawing.Size(157, 25)
        Me.txtFone.SizeHeight = 25
        Me.txtFone.TabIndex = 10
        Me.txtFone.UF = Nothing
        Me.txtFone.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFone.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtFone.WaterMarkText = "Opcional"
        '
        'MetroLabel21
        '
        Me.MetroLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel21.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel21.Location = New System.Drawing.Point(900, 190)
        Me.MetroLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel21.TabIndex = 77920
        Me.MetroLabel21.Text = "CEP:"
        '
        'MetroLabel25
        '
        Me.MetroLabel25.AutoSize = True
        Me.MetroLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel25.Location = New System.Drawing.Point(15, 223)
        Me.MetroLabel25.Name = "MetroLabel25"
        Me.MetroLabel25.Size = New System.Drawing.Size(133, 19)
        Me.MetroLabel25.TabIndex = 77918
        Me.MetroLabel25.Text = "Dados para Contato"
        '
        'MetroLabel41
        '
        Me.MetroLabel41.AutoSize = True
        Me.MetroLabel41.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel41.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel41.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel41.Location = New System.Drawing.Point(15, 245)
        Me.MetroLabel41.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel41.Name = "MetroLabel41"
        Me.MetroLabel41.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel41.TabIndex = 77917
        Me.MetroLabel41.Text = "Fone 1:"
        '
        'txtCompl
        '
        Me.txtCompl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompl.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCompl.ArrowPersonalized = False
        Me.txtCompl.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCompl.BackColor = System.Drawing.Color.White
        Me.txtCompl.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCompl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompl.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCompl.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCompl.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCompl.Location = New System.Drawing.Point(637, 188)
        Me.txtCompl.MaxLength = 150
        Me.txtCompl.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCompl.MEUDecimais = 2
        Me.txtCompl.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCompl.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCompl.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCompl.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCompl.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCompl.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtCompl.Name = "txtCompl"
        Me.txtCompl.PassaFoco = Me.txtCEP
        Me.txtCompl.Size = New System.Drawing.Size(257, 25)
        Me.txtCompl.SizeHeight = 25
        Me.txtCompl.TabIndex = 8
        Me.txtCompl.UF = Nothing
        Me.txtCompl.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCompl.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCompl.WaterMarkText = "Opcional"
        '
        'MetroLabel8
        '
        Me.MetroLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel8.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel8.Location = New System.Drawing.Point(528, 190)
        Me.MetroLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(103, 19)
        Me.MetroLabel8.TabIndex = 77915
        Me.MetroLabel8.Text = "Complemento :"
        '
        'txtxEnder
        '
        Me.txtxEnder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxEnder.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxEnder.ArrowPersonalized = False
        Me.txtxEnder.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtxEnder.BackColor = System.Drawing.Color.Snow
        Me.txtxEnder.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxEnder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxEnder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxEnder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxEnder.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxEnder.Location = New System.Drawing.Point(88, 151)
        Me.txtxEnder.MaxLength = 140
        Me.txtxEnder.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtxEnder.MEUDecimais = 2
        Me.txtxEnder.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxEnder.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxEnder.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtxEnder.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxEnder.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxEnder.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtxEnder.Name = "txtxEnder"
        Me.txtxEnder.PassaFoco = Me.txtxBairro
        Me.txtxEnder.Size = New System.Drawing.Size(499, 25)
        Me.txtxEnder.SizeHeight = 25
        Me.txtxEnder.TabIndex = 4
        Me.txtxEnder.UF = Nothing
        Me.txtxEnder.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtxEnder.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtxEnder.WaterMarkText = "Obrigatório"
        '
        'txtxBairro
        '
        Me.txtxBairro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxBairro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxBairro.ArrowPersonalized = False
        Me.txtxBairro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtxBairro.BackColor = System.Drawing.Color.Snow
        Me.txtxBairro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxBairro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxBairro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxBairro.Location = New System.Drawing.Point(640, 151)
        Me.txtxBairro.MaxLength = 150
        Me.txtxBairro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtxBairro.MEUDecimais = 2
        Me.txtxBairro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxBairro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxBairro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtxBairro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxBairro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxBairro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtxBairro.Name = "txtxBairro"
        Me.txtxBairro.PassaFoco = Me.txtUF
        Me.txtxBairro.Size = New System.Drawing.Size(382, 25)
        Me.txtxBairro.SizeHeight = 25
        Me.txtxBairro.TabIndex = 5
        Me.txtxBairro.UF = Nothing
        Me.txtxBairro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtxBairro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtxBairro.WaterMarkText = "Obrigatório"
        '
        'txtUF
        '
        Me.txtUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUF.ArrowPersonalized = False
        Me.txtUF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtUF.BackColor = System.Drawing.Color.Snow
        Me.txtUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUF.Location = New System.Drawing.Point(50, 188)
        Me.txtUF.MaxLength = 2
        Me.txtUF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtUF.MEUDecimais = 2
        Me.txtUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtUF.Name = "txtUF"
        Me.txtUF.PassaFoco = Me.txtCidade
        Me.txtUF.Size = New System.Drawing.Size(42, 25)
        Me.txtUF.SizeHeight = 25
        Me.txtUF.TabIndex = 6
        Me.txtUF.UF = Nothing
        Me.txtUF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtUF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtUF.WaterMarkText = "Obrigatório"
        '
        'txtCidade
        '
        Me.txtCidade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidade.ArrowPersonalized = False
        Me.txtCidade.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCidade.BackColor = System.Drawing.Color.Snow
        Me.txtCidade.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidade.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidade.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCidade.Location = New System.Drawing.Point(170, 188)
        Me.txtCidade.MaxLength = 150
        Me.txtCidade.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCidade.MEUDecimais = 2
        Me.txtCidade.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidade.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidade.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCidade.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCidade.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCidade.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.PassaFoco = Me.txtCompl
        Me.txtCidade.Size = New System.Drawing.Size(352, 25)
        Me.txtCidade.SizeHeight = 25
        Me.txtCidade.TabIndex = 7
        Me.txtCidade.UF = Nothing
        Me.txtCidade.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCidade.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCidade.WaterMarkText = "Obrigatório"
        '
        'MetroLabel24
        '
        Me.MetroLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel24.AutoSize = True
        Me.MetroLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel24.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel24.Location = New System.Drawing.Point(591, 155)
        Me.MetroLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel24.Name = "MetroLabel24"
        Me.MetroLabel24.Size = New System.Drawing.Size(60, 19)
        Me.MetroLabel24.TabIndex = 77913
        Me.MetroLabel24.Text = "Bairro   :"
        '
        'MetroLabel27
        '
        Me.MetroLabel27.AutoSize = True
        Me.MetroLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel27.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel27.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel27.Location = New System.Drawing.Point(15, 155)
        Me.MetroLabel27.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel27.Name = "MetroLabel27"
        Me.MetroLabel27.Size = New System.Drawing.Size(68, 19)
        Me.MetroLabel27.TabIndex = 77912
        Me.MetroLabel27.Text = "Endereço:"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel6.Location = New System.Drawing.Point(15, 123)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(146, 19)
        Me.MetroLabel6.TabIndex = 77909
        Me.MetroLabel6.Text = "Endereço / Localização"
        '
        'txtxIE
        '
        Me.txtxIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxIE.ArrowPersonalized = False
        Me.txtxIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtxIE.BackColor = System.Drawing.Color.White
        Me.txtxIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxIE.Location = New System.Drawing.Point(280, 88)
        Me.txtxIE.MaxLength = 14
        Me.txtxIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtxIE.MEUDecimais = 2
        Me.txtxIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxIE.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtxIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtxIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpIE
        Me.txtxIE.Name = "txtxIE"
        Me.txtxIE.PassaFoco = Me.txtxEnder
        Me.txtxIE.Size = New System.Drawing.Size(140, 25)
        Me.txtxIE.SizeHeight = 25
        Me.txtxIE.TabIndex = 3
        Me.txtxIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtxIE.UF = Nothing
        Me.txtxIE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtxIE.WaterMarkText = "Opcional"
        '
        'txtCPF_CNPJ
        '
        Me.txtCPF_CNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPF_CNPJ.ArrowPersonalized = False
        Me.txtCPF_CNPJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCPF_CNPJ.BackColor = System.Drawing.Color.White
        Me.txtCPF_CNPJ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPF_CNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPF_CNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPF_CNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPF_CNPJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCPF_CNPJ.Location = New System.Drawing.Point(101, 88)
        Me.txtCPF_CNPJ.MaxLength = 14
        Me.txtCPF_CNPJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCPF_CNPJ.MEUDecimais = 2
        Me.txtCPF_CNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPF_CNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPF_CNPJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPF_CNPJ.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPF_CNPJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpIE
        Me.txtCPF_CNPJ.Name = "txtCPF_CNPJ"
        Me.txtCPF_CNPJ.PassaFoco = Me.txtxIE
        Me.txtCPF_CNPJ.Size = New System.Drawing.Size(138, 25)
        Me.txtCPF_CNPJ.SizeHeight = 25
        Me.txtCPF_CNPJ.TabIndex = 2
        Me.txtCPF_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCPF_CNPJ.UF = Nothing
        Me.txtCPF_CNPJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPF_CNPJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCPF_CNPJ.WaterMarkText = "Opcional"
        '
        'lblCPF_CNPJ
        '
        Me.lblCPF_CNPJ.AutoSize = True
        Me.lblCPF_CNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCPF_CNPJ.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCPF_CNPJ.ForeColor = System.Drawing.Color.Navy
        Me.lblCPF_CNPJ.Location = New System.Drawing.Point(15, 88)
        Me.lblCPF_CNPJ.Name = "lblCPF_CNPJ"
        Me.lblCPF_CNPJ.Size = New System.Drawing.Size(80, 19)
        Me.lblCPF_CNPJ.TabIndex = 77907
        Me.lblCPF_CNPJ.Text = "CPF / CNPJ:"
        '
        'lblIE_RG
        '
        Me.lblIE_RG.AutoSize = True
        Me.lblIE_RG.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIE_RG.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIE_RG.ForeColor = System.Drawing.Color.Navy
        Me.lblIE_RG.Location = New System.Drawing.Point(245, 88)
        Me.lblIE_RG.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIE_RG.Name = "lblIE_RG"
        Me.lblIE_RG.Size = New System.Drawing.Size(29, 19)
        Me.lblIE_RG.TabIndex = 77908
        Me.lblIE_RG.Text = "I.E.:"
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCliente.ArrowPersonalized = False
        Me.txtCliente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtCliente.BackColor = System.Drawing.Color.Snow
        Me.txtCliente.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCliente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCliente.Location = New System.Drawing.Point(540, 53)
        Me.txtCliente.MaxLength = 150
        Me.txtCliente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtCliente.MEUDecimais = 2
        Me.txtCliente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCliente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCliente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCliente.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCliente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCliente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.PassaFoco = Me.txtCPF_CNPJ
        Me.txtCliente.Size = New System.Drawing.Size(482, 25)
        Me.txtCliente.SizeHeight = 25
        Me.txtCliente.TabIndex = 1
        Me.txtCliente.UF = Nothing
        Me.txtCliente.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCliente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCliente.WaterMarkText = "Obrigatório"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(480, 57)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel22.TabIndex = 77904
        Me.MetroLabel22.Text = "Cliente:"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.Location = New System.Drawing.Point(98, 190)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel5.TabIndex = 77872
        Me.MetroLabel5.Text = "Cidade:"
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblUF.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblUF.ForeColor = System.Drawing.Color.Navy
        Me.lblUF.Location = New System.Drawing.Point(15, 190)
        Me.lblUF.Margin = New System.Windows.Forms.Padding(3)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(29, 19)
        Me.lblUF.TabIndex = 77871
        Me.lblUF.Text = "UF:"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(15, 20)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(224, 19)
        Me.MetroLabel7.TabIndex = 77867
        Me.MetroLabel7.Text = "Informações Principais do Cadastro"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel4.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel4.Location = New System.Drawing.Point(15, 57)
        Me.MetroLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(104, 19)
        Me.MetroLabel4.TabIndex = 77866
        Me.MetroLabel4.Text = "Nome do Local:"
        '
        'txtNLocal
        '
        Me.txtNLocal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNLocal.ArrowPersonalized = False
        Me.txtNLocal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.arNada
        Me.txtNLocal.BackColor = System.Drawing.Color.Snow
        Me.txtNLocal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNLocal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNLocal.Location = New System.Drawing.Point(125, 53)
        Me.txtNLocal.MaxLength = 88888
        Me.txtNLocal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.bdSemNumeros
        Me.txtNLocal.MEUDecimais = 2
        Me.txtNLocal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNLocal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNLocal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNLocal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNLocal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNLocal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.tpTexto
        Me.txtNLocal.Name = "txtNLocal"
        Me.txtNLocal.PassaFoco = Me.txtCliente
        Me.txtNLocal.Size = New System.Drawing.Size(351, 25)
        Me.txtNLocal.SizeHeight = 25
        Me.txtNLocal.TabIndex = 0
        Me.txtNLocal.UF = Nothing
        Me.txtNLocal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNLocal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtNLocal.WaterMarkText = "Obrigatório"
        '
        'lblCLocal
        '
        Me.lblCLocal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCLocal.AutoSize = True
        Me.lblCLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCLocal.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCLocal.ForeColor = System.Drawing.Color.Red
        Me.lblCLocal.Location = New System.Drawing.Point(758, 20)
        Me.lblCLocal.Name = "lblCLocal"
        Me.lblCLocal.Size = New System.Drawing.Size(264, 19)
        Me.lblCLocal.TabIndex = 77858
        Me.lblCLocal.Text = "Fazenda / Local do Cliente Código :00000"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 565)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1051, 28)
        Me.SolarPanel1.TabIndex = 26
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(755, 7)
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
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1051, 42)
        Me.SolarBarraMenu.TabIndex = 25
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(550, 40)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Fazenda / Local de Clientes"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(994, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.local128branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 523)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1047, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 523)
        Me.Label1.TabIndex = 78179
        '
        'frmLocalCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1051, 593)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabLocal)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmLocalCliente"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fazenda / Local Clientes"
        Me.tabLocal.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
