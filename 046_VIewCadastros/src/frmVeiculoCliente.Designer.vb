Partial Class frmVeiculoCliente
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVeiculoCliente))
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tabVeiculos = New System.Windows.Forms.TabControl()
        Me.tabRelacao = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.MetroPanel1 = New Solar.Core.SolarPanel()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.MetroPanel4 = New Solar.Core.SolarPanel()
        Me.optLocal = New System.Windows.Forms.RadioButton()
        Me.optNClifor = New System.Windows.Forms.RadioButton()
        Me.optAno = New System.Windows.Forms.RadioButton()
        Me.optMarca = New System.Windows.Forms.RadioButton()
        Me.optModelo = New System.Windows.Forms.RadioButton()
        Me.optPlaca = New System.Windows.Forms.RadioButton()
        Me.optNVeic = New System.Windows.Forms.RadioButton()
        Me.optCeic = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.tabCadastro = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New Solar.Core.SolarPanel()
        Me.txtLocal = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.txtCliente = New Solar.Core.SolarTextBox_()
        Me.MetroLabel25 = New Solar.Core.SolarLabel()
        Me.MetroLabel24 = New Solar.Core.SolarLabel()
        Me.MetroLabel23 = New Solar.Core.SolarLabel()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.MetroLabel21 = New Solar.Core.SolarLabel()
        Me.MetroLabel20 = New Solar.Core.SolarLabel()
        Me.txtTipo = New Solar.Core.SolarTextBox_()
        Me.cboAtivo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel19 = New Solar.Core.SolarLabel()
        Me.MetroLabel18 = New Solar.Core.SolarLabel()
        Me.txtEnergia = New Solar.Core.SolarTextBox_()
        Me.MetroLabel17 = New Solar.Core.SolarLabel()
        Me.txtKM = New Solar.Core.SolarTextBox_()
        Me.MetroLabel16 = New Solar.Core.SolarLabel()
        Me.txtHM = New Solar.Core.SolarTextBox_()
        Me.MetroLabel15 = New Solar.Core.SolarLabel()
        Me.txtNUmero = New Solar.Core.SolarTextBox_()
        Me.MetroLabel14 = New Solar.Core.SolarLabel()
        Me.txtEndereco = New Solar.Core.SolarTextBox_()
        Me.txtSerie = New Solar.Core.SolarTextBox_()
        Me.txtSit = New Solar.Core.SolarTextBox_()
        Me.txtCor = New Solar.Core.SolarTextBox_()
        Me.txtMarca = New Solar.Core.SolarTextBox_()
        Me.txtModelo = New Solar.Core.SolarTextBox_()
        Me.MetroLabel13 = New Solar.Core.SolarLabel()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.txtBairro = New Solar.Core.SolarTextBox_()
        Me.MetroLabel11 = New Solar.Core.SolarLabel()
        Me.MetroLabel10 = New Solar.Core.SolarLabel()
        Me.txtChassi = New Solar.Core.SolarTextBox_()
        Me.txtUF = New Solar.Core.SolarTextBox_()
        Me.txtCidade = New Solar.Core.SolarTextBox_()
        Me.MetroLabel9 = New Solar.Core.SolarLabel()
        Me.txtAno = New Solar.Core.SolarTextBox_()
        Me.MetroLabel8 = New Solar.Core.SolarLabel()
        Me.MetroLabel6 = New Solar.Core.SolarLabel()
        Me.MetroLabel5 = New Solar.Core.SolarLabel()
        Me.MetroLabel4 = New Solar.Core.SolarLabel()
        Me.lblUF = New Solar.Core.SolarLabel()
        Me.MetroLabel2 = New Solar.Core.SolarLabel()
        Me.txtPlaca = New Solar.Core.SolarTextBox_()
        Me.txtNVeic = New Solar.Core.SolarTextBox_()
        Me.MetroLabel29 = New Solar.Core.SolarLabel()
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.lblCVeic = New Solar.Core.SolarLabel()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabVeiculos.SuspendLayout()
        Me.tabRelacao.SuspendLayout()
        Me.MetroPanel1.SuspendLayout()
        Me.MetroPanel4.SuspendLayout()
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
        Me.btnLimpar.Location = New System.Drawing.Point(959, 569)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 34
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
        Me.btnPesquisar.Location = New System.Drawing.Point(385, 569)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 33
        Me.btnPesquisar.Tag = ""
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
        Me.btnExcluir.Location = New System.Drawing.Point(259, 569)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 32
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
        Me.btnEditar.Location = New System.Drawing.Point(133, 569)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 31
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
        Me.btnNovo.Location = New System.Drawing.Point(7, 569)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 30
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'tm2
        '
        '
        'tabVeiculos
        '
        Me.tabVeiculos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabVeiculos.Controls.Add(Me.tabRelacao)
        Me.tabVeiculos.Controls.Add(Me.tabCadastro)
        Me.tabVeiculos.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabVeiculos.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabVeiculos.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabVeiculos.Location = New System.Drawing.Point(0, 43)
        Me.tabVeiculos.Name = "tabVeiculos"
        Me.tabVeiculos.Padding = New System.Drawing.Point(24, 5)
        Me.tabVeiculos.SelectedIndex = 0
        Me.tabVeiculos.Size = New System.Drawing.Size(1091, 520)
        Me.tabVeiculos.TabIndex = 35
        '
        'tabRelacao
        '
        Me.tabRelacao.BackColor = System.Drawing.Color.White
        Me.tabRelacao.Controls.Add(Me.lblMensagem)
        Me.tabRelacao.Controls.Add(Me.lstResultado)
        Me.tabRelacao.Controls.Add(Me.MetroPanel1)
        Me.tabRelacao.Location = New System.Drawing.Point(4, 32)
        Me.tabRelacao.Name = "tabRelacao"
        Me.tabRelacao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRelacao.Size = New System.Drawing.Size(1083, 484)
        Me.tabRelacao.TabIndex = 0
        Me.tabRelacao.Text = "Relação de Veículos / Bens de Clientes"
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
        Me.lblMensagem.Location = New System.Drawing.Point(43, 165)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(984, 233)
        Me.lblMensagem.TabIndex = 77943
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 77)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1078, 396)
        Me.lstResultado.TabIndex = 77942
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel1.BackColor = System.Drawing.Color.White
        Me.MetroPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel1.Controls.Add(Me.SolarSeparator1)
        Me.MetroPanel1.Controls.Add(Me.txtParametro)
        Me.MetroPanel1.Controls.Add(Me.MetroPanel4)
        Me.MetroPanel1.Controls.Add(Me.PictureBox2)
        Me.MetroPanel1.Location = New System.Drawing.Point(0, 3)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(1083, 72)
        Me.MetroPanel1.TabIndex = 77941
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(601, 6)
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
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtParametro.Location = New System.Drawing.Point(614, 26)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(459, 25)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 0
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'MetroPanel4
        '
        Me.MetroPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel4.BackColor = System.Drawing.Color.White
        Me.MetroPanel4.Controls.Add(Me.optLocal)
        Me.MetroPanel4.Controls.Add(Me.optNClifor)
        Me.MetroPanel4.Controls.Add(Me.optAno)
        Me.MetroPanel4.Controls.Add(Me.optMarca)
        Me.MetroPanel4.Controls.Add(Me.optModelo)
        Me.MetroPanel4.Controls.Add(Me.optPlaca)
        Me.MetroPanel4.Controls.Add(Me.optNVeic)
        Me.MetroPanel4.Controls.Add(Me.optCeic)
        Me.MetroPanel4.Location = New System.Drawing.Point(80, 3)
        Me.MetroPanel4.Name = "MetroPanel4"
        Me.MetroPanel4.Size = New System.Drawing.Size(515, 60)
        Me.MetroPanel4.TabIndex = 23
        '
        'optLocal
        '
        Me.optLocal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optLocal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optLocal.Location = New System.Drawing.Point(277, 30)
        Me.optLocal.Name = "optLocal"
        Me.optLocal.Size = New System.Drawing.Size(235, 21)
        Me.optLocal.TabIndex = 8
        Me.optLocal.Text = "Descrição do Local / Fazenda"
        '
        'optNClifor
        '
        Me.optNClifor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNClifor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNClifor.Location = New System.Drawing.Point(277, 9)
        Me.optNClifor.Name = "optNClifor"
        Me.optNClifor.Size = New System.Drawing.Size(143, 21)
        Me.optNClifor.TabIndex = 7
        Me.optNClifor.Text = "Nome do Cliente"
        '
        'optAno
        '
        Me.optAno.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAno.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAno.Location = New System.Drawing.Point(196, 30)
        Me.optAno.Name = "optAno"
        Me.optAno.Size = New System.Drawing.Size(54, 21)
        Me.optAno.TabIndex = 6
        Me.optAno.Text = "Ano"
        '
        'optMarca
        '
        Me.optMarca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optMarca.ForeColor = System.Drawing.Color.SteelBlue
        Me.optMarca.Location = New System.Drawing.Point(196, 9)
        Me.optMarca.Name = "optMarca"
        Me.optMarca.Size = New System.Drawing.Size(70, 21)
        Me.optMarca.TabIndex = 5
        Me.optMarca.Text = "Marca"
        '
        'optModelo
        '
        Me.optModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optModelo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optModelo.Location = New System.Drawing.Point(102, 30)
        Me.optModelo.Name = "optModelo"
        Me.optModelo.Size = New System.Drawing.Size(78, 21)
        Me.optModelo.TabIndex = 4
        Me.optModelo.Text = "Modelo"
        '
        'optPlaca
        '
        Me.optPlaca.Checked = True
        Me.optPlaca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPlaca.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPlaca.Location = New System.Drawing.Point(102, 9)
        Me.optPlaca.Name = "optPlaca"
        Me.optPlaca.Size = New System.Drawing.Size(66, 21)
        Me.optPlaca.TabIndex = 3
        Me.optPlaca.TabStop = True
        Me.optPlaca.Text = "Placa"
        '
        'optNVeic
        '
        Me.optNVeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVeic.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVeic.Location = New System.Drawing.Point(20, 30)
        Me.optNVeic.Name = "optNVeic"
        Me.optNVeic.Size = New System.Drawing.Size(68, 21)
        Me.optNVeic.TabIndex = 2
        Me.optNVeic.Text = "Nome"
        '
        'optCeic
        '
        Me.optCeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCeic.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCeic.Location = New System.Drawing.Point(20, 9)
        Me.optCeic.Name = "optCeic"
        Me.optCeic.Size = New System.Drawing.Size(78, 21)
        Me.optCeic.TabIndex = 1
        Me.optCeic.Text = "Código"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(72, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'tabCadastro
        '
        Me.tabCadastro.BackColor = System.Drawing.Color.White
        Me.tabCadastro.Controls.Add(Me.pnCadastros)
        Me.tabCadastro.Location = New System.Drawing.Point(4, 32)
        Me.tabCadastro.Name = "tabCadastro"
        Me.tabCadastro.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCadastro.Size = New System.Drawing.Size(1083, 484)
        Me.tabCadastro.TabIndex = 1
        Me.tabCadastro.Text = "Dados do Cadastro"
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.txtLocal)
        Me.pnCadastros.Controls.Add(Me.txtCliente)
        Me.pnCadastros.Controls.Add(Me.txtObs)
        Me.pnCadastros.Controls.Add(Me.MetroLabel25)
        Me.pnCadastros.Controls.Add(Me.MetroLabel24)
        Me.pnCadastros.Controls.Add(Me.MetroLabel23)
        Me.pnCadastros.Controls.Add(Me.MetroLabel22)
        Me.pnCadastros.Controls.Add(Me.MetroLabel21)
        Me.pnCadastros.Controls.Add(Me.MetroLabel20)
        Me.pnCadastros.Controls.Add(Me.txtTipo)
        Me.pnCadastros.Controls.Add(Me.cboAtivo)
        Me.pnCadastros.Controls.Add(Me.MetroLabel19)
        Me.pnCadastros.Controls.Add(Me.MetroLabel18)
        Me.pnCadastros.Controls.Add(Me.txtEnergia)
        Me.pnCadastros.Controls.Add(Me.MetroLabel17)
        Me.pnCadastros.Controls.Add(Me.txtKM)
        Me.pnCadastros.Controls.Add(Me.MetroLabel16)
        Me.pnCadastros.Controls.Add(Me.txtHM)
        Me.pnCadastros.Controls.Add(Me.MetroLabel15)
        Me.pnCadastros.Controls.Add(Me.txtNUmero)
        Me.pnCadastros.Controls.Add(Me.MetroLabel14)
        Me.pnCadastros.Controls.Add(Me.txtEndereco)
        Me.pnCadastros.Controls.Add(Me.MetroLabel13)
        Me.pnCadastros.Controls.Add(Me.txtModelo)
        Me.pnCadastros.Controls.Add(Me.MetroLabel12)
        Me.pnCadastros.Controls.Add(Me.txtBairro)
        Me.pnCadastros.Controls.Add(Me.MetroLabel11)
        Me.pnCadastros.Controls.Add(Me.txtSerie)
        Me.pnCadastros.Controls.Add(Me.MetroLabel10)
        Me.pnCadastros.Controls.Add(Me.txtChassi)
        Me.pnCadastros.Controls.Add(Me.MetroLabel9)
        Me.pnCadastros.Controls.Add(Me.txtAno)
        Me.pnCadastros.Controls.Add(Me.MetroLabel8)
        Me.pnCadastros.Controls.Add(Me.txtMarca)
        Me.pnCadastros.Controls.Add(Me.MetroLabel6)
        Me.pnCadastros.Controls.Add(Me.txtCor)
        Me.pnCadastros.Controls.Add(Me.MetroLabel5)
        Me.pnCadastros.Controls.Add(Me.txtSit)
        Me.pnCadastros.Controls.Add(Me.MetroLabel4)
        Me.pnCadastros.Controls.Add(Me.txtCidade)
        Me.pnCadastros.Controls.Add(Me.txtUF)
        Me.pnCadastros.Controls.Add(Me.lblUF)
        Me.pnCadastros.Controls.Add(Me.MetroLabel2)
        Me.pnCadastros.Controls.Add(Me.txtPlaca)
        Me.pnCadastros.Controls.Add(Me.MetroLabel29)
        Me.pnCadastros.Controls.Add(Me.txtNVeic)
        Me.pnCadastros.Controls.Add(Me.MetroLabel7)
        Me.pnCadastros.Controls.Add(Me.lblCVeic)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1077, 478)
        Me.pnCadastros.TabIndex = 3
        '
        'txtLocal
        '
        Me.txtLocal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal.ArrowPersonalized = False
        Me.txtLocal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtLocal.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtLocal.Location = New System.Drawing.Point(679, 226)
        Me.txtLocal.MaxLength = 150
        Me.txtLocal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtLocal.MEUDecimais = 2
        Me.txtLocal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtLocal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLocal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLocal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.PassaFoco = Me.txtObs
        Me.txtLocal.Size = New System.Drawing.Size(384, 25)
        Me.txtLocal.SizeHeight = 25
        Me.txtLocal.TabIndex = 20
        Me.txtLocal.UF = Nothing
        Me.txtLocal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtLocal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtLocal.WaterMarkText = "Opcional"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtObs.Location = New System.Drawing.Point(106, 297)
        Me.txtObs.MaxLength = 150
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtObs.Size = New System.Drawing.Size(957, 170)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 21
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtObs.WaterMarkText = "Opcional"
        '
        'txtCliente
        '
        Me.txtCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCliente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCliente.ArrowPersonalized = False
        Me.txtCliente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtCliente.BackColor = System.Drawing.Color.Snow
        Me.txtCliente.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCliente.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCliente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCliente.Location = New System.Drawing.Point(66, 226)
        Me.txtCliente.MaxLength = 150
        Me.txtCliente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtCliente.MEUDecimais = 2
        Me.txtCliente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCliente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCliente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCliente.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCliente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCliente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.PassaFoco = Me.txtLocal
        Me.txtCliente.Size = New System.Drawing.Size(489, 25)
        Me.txtCliente.SizeHeight = 25
        Me.txtCliente.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.txtCliente, "Informe o Cliente ..")
        Me.txtCliente.UF = Nothing
        Me.txtCliente.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCliente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtCliente.WaterMarkText = "Obrigatório"
        '
        'MetroLabel25
        '
        Me.MetroLabel25.AutoSize = True
        Me.MetroLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel25.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel25.Location = New System.Drawing.Point(10, 299)
        Me.MetroLabel25.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel25.Name = "MetroLabel25"
        Me.MetroLabel25.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel25.TabIndex = 77906
        Me.MetroLabel25.Text = "Observações:"
        '
        'MetroLabel24
        '
        Me.MetroLabel24.AutoSize = True
        Me.MetroLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel24.Location = New System.Drawing.Point(10, 265)
        Me.MetroLabel24.Name = "MetroLabel24"
        Me.MetroLabel24.Size = New System.Drawing.Size(130, 19)
        Me.MetroLabel24.TabIndex = 77905
        Me.MetroLabel24.Text = "Outras Informações"
        '
        'MetroLabel23
        '
        Me.MetroLabel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel23.AutoSize = True
        Me.MetroLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel23.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel23.Location = New System.Drawing.Point(563, 227)
        Me.MetroLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel23.Name = "MetroLabel23"
        Me.MetroLabel23.Size = New System.Drawing.Size(106, 19)
        Me.MetroLabel23.TabIndex = 77904
        Me.MetroLabel23.Text = "Fazenda / Local:"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(10, 227)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel22.TabIndex = 77902
        Me.MetroLabel22.Text = "Cliente:"
        '
        'MetroLabel21
        '
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel21.Location = New System.Drawing.Point(8, 200)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(145, 19)
        Me.MetroLabel21.TabIndex = 77900
        Me.MetroLabel21.Text = "Dados de Propriedade"
        '
        'MetroLabel20
        '
        Me.MetroLabel20.AutoSize = True
        Me.MetroLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel20.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel20.Location = New System.Drawing.Point(642, 157)
        Me.MetroLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel20.Name = "MetroLabel20"
        Me.MetroLabel20.Size = New System.Drawing.Size(38, 19)
        Me.MetroLabel20.TabIndex = 77899
        Me.MetroLabel20.Text = "Tipo:"
        '
        'txtTipo
        '
        Me.txtTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTipo.ArrowPersonalized = False
        Me.txtTipo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtTipo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTipo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtTipo.Location = New System.Drawing.Point(686, 155)
        Me.txtTipo.MaxLength = 150
        Me.txtTipo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtTipo.MEUDecimais = 2
        Me.txtTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTipo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTipo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTipo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.PassaFoco = Me.cboAtivo
        Me.txtTipo.Size = New System.Drawing.Size(262, 25)
        Me.txtTipo.SizeHeight = 25
        Me.txtTipo.TabIndex = 17
        Me.txtTipo.UF = Nothing
        Me.txtTipo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTipo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtTipo.WaterMarkText = "Opcional"
        '
        'cboAtivo
        '
        Me.cboAtivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAtivo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAtivo.ArrowPersonalized = False
        Me.cboAtivo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.esANormal
        Me.cboAtivo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAtivo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAtivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAtivo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAtivo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboAtivo.FormattingEnabled = True
        Me.cboAtivo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAtivo.ItemHeight = 17
        Me.cboAtivo.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboAtivo.Location = New System.Drawing.Point(996, 155)
        Me.cboAtivo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Letras
        Me.cboAtivo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAtivo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAtivo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAtivo.MEUWatermark = "Opcional"
        Me.cboAtivo.Name = "cboAtivo"
        Me.cboAtivo.PassaFoco = Nothing
        Me.cboAtivo.Size = New System.Drawing.Size(67, 25)
        Me.cboAtivo.SizeHeight = 25
        Me.cboAtivo.TabIndex = 18
        Me.cboAtivo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAtivo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Atras
        Me.cboAtivo.WaterMarkText = "Opcional"
        '
        'MetroLabel19
        '
        Me.MetroLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel19.AutoSize = True
        Me.MetroLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel19.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel19.Location = New System.Drawing.Point(954, 157)
        Me.MetroLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel19.Name = "MetroLabel19"
        Me.MetroLabel19.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel19.TabIndex = 77896
        Me.MetroLabel19.Text = "Ativo:"
        '
        'MetroLabel18
        '
        Me.MetroLabel18.AutoSize = True
        Me.MetroLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel18.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel18.Location = New System.Drawing.Point(469, 157)
        Me.MetroLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel18.Name = "MetroLabel18"
        Me.MetroLabel18.Size = New System.Drawing.Size(57, 19)
        Me.MetroLabel18.TabIndex = 77894
        Me.MetroLabel18.Text = "Energia:"
        '
        'txtEnergia
        '
        Me.txtEnergia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEnergia.ArrowPersonalized = False
        Me.txtEnergia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtEnergia.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEnergia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnergia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnergia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEnergia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtEnergia.Location = New System.Drawing.Point(538, 155)
        Me.txtEnergia.MaxLength = 150
        Me.txtEnergia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtEnergia.MEUDecimais = 2
        Me.txtEnergia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEnergia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEnergia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEnergia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEnergia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEnergia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtEnergia.Name = "txtEnergia"
        Me.txtEnergia.PassaFoco = Me.txtTipo
        Me.txtEnergia.Size = New System.Drawing.Size(98, 25)
        Me.txtEnergia.SizeHeight = 25
        Me.txtEnergia.TabIndex = 16
        Me.txtEnergia.UF = Nothing
        Me.txtEnergia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEnergia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtEnergia.WaterMarkText = "Opcional"
        '
        'MetroLabel17
        '
        Me.MetroLabel17.AutoSize = True
        Me.MetroLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel17.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel17.Location = New System.Drawing.Point(326, 157)
        Me.MetroLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel17.Name = "MetroLabel17"
        Me.MetroLabel17.Size = New System.Drawing.Size(33, 19)
        Me.MetroLabel17.TabIndex = 77892
        Me.MetroLabel17.Text = "KM:"
        '
        'txtKM
        '
        Me.txtKM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtKM.ArrowPersonalized = False
        Me.txtKM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtKM.BackColor = System.Drawing.SystemColors.Window
        Me.txtKM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtKM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtKM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtKM.Location = New System.Drawing.Point(365, 155)
        Me.txtKM.MaxLength = 150
        Me.txtKM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtKM.MEUDecimais = 2
        Me.txtKM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtKM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtKM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtKM.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtKM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtKM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteNumeros
        Me.txtKM.Name = "txtKM"
        Me.txtKM.PassaFoco = Me.txtEnergia
        Me.txtKM.Size = New System.Drawing.Size(98, 25)
        Me.txtKM.SizeHeight = 25
        Me.txtKM.TabIndex = 15
        Me.txtKM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKM.UF = Nothing
        Me.txtKM.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtKM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtKM.WaterMarkText = "Opcional"
        '
        'MetroLabel16
        '
        Me.MetroLabel16.AutoSize = True
        Me.MetroLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel16.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel16.Location = New System.Drawing.Point(181, 157)
        Me.MetroLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel16.Name = "MetroLabel16"
        Me.MetroLabel16.Size = New System.Drawing.Size(35, 19)
        Me.MetroLabel16.TabIndex = 77890
        Me.MetroLabel16.Text = "HM:"
        '
        'txtHM
        '
        Me.txtHM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHM.ArrowPersonalized = False
        Me.txtHM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtHM.BackColor = System.Drawing.SystemColors.Window
        Me.txtHM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtHM.Location = New System.Drawing.Point(222, 155)
        Me.txtHM.MaxLength = 150
        Me.txtHM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtHM.MEUDecimais = 2
        Me.txtHM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHM.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtHM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtHM.Name = "txtHM"
        Me.txtHM.PassaFoco = Me.txtKM
        Me.txtHM.Size = New System.Drawing.Size(98, 25)
        Me.txtHM.SizeHeight = 25
        Me.txtHM.TabIndex = 14
        Me.txtHM.UF = Nothing
        Me.txtHM.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtHM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtHM.WaterMarkText = "Opcional"
        '
        'MetroLabel15
        '
        Me.MetroLabel15.AutoSize = True
        Me.MetroLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel15.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel15.Location = New System.Drawing.Point(10, 157)
        Me.MetroLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel15.Name = "MetroLabel15"
        Me.MetroLabel15.Size = New System.Drawing.Size(62, 19)
        Me.MetroLabel15.TabIndex = 77888
        Me.MetroLabel15.Text = "Número:"
        '
        'txtNUmero
        '
        Me.txtNUmero.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNUmero.ArrowPersonalized = False
        Me.txtNUmero.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtNUmero.BackColor = System.Drawing.SystemColors.Window
        Me.txtNUmero.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNUmero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNUmero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNUmero.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNUmero.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNUmero.Location = New System.Drawing.Point(77, 155)
        Me.txtNUmero.MaxLength = 150
        Me.txtNUmero.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtNUmero.MEUDecimais = 2
        Me.txtNUmero.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNUmero.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNUmero.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNUmero.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNUmero.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNUmero.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtNUmero.Name = "txtNUmero"
        Me.txtNUmero.PassaFoco = Me.txtHM
        Me.txtNUmero.Size = New System.Drawing.Size(98, 25)
        Me.txtNUmero.SizeHeight = 25
        Me.txtNUmero.TabIndex = 13
        Me.txtNUmero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNUmero.UF = Nothing
        Me.txtNUmero.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNUmero.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtNUmero.WaterMarkText = "Opcional"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel14.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel14.Location = New System.Drawing.Point(677, 79)
        Me.MetroLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(68, 19)
        Me.MetroLabel14.TabIndex = 77886
        Me.MetroLabel14.Text = "Endereço:"
        '
        'txtEndereco
        '
        Me.txtEndereco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEndereco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEndereco.ArrowPersonalized = False
        Me.txtEndereco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtEndereco.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndereco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEndereco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndereco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEndereco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtEndereco.Location = New System.Drawing.Point(751, 77)
        Me.txtEndereco.MaxLength = 150
        Me.txtEndereco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtEndereco.MEUDecimais = 2
        Me.txtEndereco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEndereco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEndereco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEndereco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEndereco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEndereco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.PassaFoco = Me.txtSerie
        Me.txtEndereco.Size = New System.Drawing.Size(312, 25)
        Me.txtEndereco.SizeHeight = 25
        Me.txtEndereco.TabIndex = 7
        Me.txtEndereco.UF = Nothing
        Me.txtEndereco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEndereco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtEndereco.WaterMarkText = "Opcional"
        '
        'txtSerie
        '
        Me.txtSerie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSerie.ArrowPersonalized = False
        Me.txtSerie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtSerie.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerie.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSerie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtSerie.Location = New System.Drawing.Point(53, 117)
        Me.txtSerie.MaxLength = 150
        Me.txtSerie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtSerie.MEUDecimais = 2
        Me.txtSerie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSerie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSerie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSerie.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSerie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSerie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.PassaFoco = Me.txtSit
        Me.txtSerie.Size = New System.Drawing.Size(108, 25)
        Me.txtSerie.SizeHeight = 25
        Me.txtSerie.TabIndex = 8
        Me.txtSerie.UF = Nothing
        Me.txtSerie.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSerie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtSerie.WaterMarkText = "Opcional"
        '
        'txtSit
        '
        Me.txtSit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSit.ArrowPersonalized = False
        Me.txtSit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtSit.BackColor = System.Drawing.SystemColors.Window
        Me.txtSit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtSit.Location = New System.Drawing.Point(236, 117)
        Me.txtSit.MaxLength = 150
        Me.txtSit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtSit.MEUDecimais = 2
        Me.txtSit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtSit.Name = "txtSit"
        Me.txtSit.PassaFoco = Me.txtCor
        Me.txtSit.Size = New System.Drawing.Size(133, 25)
        Me.txtSit.SizeHeight = 25
        Me.txtSit.TabIndex = 9
        Me.txtSit.UF = Nothing
        Me.txtSit.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtSit.WaterMarkText = "Opcional"
        '
        'txtCor
        '
        Me.txtCor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCor.ArrowPersonalized = False
        Me.txtCor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtCor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCor.Location = New System.Drawing.Point(415, 117)
        Me.txtCor.MaxLength = 150
        Me.txtCor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtCor.MEUDecimais = 2
        Me.txtCor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtCor.Name = "txtCor"
        Me.txtCor.PassaFoco = Me.txtMarca
        Me.txtCor.Size = New System.Drawing.Size(133, 25)
        Me.txtCor.SizeHeight = 25
        Me.txtCor.TabIndex = 10
        Me.txtCor.UF = Nothing
        Me.txtCor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtCor.WaterMarkText = "Opcional"
        '
        'txtMarca
        '
        Me.txtMarca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMarca.ArrowPersonalized = False
        Me.txtMarca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtMarca.BackColor = System.Drawing.SystemColors.Window
        Me.txtMarca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMarca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMarca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMarca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtMarca.Location = New System.Drawing.Point(609, 117)
        Me.txtMarca.MaxLength = 150
        Me.txtMarca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtMarca.MEUDecimais = 2
        Me.txtMarca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMarca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMarca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMarca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtMarca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMarca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.PassaFoco = Me.txtModelo
        Me.txtMarca.Size = New System.Drawing.Size(147, 25)
        Me.txtMarca.SizeHeight = 25
        Me.txtMarca.TabIndex = 11
        Me.txtMarca.UF = Nothing
        Me.txtMarca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMarca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtMarca.WaterMarkText = "Opcional"
        '
        'txtModelo
        '
        Me.txtModelo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtModelo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtModelo.ArrowPersonalized = False
        Me.txtModelo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtModelo.BackColor = System.Drawing.SystemColors.Window
        Me.txtModelo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtModelo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModelo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModelo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtModelo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtModelo.Location = New System.Drawing.Point(828, 117)
        Me.txtModelo.MaxLength = 150
        Me.txtModelo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtModelo.MEUDecimais = 2
        Me.txtModelo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtModelo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtModelo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtModelo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtModelo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtModelo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtModelo.Name = "txtModelo"
        Me.txtModelo.PassaFoco = Me.txtNUmero
        Me.txtModelo.Size = New System.Drawing.Size(235, 25)
        Me.txtModelo.SizeHeight = 25
        Me.txtModelo.TabIndex = 12
        Me.txtModelo.UF = Nothing
        Me.txtModelo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtModelo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtModelo.WaterMarkText = "Opcional"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel13.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel13.Location = New System.Drawing.Point(763, 119)
        Me.MetroLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel13.Name = "MetroLabel13"
        Me.MetroLabel13.Size = New System.Drawing.Size(59, 19)
        Me.MetroLabel13.TabIndex = 77884
        Me.MetroLabel13.Text = "Modelo:"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(403, 79)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(48, 19)
        Me.MetroLabel12.TabIndex = 77882
        Me.MetroLabel12.Text = "Bairro:"
        '
        'txtBairro
        '
        Me.txtBairro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBairro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBairro.ArrowPersonalized = False
        Me.txtBairro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtBairro.BackColor = System.Drawing.SystemColors.Window
        Me.txtBairro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBairro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBairro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtBairro.Location = New System.Drawing.Point(457, 77)
        Me.txtBairro.MaxLength = 150
        Me.txtBairro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtBairro.MEUDecimais = 2
        Me.txtBairro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBairro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBairro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBairro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBairro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBairro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.PassaFoco = Me.txtEndereco
        Me.txtBairro.Size = New System.Drawing.Size(216, 25)
        Me.txtBairro.SizeHeight = 25
        Me.txtBairro.TabIndex = 6
        Me.txtBairro.UF = Nothing
        Me.txtBairro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBairro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtBairro.WaterMarkText = "Opcional"
        '
        'MetroLabel11
        '
        Me.MetroLabel11.AutoSize = True
        Me.MetroLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel11.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel11.Location = New System.Drawing.Point(10, 119)
        Me.MetroLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel11.Name = "MetroLabel11"
        Me.MetroLabel11.Size = New System.Drawing.Size(41, 19)
        Me.MetroLabel11.TabIndex = 77880
        Me.MetroLabel11.Text = "Série:"
        '
        'MetroLabel10
        '
        Me.MetroLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel10.AutoSize = True
        Me.MetroLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel10.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel10.Location = New System.Drawing.Point(763, 45)
        Me.MetroLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel10.Name = "MetroLabel10"
        Me.MetroLabel10.Size = New System.Drawing.Size(51, 19)
        Me.MetroLabel10.TabIndex = 77878
        Me.MetroLabel10.Text = "Chassi:"
        '
        'txtChassi
        '
        Me.txtChassi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChassi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtChassi.ArrowPersonalized = False
        Me.txtChassi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtChassi.BackColor = System.Drawing.SystemColors.Window
        Me.txtChassi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtChassi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChassi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChassi.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtChassi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtChassi.Location = New System.Drawing.Point(820, 43)
        Me.txtChassi.MaxLength = 150
        Me.txtChassi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtChassi.MEUDecimais = 2
        Me.txtChassi.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtChassi.MEULostFocusColor = System.Drawing.Color.White
        Me.txtChassi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtChassi.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtChassi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtChassi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtChassi.Name = "txtChassi"
        Me.txtChassi.PassaFoco = Me.txtUF
        Me.txtChassi.Size = New System.Drawing.Size(243, 25)
        Me.txtChassi.SizeHeight = 25
        Me.txtChassi.TabIndex = 3
        Me.txtChassi.UF = Nothing
        Me.txtChassi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtChassi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtChassi.WaterMarkText = "Opcional"
        '
        'txtUF
        '
        Me.txtUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUF.ArrowPersonalized = False
        Me.txtUF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtUF.BackColor = System.Drawing.Color.Snow
        Me.txtUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtUF.Location = New System.Drawing.Point(45, 77)
        Me.txtUF.MaxLength = 2
        Me.txtUF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtUF.MEUDecimais = 2
        Me.txtUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtUF.Name = "txtUF"
        Me.txtUF.PassaFoco = Me.txtCidade
        Me.txtUF.Size = New System.Drawing.Size(42, 25)
        Me.txtUF.SizeHeight = 25
        Me.txtUF.TabIndex = 4
        Me.txtUF.UF = Nothing
        Me.txtUF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtUF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtUF.WaterMarkText = "Opcional"
        '
        'txtCidade
        '
        Me.txtCidade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidade.ArrowPersonalized = False
        Me.txtCidade.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtCidade.BackColor = System.Drawing.Color.Snow
        Me.txtCidade.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidade.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidade.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCidade.Location = New System.Drawing.Point(153, 77)
        Me.txtCidade.MaxLength = 150
        Me.txtCidade.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtCidade.MEUDecimais = 2
        Me.txtCidade.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidade.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidade.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCidade.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCidade.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCidade.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.PassaFoco = Me.txtBairro
        Me.txtCidade.Size = New System.Drawing.Size(244, 25)
        Me.txtCidade.SizeHeight = 25
        Me.txtCidade.TabIndex = 5
        Me.txtCidade.UF = Nothing
        Me.txtCidade.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCidade.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtCidade.WaterMarkText = "Opcional"
        '
        'MetroLabel9
        '
        Me.MetroLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel9.AutoSize = True
        Me.MetroLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel9.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel9.Location = New System.Drawing.Point(584, 45)
        Me.MetroLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel9.Name = "MetroLabel9"
        Me.MetroLabel9.Size = New System.Drawing.Size(89, 19)
        Me.MetroLabel9.TabIndex = 77876
        Me.MetroLabel9.Text = "Ano/Modelo:"
        '
        'txtAno
        '
        Me.txtAno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAno.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAno.ArrowPersonalized = False
        Me.txtAno.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtAno.BackColor = System.Drawing.SystemColors.Window
        Me.txtAno.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAno.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAno.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtAno.Location = New System.Drawing.Point(679, 43)
        Me.txtAno.MaxLength = 150
        Me.txtAno.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtAno.MEUDecimais = 2
        Me.txtAno.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAno.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAno.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAno.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAno.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAno.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtAno.Name = "txtAno"
        Me.txtAno.PassaFoco = Me.txtChassi
        Me.txtAno.Size = New System.Drawing.Size(77, 25)
        Me.txtAno.SizeHeight = 25
        Me.txtAno.TabIndex = 2
        Me.txtAno.UF = Nothing
        Me.txtAno.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAno.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtAno.WaterMarkText = "Opcional"
        '
        'MetroLabel8
        '
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel8.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel8.Location = New System.Drawing.Point(554, 119)
        Me.MetroLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(50, 19)
        Me.MetroLabel8.TabIndex = 77874
        Me.MetroLabel8.Text = "Marca:"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel6.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel6.Location = New System.Drawing.Point(375, 119)
        Me.MetroLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(34, 19)
        Me.MetroLabel6.TabIndex = 77872
        Me.MetroLabel6.Text = "Cor:"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel5.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel5.Location = New System.Drawing.Point(167, 119)
        Me.MetroLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(63, 19)
        Me.MetroLabel5.TabIndex = 77870
        Me.MetroLabel5.Text = "Situação:"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel4.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel4.Location = New System.Drawing.Point(93, 79)
        Me.MetroLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel4.TabIndex = 77868
        Me.MetroLabel4.Text = "Cidade:"
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblUF.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.lblUF.ForeColor = System.Drawing.Color.Navy
        Me.lblUF.Location = New System.Drawing.Point(10, 79)
        Me.lblUF.Margin = New System.Windows.Forms.Padding(3)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Size = New System.Drawing.Size(29, 19)
        Me.lblUF.TabIndex = 77865
        Me.lblUF.Text = "UF:"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel2.Location = New System.Drawing.Point(10, 45)
        Me.MetroLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(74, 19)
        Me.MetroLabel2.TabIndex = 77864
        Me.MetroLabel2.Text = "Placa / ID :"
        '
        'txtPlaca
        '
        Me.txtPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPlaca.ArrowPersonalized = False
        Me.txtPlaca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtPlaca.BackColor = System.Drawing.Color.Snow
        Me.txtPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlaca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPlaca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtPlaca.Location = New System.Drawing.Point(86, 43)
        Me.txtPlaca.MaxLength = 7
        Me.txtPlaca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtPlaca.MEUDecimais = 2
        Me.txtPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPlaca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPlaca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPlaca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPlaca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.PassaFoco = Me.txtNVeic
        Me.txtPlaca.Size = New System.Drawing.Size(75, 25)
        Me.txtPlaca.SizeHeight = 25
        Me.txtPlaca.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtPlaca, "Se o Bem for um veículo coloque a placa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "caso contrário coloque " &
        "qualquer IDENTIFICADOR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "como um código para o BEM." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LEMBRE-SE d" &
        "e respeitar a quantidade mínima de 7 CARACTERES")
        Me.txtPlaca.UF = Nothing
        Me.txtPlaca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPlaca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtPlaca.WaterMarkText = "Obrigat."
        '
        'txtNVeic
        '
        Me.txtNVeic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNVeic.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNVeic.ArrowPersonalized = False
        Me.txtNVeic.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.esANormal
        Me.txtNVeic.BackColor = System.Drawing.Color.Snow
        Me.txtNVeic.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNVeic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNVeic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNVeic.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNVeic.Location = New System.Drawing.Point(236, 43)
        Me.txtNVeic.MaxLength = 150
        Me.txtNVeic.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtNVeic.MEUDecimais = 2
        Me.txtNVeic.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNVeic.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNVeic.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNVeic.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNVeic.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNVeic.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.SomenteLetra
        Me.txtNVeic.Name = "txtNVeic"
        Me.txtNVeic.PassaFoco = Me.txtAno
        Me.txtNVeic.Size = New System.Drawing.Size(342, 25)
        Me.txtNVeic.SizeHeight = 25
        Me.txtNVeic.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtNVeic, "Se o Bem for um veículo coloque o NOME do veículo ex: GOL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "caso co" &
        "ntrário coloque qualquer IDENTIFICADOR como ex: IMPRESSORA MATRICIAL LX300" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtNVeic.UF = Nothing
        Me.txtNVeic.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNVeic.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Atras
        Me.txtNVeic.WaterMarkText = "Campo Obrigatório"
        '
        'MetroLabel29
        '
        Me.MetroLabel29.AutoSize = True
        Me.MetroLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel29.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel29.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel29.Location = New System.Drawing.Point(160, 45)
        Me.MetroLabel29.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel29.Name = "MetroLabel29"
        Me.MetroLabel29.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel29.TabIndex = 77862
        Me.MetroLabel29.Text = "Descrição:"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(8, 10)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(155, 19)
        Me.MetroLabel7.TabIndex = 77861
        Me.MetroLabel7.Text = "Dados do Veículo / Bem"
        '
        'lblCVeic
        '
        Me.lblCVeic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCVeic.AutoSize = True
        Me.lblCVeic.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCVeic.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Regular
        Me.lblCVeic.ForeColor = System.Drawing.Color.Red
        Me.lblCVeic.Location = New System.Drawing.Point(818, 10)
        Me.lblCVeic.Name = "lblCVeic"
        Me.lblCVeic.Size = New System.Drawing.Size(245, 19)
        Me.lblCVeic.TabIndex = 77857
        Me.lblCVeic.Text = "Veículo/Bem do Cliente Código :00000"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 605)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1091, 28)
        Me.SolarPanel1.TabIndex = 25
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1091, 42)
        Me.SolarBarraMenu.TabIndex = 24
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(733, 36)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Veículos / Bens de Clientes"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarPanel2.Location = New System.Drawing.Point(1034, 9)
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
        Me.NsControlButton2.TabIndex = 78135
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
        Me.NsControlButton1.TabIndex = 78134
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.VeiculoCliente128Branco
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
        Me.lblLeft.Size = New System.Drawing.Size(4, 563)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1087, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 563)
        Me.Label1.TabIndex = 78179
        '
        'frmVeiculoCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1091, 633)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.tabVeiculos)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmVeiculoCliente"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Veículos de Clientes"
        Me.tabVeiculos.ResumeLayout(False)
        Me.tabRelacao.ResumeLayout(False)
        Me.MetroPanel1.ResumeLayout(False)
        Me.MetroPanel1.PerformLayout()
        Me.MetroPanel4.ResumeLayout(False)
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
