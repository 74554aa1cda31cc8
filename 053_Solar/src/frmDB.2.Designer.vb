Partial Class frmDB
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDB))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTT = New Solar.Core.SolarTextBox_()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtFamiliaADA = New Solar.Core.SolarTextBox_()
        Me.txtObsADA = New Solar.Core.SolarTextBox_()
        Me.btnAddAD = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picLogoFilha = New System.Windows.Forms.PictureBox()
        Me.picLogoEmpresa = New System.Windows.Forms.PictureBox()
        Me.lblPesquisa = New System.Windows.Forms.Label()
        Me.lblLancamento = New System.Windows.Forms.Label()
        Me.lblCadAldeao = New System.Windows.Forms.Label()
        Me.lblCadAldeia = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.txtObsAldeia = New Solar.Core.SolarTextBox_()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.gbPesquisa = New RoundPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optFamilia = New System.Windows.Forms.RadioButton()
        Me.optAldeia = New System.Windows.Forms.RadioButton()
        Me.optAldeao = New System.Windows.Forms.RadioButton()
        Me.txtPeriodoBUSCA = New Solar.Core.SolarComboBox_()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dvLancamentos = New System.Windows.Forms.DataGridView()
        Me._id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._id_aldeia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._id_aldeao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._emissao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._periodo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._nomealdeia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._nomealdeao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.gbBuscarAldeia = New RoundPanel()
        Me.lblMensagemBuscaAldeia = New System.Windows.Forms.Button()
        Me.txtBuscaAldeia = New Solar.Core.SolarTextBox_()
        Me.lstBuscaAldeia = New System.Windows.Forms.ListBox()
        Me.lblCloseBuscarAldeia = New System.Windows.Forms.Label()
        Me.gbBuscarAldeao = New RoundPanel()
        Me.lblMensagemBuscaAldeao = New System.Windows.Forms.Button()
        Me.txtBuscaAldeao = New Solar.Core.SolarTextBox_()
        Me.lstBuscaAldeao = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gbCadAldeoes = New RoundPanel()
        Me.TabAldeao = New System.Windows.Forms.TabControl()
        Me.TabAldeoes = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtPesquisaALDEAO = New Solar.Core.SolarTextBox_()
        Me.lblMensagemADA = New System.Windows.Forms.Button()
        Me.lstResultadoADA = New System.Windows.Forms.ListBox()
        Me.TabDadosAldeoes = New System.Windows.Forms.TabPage()
        Me.dtNascimentoADA = New System.Windows.Forms.DateTimePicker()
        Me.cboDesligamentoADA = New Solar.Core.SolarComboBox_()
        Me.txtAGCCBCOADA = New Solar.Core.SolarTextBox_()
        Me.txtRGADA = New Solar.Core.SolarTextBox_()
        Me.txtCPFADA = New Solar.Core.SolarTextBox_()
        Me.cboSexoADA = New Solar.Core.SolarComboBox_()
        Me.cboParceiroADA = New Solar.Core.SolarComboBox_()
        Me.txtNomeAldeaoADA = New Solar.Core.SolarTextBox_()
        Me.btnLimparADA = New System.Windows.Forms.Button()
        Me.btnExxcluirADA = New System.Windows.Forms.Button()
        Me.btnNovoADA = New System.Windows.Forms.Button()
        Me.txtAldeiaADA = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.lblIDADA = New Solar.Core.SolarLabel()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.picLogoTela = New System.Windows.Forms.PictureBox()
        Me.pnControl = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.gbLancamento = New RoundPanel()
        Me.TabLancamento = New System.Windows.Forms.TabControl()
        Me.TabLancamentos = New System.Windows.Forms.TabPage()
        Me.txtPesquisaALDEAOalc = New Solar.Core.SolarTextBox_()
        Me.lblMensagemALC = New System.Windows.Forms.Button()
        Me.lstResultadoALC = New System.Windows.Forms.ListBox()
        Me.TabDados = New System.Windows.Forms.TabPage()
        Me.lblIDALC = New Solar.Core.SolarLabel()
        Me.btnLimparALC = New System.Windows.Forms.Button()
        Me.btnexcluirALC = New System.Windows.Forms.Button()
        Me.btnnovoALC = New System.Windows.Forms.Button()
        Me.txtobsALC = New Solar.Core.SolarTextBox_()
        Me.txtValorALC = New Solar.Core.SolarTextBox_()
        Me.dtLancamentoALC = New System.Windows.Forms.DateTimePicker()
        Me.txtPeriodoALC = New Solar.Core.SolarComboBox_()
        Me.txtAldeaoALC = New Solar.Core.SolarTextBox_()
        Me.txtAldeiaALC = New Solar.Core.SolarTextBox_()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbCadAldeia = New RoundPanel()
        Me.lblCloseCadAldeia = New System.Windows.Forms.Label()
        Me.TabAldeias = New System.Windows.Forms.TabControl()
        Me.TabRelacaoAldeias = New System.Windows.Forms.TabPage()
        Me.lblMensagemALdeia = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.TabCadAldeia = New System.Windows.Forms.TabPage()
        Me.lblIDAldeia = New Solar.Core.SolarLabel()
        Me.btnLimparAD = New System.Windows.Forms.Button()
        Me.btnExcluirAD = New System.Windows.Forms.Button()
        Me.btnNovoAD = New System.Windows.Forms.Button()
        Me.txtNomeAldeia = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.lblTotalAldeias = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblTotalPago = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblTotalAldeoes = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.shapeAldeoes = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.DtChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsCaminhos = New Solar.dsCaminhos()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.optNomeAldeao = New System.Windows.Forms.RadioButton()
        Me.optNomeAldeia = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoFilha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPesquisa.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvLancamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBuscarAldeia.SuspendLayout()
        Me.gbBuscarAldeao.SuspendLayout()
        Me.gbCadAldeoes.SuspendLayout()
        Me.TabAldeao.SuspendLayout()
        Me.TabAldeoes.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDadosAldeoes.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnControl.SuspendLayout()
        Me.gbLancamento.SuspendLayout()
        Me.TabLancamento.SuspendLayout()
        Me.TabLancamentos.SuspendLayout()
        Me.TabDados.SuspendLayout()
        Me.gbCadAldeia.SuspendLayout()
        Me.TabAldeias.SuspendLayout()
        Me.TabRelacaoAldeias.SuspendLayout()
        Me.TabCadAldeia.SuspendLayout()
        CType(Me.DtChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCaminhos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(885, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 456)
        Me.lblRight.TabIndex = 78185
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(151, 456)
        Me.lblLeft.TabIndex = 78184
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 498)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(889, 35)
        Me.Label1.TabIndex = 78183
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtTT
        '
        Me.txtTT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTT.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTT.ArrowPersonalized = False
        Me.txtTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtTT.BackColor = System.Drawing.Color.LightGreen
        Me.txtTT.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTT.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Huge
        Me.txtTT.Location = New System.Drawing.Point(-182, 424)
        Me.txtTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Liberado
        Me.txtTT.MEUDecimais = 2
        Me.txtTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtTT.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Valor
        Me.txtTT.Name = "txtTT"
        Me.txtTT.PassaFoco = Nothing
        Me.txtTT.Size = New System.Drawing.Size(225, 43)
        Me.txtTT.SizeHeight = 25
        Me.txtTT.TabIndex = 78247
        Me.txtTT.Text = "0,00"
        Me.txtTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTT, "Soma total dos Pagamentos")
        Me.txtTT.UF = Nothing
        Me.txtTT.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtTT.WaterMarkText = "Obrigatório"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(155, 251)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 78045
        Me.Button1.Tag = "a"
        Me.Button1.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Button1, "Cadastrar Motivos de Desligamento")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtFamiliaADA
        '
        Me.txtFamiliaADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFamiliaADA.ArrowPersonalized = False
        Me.txtFamiliaADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtFamiliaADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtFamiliaADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFamiliaADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFamiliaADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFamiliaADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFamiliaADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtFamiliaADA.Location = New System.Drawing.Point(31, 307)
        Me.txtFamiliaADA.MaxLength = 88888
        Me.txtFamiliaADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtFamiliaADA.MEUDecimais = 2
        Me.txtFamiliaADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtFamiliaADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtFamiliaADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtFamiliaADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFamiliaADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFamiliaADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtFamiliaADA.Name = "txtFamiliaADA"
        Me.txtFamiliaADA.PassaFoco = Me.txtObsADA
        Me.txtFamiliaADA.Size = New System.Drawing.Size(155, 25)
        Me.txtFamiliaADA.SizeHeight = 25
        Me.txtFamiliaADA.TabIndex = 10008
        Me.ToolTip1.SetToolTip(Me.txtFamiliaADA, "É de qual família o Aldeão é parte. ")
        Me.txtFamiliaADA.UF = Nothing
        Me.txtFamiliaADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFamiliaADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtFamiliaADA.WaterMarkText = "Opcional"
        '
        'txtObsADA
        '
        Me.txtObsADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsADA.ArrowPersonalized = False
        Me.txtObsADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtObsADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObsADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObsADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtObsADA.Location = New System.Drawing.Point(192, 251)
        Me.txtObsADA.MaxLength = 88888
        Me.txtObsADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtObsADA.MEUDecimais = 2
        Me.txtObsADA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsADA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtObsADA.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtObsADA.Multiline = True
        Me.txtObsADA.Name = "txtObsADA"
        Me.txtObsADA.PassaFoco = Nothing
        Me.txtObsADA.Size = New System.Drawing.Size(336, 81)
        Me.txtObsADA.SizeHeight = 25
        Me.txtObsADA.TabIndex = 10009
        Me.txtObsADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtObsADA, "Aqui inclua qualquer tipo de observação incluindo as de desligamento caso exista.")
        Me.txtObsADA.UF = Nothing
        Me.txtObsADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObsADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtObsADA.WaterMarkText = "Opcional"
        '
        'btnAddAD
        '
        Me.btnAddAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAD.Location = New System.Drawing.Point(503, 39)
        Me.btnAddAD.Name = "btnAddAD"
        Me.btnAddAD.Size = New System.Drawing.Size(25, 25)
        Me.btnAddAD.TabIndex = 78026
        Me.btnAddAD.Tag = "a"
        Me.btnAddAD.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAddAD, "Cadastrar Aldeia")
        Me.btnAddAD.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(191, 165)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 25)
        Me.Button5.TabIndex = 78048
        Me.Button5.Tag = "a"
        Me.Button5.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Button5, "Cadastrar Motivos de Desligamento")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(483, 396)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(69, 71)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 78249
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Clique para imprimir o Recibo.")
        '
        'picLogoFilha
        '
        Me.picLogoFilha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogoFilha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoFilha.Location = New System.Drawing.Point(703, 409)
        Me.picLogoFilha.Name = "picLogoFilha"
        Me.picLogoFilha.Size = New System.Drawing.Size(171, 82)
        Me.picLogoFilha.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogoFilha.TabIndex = 78205
        Me.picLogoFilha.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLogoFilha, "Clique nesta Imagem para abrir um Ticket de Suporte ao Sistema.")
        '
        'picLogoEmpresa
        '
        Me.picLogoEmpresa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picLogoEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoEmpresa.Location = New System.Drawing.Point(157, 409)
        Me.picLogoEmpresa.Name = "picLogoEmpresa"
        Me.picLogoEmpresa.Size = New System.Drawing.Size(171, 82)
        Me.picLogoEmpresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogoEmpresa.TabIndex = 78204
        Me.picLogoEmpresa.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLogoEmpresa, "Clique nesta Imagem para abrir um Ticket de Suporte ao Sistema.")
        '
        'lblPesquisa
        '
        Me.lblPesquisa.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblPesquisa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPesquisa.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblPesquisa.ForeColor = System.Drawing.Color.White
        Me.lblPesquisa.Image = CType(resources.GetObject("lblPesquisa.Image"), System.Drawing.Image)
        Me.lblPesquisa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPesquisa.Location = New System.Drawing.Point(0, 186)
        Me.lblPesquisa.Name = "lblPesquisa"
        Me.lblPesquisa.Size = New System.Drawing.Size(151, 45)
        Me.lblPesquisa.TabIndex = 78190
        Me.lblPesquisa.Tag = "a"
        Me.lblPesquisa.Text = "Pesquisa e " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Impressão"
        Me.lblPesquisa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPesquisa, "Pesquisa e Impressão")
        '
        'lblLancamento
        '
        Me.lblLancamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblLancamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLancamento.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblLancamento.ForeColor = System.Drawing.Color.White
        Me.lblLancamento.Image = CType(resources.GetObject("lblLancamento.Image"), System.Drawing.Image)
        Me.lblLancamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLancamento.Location = New System.Drawing.Point(0, 139)
        Me.lblLancamento.Name = "lblLancamento"
        Me.lblLancamento.Size = New System.Drawing.Size(151, 45)
        Me.lblLancamento.TabIndex = 78189
        Me.lblLancamento.Tag = "a"
        Me.lblLancamento.Text = "Lançamentos"
        Me.lblLancamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblLancamento, "Lançamentos")
        '
        'lblCadAldeao
        '
        Me.lblCadAldeao.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblCadAldeao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCadAldeao.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCadAldeao.ForeColor = System.Drawing.Color.White
        Me.lblCadAldeao.Image = CType(resources.GetObject("lblCadAldeao.Image"), System.Drawing.Image)
        Me.lblCadAldeao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCadAldeao.Location = New System.Drawing.Point(0, 92)
        Me.lblCadAldeao.Name = "lblCadAldeao"
        Me.lblCadAldeao.Size = New System.Drawing.Size(151, 45)
        Me.lblCadAldeao.TabIndex = 78188
        Me.lblCadAldeao.Tag = "a"
        Me.lblCadAldeao.Text = "Cadastrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aldeões"
        Me.lblCadAldeao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCadAldeao, "Cadastro de Aldeões")
        '
        'lblCadAldeia
        '
        Me.lblCadAldeia.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblCadAldeia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCadAldeia.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCadAldeia.ForeColor = System.Drawing.Color.White
        Me.lblCadAldeia.Image = CType(resources.GetObject("lblCadAldeia.Image"), System.Drawing.Image)
        Me.lblCadAldeia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCadAldeia.Location = New System.Drawing.Point(0, 45)
        Me.lblCadAldeia.Name = "lblCadAldeia"
        Me.lblCadAldeia.Size = New System.Drawing.Size(151, 45)
        Me.lblCadAldeia.TabIndex = 78187
        Me.lblCadAldeia.Tag = "a"
        Me.lblCadAldeia.Text = "Cadastrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aldeias"
        Me.lblCadAldeia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCadAldeia, "Cadastro de Aldeias")
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(306, 272)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(47, 49)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox22.TabIndex = 78055
        Me.PictureBox22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox22, "Clique para imprimir o Recibo.")
        '
        'txtObsAldeia
        '
        Me.txtObsAldeia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsAldeia.ArrowPersonalized = False
        Me.txtObsAldeia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtObsAldeia.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsAldeia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObsAldeia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObsAldeia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsAldeia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsAldeia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtObsAldeia.Location = New System.Drawing.Point(31, 145)
        Me.txtObsAldeia.MaxLength = 88888
        Me.txtObsAldeia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtObsAldeia.MEUDecimais = 2
        Me.txtObsAldeia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsAldeia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsAldeia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtObsAldeia.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsAldeia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsAldeia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtObsAldeia.Multiline = True
        Me.txtObsAldeia.Name = "txtObsAldeia"
        Me.txtObsAldeia.PassaFoco = Nothing
        Me.txtObsAldeia.Size = New System.Drawing.Size(378, 42)
        Me.txtObsAldeia.SizeHeight = 25
        Me.txtObsAldeia.TabIndex = 8889
        Me.txtObsAldeia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtObsAldeia, "Use o LITERAL " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cacique : Nome do Cacique" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A palavra Cacique seguida de um espaç" & _
        "o e dois pontos : e o nome do cacique apos outro espaço" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "neste" & _
        " campo pra apontar o nome do cacique da aldeia." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtObsAldeia.UF = Nothing
        Me.txtObsAldeia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObsAldeia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtObsAldeia.WaterMarkText = "Opcional"
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -1
        Me.LineShape1.X2 = 803
        Me.LineShape1.Y1 = 376
        Me.LineShape1.Y2 = 376
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.RectangleShape1.CornerRadius = 2
        Me.RectangleShape1.FillColor = System.Drawing.SystemColors.AppWorkspace
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 20)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(808, 84)
        '
        'gbPesquisa
        '
        Me.gbPesquisa.BackColor = System.Drawing.Color.Transparent
        Me.gbPesquisa.Controls.Add(Me.PictureBox2)
        Me.gbPesquisa.Controls.Add(Me.txtTT)
        Me.gbPesquisa.Controls.Add(Me.Label9)
        Me.gbPesquisa.Controls.Add(Me.lblResult)
        Me.gbPesquisa.Controls.Add(Me.lblMensagem)
        Me.gbPesquisa.Controls.Add(Me.optObs)
        Me.gbPesquisa.Controls.Add(Me.optValor)
        Me.gbPesquisa.Controls.Add(Me.optFamilia)
        Me.gbPesquisa.Controls.Add(Me.optAldeia)
        Me.gbPesquisa.Controls.Add(Me.optAldeao)
        Me.gbPesquisa.Controls.Add(Me.txtPeriodoBUSCA)
        Me.gbPesquisa.Controls.Add(Me.Label7)
        Me.gbPesquisa.Controls.Add(Me.txtParametro)
        Me.gbPesquisa.Controls.Add(Me.Label17)
        Me.gbPesquisa.Controls.Add(Me.dtFim)
        Me.gbPesquisa.Controls.Add(Me.Label6)
        Me.gbPesquisa.Controls.Add(Me.dtInicio)
        Me.gbPesquisa.Controls.Add(Me.PictureBox1)
        Me.gbPesquisa.Controls.Add(Me.dvLancamentos)
        Me.gbPesquisa.Controls.Add(Me.Label5)
        Me.gbPesquisa.Controls.Add(Me.ShapeContainer1)
        Me.gbPesquisa.Location = New System.Drawing.Point(38, 464)
        Me.gbPesquisa.Name = "gbPesquisa"
        Me.gbPesquisa.Radious = 25
        Me.gbPesquisa.Size = New System.Drawing.Size(60, 57)
        Me.gbPesquisa.TabIndex = 78196
        Me.gbPesquisa.TabStop = False
        Me.gbPesquisa.Tag = "a"
        Me.gbPesquisa.Text = "Pesquisa e Impressão"
        Me.gbPesquisa.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbPesquisa.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbPesquisa.TitleForeColor = System.Drawing.Color.White
        Me.gbPesquisa.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbPesquisa.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(-182, 396)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 25)
        Me.Label9.TabIndex = 78248
        Me.Label9.Text = "Total Pago"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.lblResult.Location = New System.Drawing.Point(6, 451)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(185, 16)
        Me.lblResult.TabIndex = 78207
        Me.lblResult.Text = "Registros encontrados : 0"
        '
        'lblMensagem
        '
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(222, 219)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(360, 90)
        Me.lblMensagem.TabIndex = 78206
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'optObs
        '
        Me.optObs.AutoSize = True
        Me.optObs.Location = New System.Drawing.Point(439, 69)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(83, 17)
        Me.optObs.TabIndex = 78205
        Me.optObs.Text = "Observação"
        Me.optObs.UseVisualStyleBackColor = True
        '
        'optValor
        '
        Me.optValor.AutoSize = True
        Me.optValor.Location = New System.Drawing.Point(388, 69)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(49, 17)
        Me.optValor.TabIndex = 78204
        Me.optValor.Text = "Valor"
        Me.optValor.UseVisualStyleBackColor = True
        '
        'optFamilia
        '
        Me.optFamilia.AutoSize = True
        Me.optFamilia.Location = New System.Drawing.Point(332, 69)
        Me.optFamilia.Name = "optFamilia"
        Me.optFamilia.Size = New System.Drawing.Size(59, 17)
        Me.optFamilia.TabIndex = 78203
        Me.optFamilia.Text = "Família"
        Me.optFamilia.UseVisualStyleBackColor = True
        '
        'optAldeia
        '
        Me.optAldeia.AutoSize = True
        Me.optAldeia.Location = New System.Drawing.Point(277, 69)
        Me.optAldeia.Name = "optAldeia"
        Me.optAldeia.Size = New System.Drawing.Size(54, 17)
        Me.optAldeia.TabIndex = 78202
        Me.optAldeia.Text = "Aldeia"
        Me.optAldeia.UseVisualStyleBackColor = True
        '
        'optAldeao
        '
        Me.optAldeao.AutoSize = True
        Me.optAldeao.Checked = True
        Me.optAldeao.Location = New System.Drawing.Point(222, 69)
        Me.optAldeao.Name = "optAldeao"
        Me.optAldeao.Size = New System.Drawing.Size(58, 17)
        Me.optAldeao.TabIndex = 78201
        Me.optAldeao.TabStop = True
        Me.optAldeao.Text = "Aldeão"
        Me.optAldeao.UseVisualStyleBackColor = True
        '
        'txtPeriodoBUSCA
        '
        Me.txtPeriodoBUSCA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPeriodoBUSCA.ArrowPersonalized = False
        Me.txtPeriodoBUSCA.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.txtPeriodoBUSCA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPeriodoBUSCA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPeriodoBUSCA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtPeriodoBUSCA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtPeriodoBUSCA.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtPeriodoBUSCA.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.txtPeriodoBUSCA.FormattingEnabled = True
        Me.txtPeriodoBUSCA.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtPeriodoBUSCA.ItemHeight = 20
        Me.txtPeriodoBUSCA.Items.AddRange(New Object() {"Nome do Fornecedor", "Código do Fornecedor", "CPF/CNPJ do Fornecedor", "I.E do Fornecedor", "Conta Gerencial", "Nosso Número (Boleto)", "Documento Interno", "Saldo", "Valor"})
        Me.txtPeriodoBUSCA.Location = New System.Drawing.Point(529, 90)
        Me.txtPeriodoBUSCA.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPeriodoBUSCA.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPeriodoBUSCA.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPeriodoBUSCA.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPeriodoBUSCA.MEUWatermark = "Opcional"
        Me.txtPeriodoBUSCA.Name = "txtPeriodoBUSCA"
        Me.txtPeriodoBUSCA.PassaFoco = Nothing
        Me.txtPeriodoBUSCA.Size = New System.Drawing.Size(258, 28)
        Me.txtPeriodoBUSCA.SizeHeight = 25
        Me.txtPeriodoBUSCA.TabIndex = 78197
        Me.txtPeriodoBUSCA.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPeriodoBUSCA.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Bloqueado
        Me.txtPeriodoBUSCA.WaterMarkText = "Opcional"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(526, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 16)
        Me.Label7.TabIndex = 78198
        Me.Label7.Text = "Filtrar por"
        '
        'txtParametro
        '
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtParametro.Location = New System.Drawing.Point(222, 91)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(300, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 78197
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(219, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(141, 16)
        Me.Label17.TabIndex = 78198
        Me.Label17.Text = "Critério para Busca"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.NoArrow
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tall
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(107, 93)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(109, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 78198
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(106, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 16)
        Me.Label6.TabIndex = 78200
        Me.Label6.Text = "O Período ..."
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.NoArrow
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tall
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(107, 62)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(109, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 78197
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 78)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 78018
        Me.PictureBox1.TabStop = False
        '
        'dvLancamentos
        '
        Me.dvLancamentos.AllowUserToAddRows = False
        Me.dvLancamentos.AllowUserToDeleteRows = False
        Me.dvLancamentos.AllowUserToResizeRows = False
        Me.dvLancamentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvLancamentos.BackgroundColor = System.Drawing.Color.White
        Me.dvLancamentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvLancamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(97, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvLancamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvLancamentos.ColumnHeadersHeight = 40
        Me.dvLancamentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._id, Me._id_aldeia, Me._id_aldeao, Me._emissao, Me._periodo, Me._nomealdeia, Me._nomealdeao, Me.Valor, Me._obs, Me._familia})
        Me.dvLancamentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvLancamentos.EnableHeadersVisualStyles = False
        Me.dvLancamentos.GridColor = System.Drawing.Color.White
        Me.dvLancamentos.Location = New System.Drawing.Point(3, 122)
        Me.dvLancamentos.MultiSelect = False
        Me.dvLancamentos.Name = "dvLancamentos"
        Me.dvLancamentos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvLancamentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvLancamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvLancamentos.Size = New System.Drawing.Size(810, 268)
        Me.dvLancamentos.TabIndex = 78016
        '
        '_id
        '
        Me._id.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me._id.DataPropertyName = "id"
        Me._id.HeaderText = "ID"
        Me._id.Name = "_id"
        Me._id.ReadOnly = True
        Me._id.Width = 50
        '
        '_id_aldeia
        '
        Me._id_aldeia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me._id_aldeia.DataPropertyName = "id_aldeia"
        Me._id_aldeia.HeaderText = "id aldeia"
        Me._id_aldeia.Name = "_id_aldeia"
        Me._id_aldeia.ReadOnly = True
        Me._id_aldeia.Visible = False
        Me._id_aldeia.Width = 120
        '
        '_id_aldeao
        '
        Me._id_aldeao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me._id_aldeao.DataPropertyName = "id_aldeao"
        Me._id_aldeao.HeaderText = "id aldeao"
        Me._id_aldeao.Name = "_id_aldeao"
        Me._id_aldeao.ReadOnly = True
        Me._id_aldeao.Visible = False
        Me._id_aldeao.Width = 120
        '
        '_emissao
        '
        Me._emissao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me._emissao.DataPropertyName = "emissao"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me._emissao.DefaultCellStyle = DataGridViewCellStyle3
        Me._emissao.HeaderText = "Emissão"
        Me._emissao.Name = "_emissao"
        Me._emissao.ReadOnly = True
        Me._emissao.Width = 90
        '
        '_periodo
        '
        Me._periodo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me._periodo.DataPropertyName = "periodo"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.NullValue = Nothing
        Me._periodo.DefaultCellStyle = DataGridViewCellStyle4
        Me._periodo.HeaderText = "Período"
        Me._periodo.Name = "_periodo"
        Me._periodo.ReadOnly = True
        Me._periodo.Width = 130
        '
        '_nomealdeia
        '
        Me._nomealdeia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._nomealdeia.DataPropertyName = "nomealdeia"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.NullValue = Nothing
        Me._nomealdeia.DefaultCellStyle = DataGridViewCellStyle5
        Me._nomealdeia.HeaderText = "Aldeia"
        Me._nomealdeia.Name = "_nomealdeia"
        Me._nomealdeia.ReadOnly = True
        '
        '_nomealdeao
        '
        Me._nomealdeao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._nomealdeao.DataPropertyName = "nomealdeao"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.NullValue = Nothing
        Me._nomealdeao.DefaultCellStyle = DataGridViewCellStyle6
        Me._nomealdeao.HeaderText = "Aldeão"
        Me._nomealdeao.Name = "_nomealdeao"
        Me._nomealdeao.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle7
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 110
        '
        '_obs
        '
        Me._obs.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._obs.DataPropertyName = "obs"
        Me._obs.HeaderText = "obs"
        Me._obs.Name = "_obs"
        Me._obs.ReadOnly = True
        Me._obs.Visible = False
        '
        '_familia
        '
        Me._familia.DataPropertyName = "familia"
        Me._familia.HeaderText = "_familia"
        Me._familia.Name = "_familia"
        Me._familia.ReadOnly = True
        Me._familia.Visible = False
        Me._familia.Width = 67
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.Location = New System.Drawing.Point(25, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 28)
        Me.Label5.TabIndex = 0
        Me.Label5.Tag = "b"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(54, 38)
        Me.ShapeContainer1.TabIndex = 78017
        Me.ShapeContainer1.TabStop = False
        '
        'gbBuscarAldeia
        '
        Me.gbBuscarAldeia.BackColor = System.Drawing.Color.Transparent
        Me.gbBuscarAldeia.Controls.Add(Me.lblMensagemBuscaAldeia)
        Me.gbBuscarAldeia.Controls.Add(Me.txtBuscaAldeia)
        Me.gbBuscarAldeia.Controls.Add(Me.lstBuscaAldeia)
        Me.gbBuscarAldeia.Controls.Add(Me.lblCloseBuscarAldeia)
        Me.gbBuscarAldeia.Location = New System.Drawing.Point(754, 400)
        Me.gbBuscarAldeia.Name = "gbBuscarAldeia"
        Me.gbBuscarAldeia.Radious = 25
        Me.gbBuscarAldeia.Size = New System.Drawing.Size(127, 83)
        Me.gbBuscarAldeia.TabIndex = 78193
        Me.gbBuscarAldeia.TabStop = False
        Me.gbBuscarAldeia.Tag = "a"
        Me.gbBuscarAldeia.Text = "Buscar por Aldeias"
        Me.gbBuscarAldeia.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbBuscarAldeia.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbBuscarAldeia.TitleForeColor = System.Drawing.Color.White
        Me.gbBuscarAldeia.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbBuscarAldeia.Visible = False
        '
        'lblMensagemBuscaAldeia
        '
        Me.lblMensagemBuscaAldeia.BackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeia.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeia.FlatAppearance.BorderSize = 0
        Me.lblMensagemBuscaAldeia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemBuscaAldeia.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemBuscaAldeia.Image = CType(resources.GetObject("lblMensagemBuscaAldeia.Image"), System.Drawing.Image)
        Me.lblMensagemBuscaAldeia.Location = New System.Drawing.Point(73, 132)
        Me.lblMensagemBuscaAldeia.Name = "lblMensagemBuscaAldeia"
        Me.lblMensagemBuscaAldeia.Size = New System.Drawing.Size(272, 97)
        Me.lblMensagemBuscaAldeia.TabIndex = 77954
        Me.lblMensagemBuscaAldeia.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemBuscaAldeia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemBuscaAldeia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemBuscaAldeia.UseVisualStyleBackColor = False
        Me.lblMensagemBuscaAldeia.Visible = False
        '
        'txtBuscaAldeia
        '
        Me.txtBuscaAldeia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBuscaAldeia.ArrowPersonalized = False
        Me.txtBuscaAldeia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtBuscaAldeia.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscaAldeia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBuscaAldeia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuscaAldeia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBuscaAldeia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBuscaAldeia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtBuscaAldeia.Location = New System.Drawing.Point(6, 37)
        Me.txtBuscaAldeia.MaxLength = 88888
        Me.txtBuscaAldeia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtBuscaAldeia.MEUDecimais = 2
        Me.txtBuscaAldeia.MEUFocusColor = System.Drawing.Color.White
        Me.txtBuscaAldeia.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtBuscaAldeia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtBuscaAldeia.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBuscaAldeia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBuscaAldeia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtBuscaAldeia.Name = "txtBuscaAldeia"
        Me.txtBuscaAldeia.PassaFoco = Nothing
        Me.txtBuscaAldeia.Size = New System.Drawing.Size(422, 25)
        Me.txtBuscaAldeia.SizeHeight = 25
        Me.txtBuscaAldeia.TabIndex = 77953
        Me.txtBuscaAldeia.UF = Nothing
        Me.txtBuscaAldeia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBuscaAldeia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtBuscaAldeia.WaterMarkText = "Informe o nome da ALDEIA"
        '
        'lstBuscaAldeia
        '
        Me.lstBuscaAldeia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBuscaAldeia.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBuscaAldeia.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstBuscaAldeia.FormattingEnabled = True
        Me.lstBuscaAldeia.ItemHeight = 18
        Me.lstBuscaAldeia.Location = New System.Drawing.Point(6, 68)
        Me.lstBuscaAldeia.Name = "lstBuscaAldeia"
        Me.lstBuscaAldeia.Size = New System.Drawing.Size(422, 254)
        Me.lstBuscaAldeia.TabIndex = 77952
        '
        'lblCloseBuscarAldeia
        '
        Me.lblCloseBuscarAldeia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCloseBuscarAldeia.Image = CType(resources.GetObject("lblCloseBuscarAldeia.Image"), System.Drawing.Image)
        Me.lblCloseBuscarAldeia.Location = New System.Drawing.Point(92, 2)
        Me.lblCloseBuscarAldeia.Name = "lblCloseBuscarAldeia"
        Me.lblCloseBuscarAldeia.Size = New System.Drawing.Size(30, 28)
        Me.lblCloseBuscarAldeia.TabIndex = 0
        Me.lblCloseBuscarAldeia.Tag = "b"
        '
        'gbBuscarAldeao
        '
        Me.gbBuscarAldeao.BackColor = System.Drawing.Color.Transparent
        Me.gbBuscarAldeao.Controls.Add(Me.lblMensagemBuscaAldeao)
        Me.gbBuscarAldeao.Controls.Add(Me.txtBuscaAldeao)
        Me.gbBuscarAldeao.Controls.Add(Me.lstBuscaAldeao)
        Me.gbBuscarAldeao.Controls.Add(Me.Label4)
        Me.gbBuscarAldeao.Location = New System.Drawing.Point(41, 256)
        Me.gbBuscarAldeao.Name = "gbBuscarAldeao"
        Me.gbBuscarAldeao.Radious = 25
        Me.gbBuscarAldeao.Size = New System.Drawing.Size(77, 77)
        Me.gbBuscarAldeao.TabIndex = 78195
        Me.gbBuscarAldeao.TabStop = False
        Me.gbBuscarAldeao.Tag = "a"
        Me.gbBuscarAldeao.Text = "Buscar Aldeões"
        Me.gbBuscarAldeao.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbBuscarAldeao.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbBuscarAldeao.TitleForeColor = System.Drawing.Color.White
        Me.gbBuscarAldeao.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbBuscarAldeao.Visible = False
        '
        'lblMensagemBuscaAldeao
        '
        Me.lblMensagemBuscaAldeao.BackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeao.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeao.FlatAppearance.BorderSize = 0
        Me.lblMensagemBuscaAldeao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemBuscaAldeao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemBuscaAldeao.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemBuscaAldeao.Image = CType(resources.GetObject("lblMensagemBuscaAldeao.Image"), System.Drawing.Image)
        Me.lblMensagemBuscaAldeao.Location = New System.Drawing.Point(73, 116)
        Me.lblMensagemBuscaAldeao.Name = "lblMensagemBuscaAldeao"
        Me.lblMensagemBuscaAldeao.Size = New System.Drawing.Size(332, 113)
        Me.lblMensagemBuscaAldeao.TabIndex = 77954
        Me.lblMensagemBuscaAldeao.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemBuscaAldeao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemBuscaAldeao.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemBuscaAldeao.UseVisualStyleBackColor = False
        Me.lblMensagemBuscaAldeao.Visible = False
        '
        'txtBuscaAldeao
        '
        Me.txtBuscaAldeao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBuscaAldeao.ArrowPersonalized = False
        Me.txtBuscaAldeao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtBuscaAldeao.BackColor = System.Drawing.SystemColors.Window
        Me.txtBuscaAldeao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBuscaAldeao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuscaAldeao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBuscaAldeao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBuscaAldeao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtBuscaAldeao.Location = New System.Drawing.Point(6, 37)
        Me.txtBuscaAldeao.MaxLength = 88888
        Me.txtBuscaAldeao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtBuscaAldeao.MEUDecimais = 2
        Me.txtBuscaAldeao.MEUFocusColor = System.Drawing.Color.White
        Me.txtBuscaAldeao.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtBuscaAldeao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtBuscaAldeao.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBuscaAldeao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBuscaAldeao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtBuscaAldeao.Name = "txtBuscaAldeao"
        Me.txtBuscaAldeao.PassaFoco = Nothing
        Me.txtBuscaAldeao.Size = New System.Drawing.Size(444, 25)
        Me.txtBuscaAldeao.SizeHeight = 25
        Me.txtBuscaAldeao.TabIndex = 77953
        Me.txtBuscaAldeao.UF = Nothing
        Me.txtBuscaAldeao.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBuscaAldeao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtBuscaAldeao.WaterMarkText = "Informe o nome do ALDEÃO"
        '
        'lstBuscaAldeao
        '
        Me.lstBuscaAldeao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBuscaAldeao.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBuscaAldeao.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstBuscaAldeao.FormattingEnabled = True
        Me.lstBuscaAldeao.ItemHeight = 18
        Me.lstBuscaAldeao.Location = New System.Drawing.Point(6, 68)
        Me.lstBuscaAldeao.Name = "lstBuscaAldeao"
        Me.lstBuscaAldeao.Size = New System.Drawing.Size(443, 236)
        Me.lstBuscaAldeao.TabIndex = 77952
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.Location = New System.Drawing.Point(42, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Tag = "b"
        '
        'gbCadAldeoes
        '
        Me.gbCadAldeoes.BackColor = System.Drawing.Color.Transparent
        Me.gbCadAldeoes.Controls.Add(Me.TabAldeao)
        Me.gbCadAldeoes.Controls.Add(Me.Label2)
        Me.gbCadAldeoes.Location = New System.Drawing.Point(38, 12)
        Me.gbCadAldeoes.Name = "gbCadAldeoes"
        Me.gbCadAldeoes.Radious = 25
        Me.gbCadAldeoes.Size = New System.Drawing.Size(601, 445)
        Me.gbCadAldeoes.TabIndex = 78192
        Me.gbCadAldeoes.TabStop = False
        Me.gbCadAldeoes.Tag = "a"
        Me.gbCadAldeoes.Text = "Cadastro de Aldeões"
        Me.gbCadAldeoes.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbCadAldeoes.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbCadAldeoes.TitleForeColor = System.Drawing.Color.White
        Me.gbCadAldeoes.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbCadAldeoes.Visible = False
        '
        'TabAldeao
        '
        Me.TabAldeao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAldeao.Controls.Add(Me.TabAldeoes)
        Me.TabAldeao.Controls.Add(Me.TabDadosAldeoes)
        Me.TabAldeao.Location = New System.Drawing.Point(6, 36)
        Me.TabAldeao.Name = "TabAldeao"
        Me.TabAldeao.SelectedIndex = 0
        Me.TabAldeao.Size = New System.Drawing.Size(589, 403)
        Me.TabAldeao.TabIndex = 1
        '
        'TabAldeoes
        '
        Me.TabAldeoes.Controls.Add(Me.optNomeAldeia)
        Me.TabAldeoes.Controls.Add(Me.optNomeAldeao)
        Me.TabAldeoes.Controls.Add(Me.PictureBox3)
        Me.TabAldeoes.Controls.Add(Me.txtPesquisaALDEAO)
        Me.TabAldeoes.Controls.Add(Me.lblMensagemADA)
        Me.TabAldeoes.Controls.Add(Me.lstResultadoADA)
        Me.TabAldeoes.Location = New System.Drawing.Point(4, 22)
        Me.TabAldeoes.Name = "TabAldeoes"
        Me.TabAldeoes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAldeoes.Size = New System.Drawing.Size(581, 377)
        Me.TabAldeoes.TabIndex = 0
        Me.TabAldeoes.Text = "Aldeões"
        Me.TabAldeoes.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources._74215_printing
        Me.PictureBox3.Location = New System.Drawing.Point(523, 347)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(49, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 77955
        Me.PictureBox3.TabStop = False
        '
        'txtPesquisaALDEAO
        '
        Me.txtPesquisaALDEAO.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPesquisaALDEAO.ArrowPersonalized = False
        Me.txtPesquisaALDEAO.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtPesquisaALDEAO.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaALDEAO.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPesquisaALDEAO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaALDEAO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaALDEAO.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPesquisaALDEAO.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtPesquisaALDEAO.Location = New System.Drawing.Point(3, 39)
        Me.txtPesquisaALDEAO.MaxLength = 88888
        Me.txtPesquisaALDEAO.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPesquisaALDEAO.MEUDecimais = 2
        Me.txtPesquisaALDEAO.MEUFocusColor = System.Drawing.Color.White
        Me.txtPesquisaALDEAO.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaALDEAO.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtPesquisaALDEAO.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPesquisaALDEAO.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPesquisaALDEAO.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtPesquisaALDEAO.Name = "txtPesquisaALDEAO"
        Me.txtPesquisaALDEAO.PassaFoco = Nothing
        Me.txtPesquisaALDEAO.Size = New System.Drawing.Size(549, 25)
        Me.txtPesquisaALDEAO.SizeHeight = 25
        Me.txtPesquisaALDEAO.TabIndex = 77954
        Me.txtPesquisaALDEAO.UF = Nothing
        Me.txtPesquisaALDEAO.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPesquisaALDEAO.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtPesquisaALDEAO.WaterMarkText = "Informe o nome do ALDEÃO"
        '
        'lblMensagemADA
        '
        Me.lblMensagemADA.BackColor = System.Drawing.Color.White
        Me.lblMensagemADA.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemADA.FlatAppearance.BorderSize = 0
        Me.lblMensagemADA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemADA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemADA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemADA.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemADA.Image = CType(resources.GetObject("lblMensagemADA.Image"), System.Drawing.Image)
        Me.lblMensagemADA.Location = New System.Drawing.Point(143, 131)
        Me.lblMensagemADA.Name = "lblMensagemADA"
        Me.lblMensagemADA.Size = New System.Drawing.Size(302, 131)
        Me.lblMensagemADA.TabIndex = 77952
        Me.lblMensagemADA.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemADA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemADA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemADA.UseVisualStyleBackColor = False
        Me.lblMensagemADA.Visible = False
        '
        'lstResultadoADA
        '
        Me.lstResultadoADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResultadoADA.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultadoADA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultadoADA.FormattingEnabled = True
        Me.lstResultadoADA.ItemHeight = 18
        Me.lstResultadoADA.Location = New System.Drawing.Point(3, 70)
        Me.lstResultadoADA.Name = "lstResultadoADA"
        Me.lstResultadoADA.Size = New System.Drawing.Size(549, 272)
        Me.lstResultadoADA.TabIndex = 77951
        '
        'TabDadosAldeoes
        '
        Me.TabDadosAldeoes.Controls.Add(Me.Button1)
        Me.TabDadosAldeoes.Controls.Add(Me.dtNascimentoADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtFamiliaADA)
        Me.TabDadosAldeoes.Controls.Add(Me.cboDesligamentoADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtAGCCBCOADA)
        Me.TabDadosAldeoes.Controls.Add(Me.cboParceiroADA)
        Me.TabDadosAldeoes.Controls.Add(Me.cboSexoADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtCPFADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtRGADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtNomeAldeaoADA)
        Me.TabDadosAldeoes.Controls.Add(Me.btnAddAD)
        Me.TabDadosAldeoes.Controls.Add(Me.btnLimparADA)
        Me.TabDadosAldeoes.Controls.Add(Me.btnExxcluirADA)
        Me.TabDadosAldeoes.Controls.Add(Me.btnNovoADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtObsADA)
        Me.TabDadosAldeoes.Controls.Add(Me.txtAldeiaADA)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel13)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel12)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel11)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel10)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel9)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel8)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel7)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel6)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel5)
        Me.TabDadosAldeoes.Controls.Add(Me.lblIDADA)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel3)
        Me.TabDadosAldeoes.Controls.Add(Me.SolarLabel4)
        Me.TabDadosAldeoes.Location = New System.Drawing.Point(4, 22)
        Me.TabDadosAldeoes.Name = "TabDadosAldeoes"
        Me.TabDadosAldeoes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDadosAldeoes.Size = New System.Drawing.Size(581, 377)
        Me.TabDadosAldeoes.TabIndex = 1
        Me.TabDadosAldeoes.Text = "Cadastrar"
        Me.TabDadosAldeoes.UseVisualStyleBackColor = True
        '
        'dtNascimentoADA
        '
        Me.dtNascimentoADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtNascimentoADA.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtNascimentoADA.Location = New System.Drawing.Point(30, 195)
        Me.dtNascimentoADA.Name = "dtNascimentoADA"
        Me.dtNascimentoADA.Size = New System.Drawing.Size(103, 25)
        Me.dtNascimentoADA.TabIndex = 10005
        '
        'cboDesligamentoADA
        '
        Me.cboDesligamentoADA.ArrowColor = System.Drawing.Color.AliceBlue
        Me.cboDesligamentoADA.ArrowPersonalized = False
        Me.cboDesligamentoADA.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.cboDesligamentoADA.BorderColor = System.Drawing.Color.Empty
        Me.cboDesligamentoADA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboDesligamentoADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboDesligamentoADA.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboDesligamentoADA.FormattingEnabled = True
        Me.cboDesligamentoADA.HighlightColor = System.Drawing.Color.Empty
        Me.cboDesligamentoADA.ItemHeight = 17
        Me.cboDesligamentoADA.Location = New System.Drawing.Point(31, 251)
        Me.cboDesligamentoADA.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboDesligamentoADA.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboDesligamentoADA.MEULostFocusColor = System.Drawing.Color.White
        Me.cboDesligamentoADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboDesligamentoADA.MEUWatermark = "Opcional"
        Me.cboDesligamentoADA.Name = "cboDesligamentoADA"
        Me.cboDesligamentoADA.PassaFoco = Me.txtFamiliaADA
        Me.cboDesligamentoADA.Size = New System.Drawing.Size(120, 25)
        Me.cboDesligamentoADA.SizeHeight = 25
        Me.cboDesligamentoADA.TabIndex = 10007
        Me.cboDesligamentoADA.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboDesligamentoADA.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Bloqueado
        Me.cboDesligamentoADA.WaterMarkText = "Opcional"
        '
        'txtAGCCBCOADA
        '
        Me.txtAGCCBCOADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAGCCBCOADA.ArrowPersonalized = False
        Me.txtAGCCBCOADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtAGCCBCOADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtAGCCBCOADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAGCCBCOADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAGCCBCOADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAGCCBCOADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAGCCBCOADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtAGCCBCOADA.Location = New System.Drawing.Point(139, 195)
        Me.txtAGCCBCOADA.MaxLength = 88888
        Me.txtAGCCBCOADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAGCCBCOADA.MEUDecimais = 2
        Me.txtAGCCBCOADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtAGCCBCOADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtAGCCBCOADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtAGCCBCOADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAGCCBCOADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAGCCBCOADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtAGCCBCOADA.Name = "txtAGCCBCOADA"
        Me.txtAGCCBCOADA.PassaFoco = Me.txtRGADA
        Me.txtAGCCBCOADA.Size = New System.Drawing.Size(389, 25)
        Me.txtAGCCBCOADA.SizeHeight = 25
        Me.txtAGCCBCOADA.TabIndex = 10006
        Me.txtAGCCBCOADA.UF = Nothing
        Me.txtAGCCBCOADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAGCCBCOADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtAGCCBCOADA.WaterMarkText = "Dados da Conta para Depósito"
        '
        'txtRGADA
        '
        Me.txtRGADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRGADA.ArrowPersonalized = False
        Me.txtRGADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtRGADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtRGADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRGADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRGADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRGADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRGADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtRGADA.Location = New System.Drawing.Point(30, 143)
        Me.txtRGADA.MaxLength = 88888
        Me.txtRGADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtRGADA.MEUDecimais = 2
        Me.txtRGADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtRGADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtRGADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtRGADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRGADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRGADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtRGADA.Name = "txtRGADA"
        Me.txtRGADA.PassaFoco = Me.txtCPFADA
        Me.txtRGADA.Size = New System.Drawing.Size(155, 25)
        Me.txtRGADA.SizeHeight = 25
        Me.txtRGADA.TabIndex = 10001
        Me.txtRGADA.UF = Nothing
        Me.txtRGADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRGADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtRGADA.WaterMarkText = "Opcional"
        '
        'txtCPFADA
        '
        Me.txtCPFADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPFADA.ArrowPersonalized = False
        Me.txtCPFADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtCPFADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPFADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPFADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPFADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPFADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPFADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCPFADA.Location = New System.Drawing.Point(191, 143)
        Me.txtCPFADA.MaxLength = 88888
        Me.txtCPFADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtCPFADA.MEUDecimais = 2
        Me.txtCPFADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtCPFADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtCPFADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtCPFADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPFADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPFADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtCPFADA.Name = "txtCPFADA"
        Me.txtCPFADA.PassaFoco = Me.cboSexoADA
        Me.txtCPFADA.Size = New System.Drawing.Size(155, 25)
        Me.txtCPFADA.SizeHeight = 25
        Me.txtCPFADA.TabIndex = 10002
        Me.txtCPFADA.UF = Nothing
        Me.txtCPFADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCPFADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtCPFADA.WaterMarkText = "Opcional"
        '
        'cboSexoADA
        '
        Me.cboSexoADA.ArrowColor = System.Drawing.Color.AliceBlue
        Me.cboSexoADA.ArrowPersonalized = False
        Me.cboSexoADA.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.cboSexoADA.BorderColor = System.Drawing.Color.Empty
        Me.cboSexoADA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSexoADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSexoADA.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboSexoADA.FormattingEnabled = True
        Me.cboSexoADA.HighlightColor = System.Drawing.Color.Empty
        Me.cboSexoADA.ItemHeight = 17
        Me.cboSexoADA.Items.AddRange(New Object() {"MASCULINO", "FEMININO"})
        Me.cboSexoADA.Location = New System.Drawing.Point(352, 143)
        Me.cboSexoADA.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboSexoADA.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSexoADA.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSexoADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboSexoADA.MEUWatermark = "Opcional"
        Me.cboSexoADA.Name = "cboSexoADA"
        Me.cboSexoADA.PassaFoco = Me.cboParceiroADA
        Me.cboSexoADA.Size = New System.Drawing.Size(85, 25)
        Me.cboSexoADA.SizeHeight = 25
        Me.cboSexoADA.TabIndex = 10003
        Me.cboSexoADA.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSexoADA.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Bloqueado
        Me.cboSexoADA.WaterMarkText = "Opcional"
        '
        'cboParceiroADA
        '
        Me.cboParceiroADA.ArrowColor = System.Drawing.Color.AliceBlue
        Me.cboParceiroADA.ArrowPersonalized = False
        Me.cboParceiroADA.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.cboParceiroADA.BorderColor = System.Drawing.Color.Empty
        Me.cboParceiroADA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboParceiroADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboParceiroADA.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboParceiroADA.FormattingEnabled = True
        Me.cboParceiroADA.HighlightColor = System.Drawing.Color.Empty
        Me.cboParceiroADA.ItemHeight = 17
        Me.cboParceiroADA.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboParceiroADA.Location = New System.Drawing.Point(443, 143)
        Me.cboParceiroADA.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.cboParceiroADA.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboParceiroADA.MEULostFocusColor = System.Drawing.Color.White
        Me.cboParceiroADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboParceiroADA.MEUWatermark = "Opcional"
        Me.cboParceiroADA.Name = "cboParceiroADA"
        Me.cboParceiroADA.PassaFoco = Nothing
        Me.cboParceiroADA.Size = New System.Drawing.Size(85, 25)
        Me.cboParceiroADA.SizeHeight = 25
        Me.cboParceiroADA.TabIndex = 10004
        Me.cboParceiroADA.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboParceiroADA.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Bloqueado
        Me.cboParceiroADA.WaterMarkText = "Opcional"
        '
        'txtNomeAldeaoADA
        '
        Me.txtNomeAldeaoADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNomeAldeaoADA.ArrowPersonalized = False
        Me.txtNomeAldeaoADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtNomeAldeaoADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeAldeaoADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNomeAldeaoADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomeAldeaoADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeAldeaoADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNomeAldeaoADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNomeAldeaoADA.Location = New System.Drawing.Point(31, 91)
        Me.txtNomeAldeaoADA.MaxLength = 88888
        Me.txtNomeAldeaoADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtNomeAldeaoADA.MEUDecimais = 2
        Me.txtNomeAldeaoADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtNomeAldeaoADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtNomeAldeaoADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtNomeAldeaoADA.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNomeAldeaoADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNomeAldeaoADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtNomeAldeaoADA.Name = "txtNomeAldeaoADA"
        Me.txtNomeAldeaoADA.PassaFoco = Me.txtRGADA
        Me.txtNomeAldeaoADA.Size = New System.Drawing.Size(497, 25)
        Me.txtNomeAldeaoADA.SizeHeight = 25
        Me.txtNomeAldeaoADA.TabIndex = 10000
        Me.txtNomeAldeaoADA.UF = Nothing
        Me.txtNomeAldeaoADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNomeAldeaoADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtNomeAldeaoADA.WaterMarkText = "Obrigatório"
        '
        'btnLimparADA
        '
        Me.btnLimparADA.AutoSize = True
        Me.btnLimparADA.BackColor = System.Drawing.Color.LightGray
        Me.btnLimparADA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimparADA.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimparADA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimparADA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimparADA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimparADA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimparADA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimparADA.ForeColor = System.Drawing.Color.Black
        Me.btnLimparADA.Location = New System.Drawing.Point(408, 350)
        Me.btnLimparADA.Name = "btnLimparADA"
        Me.btnLimparADA.Size = New System.Drawing.Size(120, 30)
        Me.btnLimparADA.TabIndex = 10012
        Me.btnLimparADA.Text = "&Limpar"
        Me.btnLimparADA.UseVisualStyleBackColor = False
        '
        'btnExxcluirADA
        '
        Me.btnExxcluirADA.AutoSize = True
        Me.btnExxcluirADA.BackColor = System.Drawing.Color.LightGray
        Me.btnExxcluirADA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExxcluirADA.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExxcluirADA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExxcluirADA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExxcluirADA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExxcluirADA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExxcluirADA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExxcluirADA.ForeColor = System.Drawing.Color.Black
        Me.btnExxcluirADA.Location = New System.Drawing.Point(155, 350)
        Me.btnExxcluirADA.Name = "btnExxcluirADA"
        Me.btnExxcluirADA.Size = New System.Drawing.Size(120, 30)
        Me.btnExxcluirADA.TabIndex = 10011
        Me.btnExxcluirADA.Tag = "nao"
        Me.btnExxcluirADA.Text = "&Excluir"
        Me.btnExxcluirADA.UseVisualStyleBackColor = False
        '
        'btnNovoADA
        '
        Me.btnNovoADA.AutoSize = True
        Me.btnNovoADA.BackColor = System.Drawing.Color.LightGray
        Me.btnNovoADA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovoADA.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovoADA.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovoADA.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovoADA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovoADA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoADA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoADA.ForeColor = System.Drawing.Color.Black
        Me.btnNovoADA.Location = New System.Drawing.Point(31, 350)
        Me.btnNovoADA.Name = "btnNovoADA"
        Me.btnNovoADA.Size = New System.Drawing.Size(120, 30)
        Me.btnNovoADA.TabIndex = 10010
        Me.btnNovoADA.Tag = "nao"
        Me.btnNovoADA.Text = "&Novo"
        Me.btnNovoADA.UseVisualStyleBackColor = False
        '
        'txtAldeiaADA
        '
        Me.txtAldeiaADA.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAldeiaADA.ArrowPersonalized = False
        Me.txtAldeiaADA.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtAldeiaADA.BackColor = System.Drawing.SystemColors.Window
        Me.txtAldeiaADA.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAldeiaADA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAldeiaADA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAldeiaADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAldeiaADA.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtAldeiaADA.Location = New System.Drawing.Point(31, 39)
        Me.txtAldeiaADA.MaxLength = 88888
        Me.txtAldeiaADA.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAldeiaADA.MEUDecimais = 2
        Me.txtAldeiaADA.MEUFocusColor = System.Drawing.Color.White
        Me.txtAldeiaADA.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtAldeiaADA.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtAldeiaADA.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAldeiaADA.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAldeiaADA.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Data
        Me.txtAldeiaADA.Name = "txtAldeiaADA"
        Me.txtAldeiaADA.PassaFoco = Nothing
        Me.txtAldeiaADA.Size = New System.Drawing.Size(466, 25)
        Me.txtAldeiaADA.SizeHeight = 25
        Me.txtAldeiaADA.TabIndex = 9999
        Me.txtAldeiaADA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAldeiaADA.UF = Nothing
        Me.txtAldeiaADA.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAldeiaADA.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtAldeiaADA.WaterMarkText = "ENTER PARA PESQUISAR"
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(27, 284)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(51, 19)
        Me.SolarLabel13.TabIndex = 78044
        Me.SolarLabel13.Text = "Família"
        '
        'SolarLabel12
        '
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(27, 229)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(93, 19)
        Me.SolarLabel12.TabIndex = 78041
        Me.SolarLabel12.Text = "Desligamento"
        '
        'SolarLabel11
        '
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(135, 172)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(141, 19)
        Me.SolarLabel11.TabIndex = 78040
        Me.SolarLabel11.Text = "Agência/Conta/Banco"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(26, 172)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel10.TabIndex = 78038
        Me.SolarLabel10.Text = "Nascimento"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(439, 121)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(73, 19)
        Me.SolarLabel9.TabIndex = 78035
        Me.SolarLabel9.Text = "Parceiro(a)"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(348, 121)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(37, 19)
        Me.SolarLabel8.TabIndex = 78033
        Me.SolarLabel8.Text = "Sexo"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(187, 121)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(30, 19)
        Me.SolarLabel7.TabIndex = 78032
        Me.SolarLabel7.Text = "Cpf"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(26, 120)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(25, 19)
        Me.SolarLabel6.TabIndex = 78030
        Me.SolarLabel6.Text = "Rg"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(27, 68)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel5.TabIndex = 78028
        Me.SolarLabel5.Text = "Nome do Aldeão"
        '
        'lblIDADA
        '
        Me.lblIDADA.AutoSize = True
        Me.lblIDADA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDADA.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblIDADA.ForeColor = System.Drawing.Color.Red
        Me.lblIDADA.Location = New System.Drawing.Point(479, 15)
        Me.lblIDADA.Name = "lblIDADA"
        Me.lblIDADA.Size = New System.Drawing.Size(49, 19)
        Me.lblIDADA.TabIndex = 78025
        Me.lblIDADA.Text = "00000"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(187, 229)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(226, 19)
        Me.SolarLabel3.TabIndex = 78020
        Me.SolarLabel3.Text = "Observações Gerais / Desligamento"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(27, 16)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel4.TabIndex = 77870
        Me.SolarLabel4.Text = "Nome da Aldeia"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(566, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 28)
        Me.Label2.TabIndex = 0
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.SolarBarraMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarBarraMenu.Controls.Add(Me.lblUsuario)
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.picLogoTela)
        Me.SolarBarraMenu.Controls.Add(Me.pnControl)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(889, 42)
        Me.SolarBarraMenu.TabIndex = 78182
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(457, 17)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 30
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblRotulo
        '
        Me.lblRotulo.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(51, 3)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(197, 35)
        Me.lblRotulo.TabIndex = 20
        Me.lblRotulo.Text = "Dashboard"
        Me.lblRotulo.UseWaitCursor = True
        '
        'picLogoTela
        '
        Me.picLogoTela.Image = My.Resources.Resources._46791_dashboard_icon
        Me.picLogoTela.Location = New System.Drawing.Point(7, 4)
        Me.picLogoTela.Name = "picLogoTela"
        Me.picLogoTela.Size = New System.Drawing.Size(36, 33)
        Me.picLogoTela.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogoTela.TabIndex = 16
        Me.picLogoTela.TabStop = False
        '
        'pnControl
        '
        Me.pnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnControl.BackColor = System.Drawing.Color.Transparent
        Me.pnControl.Controls.Add(Me.NsControlButton2)
        Me.pnControl.Controls.Add(Me.NsControlButton1)
        Me.pnControl.Location = New System.Drawing.Point(825, 10)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(50, 24)
        Me.pnControl.TabIndex = 0
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78139
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco1
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'gbLancamento
        '
        Me.gbLancamento.BackColor = System.Drawing.Color.Transparent
        Me.gbLancamento.Controls.Add(Me.TabLancamento)
        Me.gbLancamento.Controls.Add(Me.Label3)
        Me.gbLancamento.Location = New System.Drawing.Point(153, 150)
        Me.gbLancamento.Name = "gbLancamento"
        Me.gbLancamento.Radious = 25
        Me.gbLancamento.Size = New System.Drawing.Size(293, 244)
        Me.gbLancamento.TabIndex = 78194
        Me.gbLancamento.TabStop = False
        Me.gbLancamento.Tag = "a"
        Me.gbLancamento.Text = "Lançamentos"
        Me.gbLancamento.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbLancamento.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbLancamento.TitleForeColor = System.Drawing.Color.White
        Me.gbLancamento.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbLancamento.Visible = False
        '
        'TabLancamento
        '
        Me.TabLancamento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabLancamento.Controls.Add(Me.TabLancamentos)
        Me.TabLancamento.Controls.Add(Me.TabDados)
        Me.TabLancamento.Location = New System.Drawing.Point(6, 36)
        Me.TabLancamento.Name = "TabLancamento"
        Me.TabLancamento.SelectedIndex = 0
        Me.TabLancamento.Size = New System.Drawing.Size(281, 196)
        Me.TabLancamento.TabIndex = 1
        '
        'TabLancamentos
        '
        Me.TabLancamentos.Controls.Add(Me.txtPesquisaALDEAOalc)
        Me.TabLancamentos.Controls.Add(Me.lblMensagemALC)
        Me.TabLancamentos.Controls.Add(Me.lstResultadoALC)
        Me.TabLancamentos.Location = New System.Drawing.Point(4, 22)
        Me.TabLancamentos.Name = "TabLancamentos"
        Me.TabLancamentos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLancamentos.Size = New System.Drawing.Size(273, 170)
        Me.TabLancamentos.TabIndex = 0
        Me.TabLancamentos.Text = "Lançamentos"
        Me.TabLancamentos.UseVisualStyleBackColor = True
        '
        'txtPesquisaALDEAOalc
        '
        Me.txtPesquisaALDEAOalc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPesquisaALDEAOalc.ArrowPersonalized = False
        Me.txtPesquisaALDEAOalc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtPesquisaALDEAOalc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaALDEAOalc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPesquisaALDEAOalc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesquisaALDEAOalc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPesquisaALDEAOalc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPesquisaALDEAOalc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtPesquisaALDEAOalc.Location = New System.Drawing.Point(7, 7)
        Me.txtPesquisaALDEAOalc.MaxLength = 88888
        Me.txtPesquisaALDEAOalc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPesquisaALDEAOalc.MEUDecimais = 2
        Me.txtPesquisaALDEAOalc.MEUFocusColor = System.Drawing.Color.White
        Me.txtPesquisaALDEAOalc.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtPesquisaALDEAOalc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtPesquisaALDEAOalc.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPesquisaALDEAOalc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPesquisaALDEAOalc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtPesquisaALDEAOalc.Name = "txtPesquisaALDEAOalc"
        Me.txtPesquisaALDEAOalc.PassaFoco = Nothing
        Me.txtPesquisaALDEAOalc.Size = New System.Drawing.Size(486, 25)
        Me.txtPesquisaALDEAOalc.SizeHeight = 25
        Me.txtPesquisaALDEAOalc.TabIndex = 77957
        Me.txtPesquisaALDEAOalc.UF = Nothing
        Me.txtPesquisaALDEAOalc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPesquisaALDEAOalc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtPesquisaALDEAOalc.WaterMarkText = "Informe o nome do ALDEÃO"
        '
        'lblMensagemALC
        '
        Me.lblMensagemALC.BackColor = System.Drawing.Color.White
        Me.lblMensagemALC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemALC.FlatAppearance.BorderSize = 0
        Me.lblMensagemALC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemALC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemALC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemALC.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemALC.Image = CType(resources.GetObject("lblMensagemALC.Image"), System.Drawing.Image)
        Me.lblMensagemALC.Location = New System.Drawing.Point(110, 112)
        Me.lblMensagemALC.Name = "lblMensagemALC"
        Me.lblMensagemALC.Size = New System.Drawing.Size(292, 104)
        Me.lblMensagemALC.TabIndex = 77956
        Me.lblMensagemALC.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemALC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemALC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemALC.UseVisualStyleBackColor = False
        Me.lblMensagemALC.Visible = False
        '
        'lstResultadoALC
        '
        Me.lstResultadoALC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResultadoALC.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultadoALC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultadoALC.FormattingEnabled = True
        Me.lstResultadoALC.ItemHeight = 18
        Me.lstResultadoALC.Location = New System.Drawing.Point(7, 38)
        Me.lstResultadoALC.Name = "lstResultadoALC"
        Me.lstResultadoALC.Size = New System.Drawing.Size(486, 290)
        Me.lstResultadoALC.TabIndex = 77955
        '
        'TabDados
        '
        Me.TabDados.Controls.Add(Me.lblIDALC)
        Me.TabDados.Controls.Add(Me.btnLimparALC)
        Me.TabDados.Controls.Add(Me.btnexcluirALC)
        Me.TabDados.Controls.Add(Me.btnnovoALC)
        Me.TabDados.Controls.Add(Me.txtobsALC)
        Me.TabDados.Controls.Add(Me.txtValorALC)
        Me.TabDados.Controls.Add(Me.dtLancamentoALC)
        Me.TabDados.Controls.Add(Me.Button5)
        Me.TabDados.Controls.Add(Me.txtPeriodoALC)
        Me.TabDados.Controls.Add(Me.txtAldeaoALC)
        Me.TabDados.Controls.Add(Me.txtAldeiaALC)
        Me.TabDados.Controls.Add(Me.Button2)
        Me.TabDados.Controls.Add(Me.Button3)
        Me.TabDados.Controls.Add(Me.Button4)
        Me.TabDados.Controls.Add(Me.SolarLabel18)
        Me.TabDados.Controls.Add(Me.SolarLabel17)
        Me.TabDados.Controls.Add(Me.SolarLabel16)
        Me.TabDados.Controls.Add(Me.SolarLabel15)
        Me.TabDados.Controls.Add(Me.SolarLabel14)
        Me.TabDados.Controls.Add(Me.SolarLabel2)
        Me.TabDados.Controls.Add(Me.PictureBox22)
        Me.TabDados.Location = New System.Drawing.Point(4, 22)
        Me.TabDados.Name = "TabDados"
        Me.TabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDados.Size = New System.Drawing.Size(273, 170)
        Me.TabDados.TabIndex = 1
        Me.TabDados.Text = "Registrar Lançamento"
        Me.TabDados.UseVisualStyleBackColor = True
        '
        'lblIDALC
        '
        Me.lblIDALC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIDALC.AutoSize = True
        Me.lblIDALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDALC.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblIDALC.ForeColor = System.Drawing.Color.Red
        Me.lblIDALC.Location = New System.Drawing.Point(1994, 10)
        Me.lblIDALC.Name = "lblIDALC"
        Me.lblIDALC.Size = New System.Drawing.Size(49, 19)
        Me.lblIDALC.TabIndex = 78056
        Me.lblIDALC.Text = "00000"
        '
        'btnLimparALC
        '
        Me.btnLimparALC.AutoSize = True
        Me.btnLimparALC.BackColor = System.Drawing.Color.LightGray
        Me.btnLimparALC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimparALC.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimparALC.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimparALC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimparALC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimparALC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimparALC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimparALC.ForeColor = System.Drawing.Color.Black
        Me.btnLimparALC.Location = New System.Drawing.Point(361, 283)
        Me.btnLimparALC.Name = "btnLimparALC"
        Me.btnLimparALC.Size = New System.Drawing.Size(120, 30)
        Me.btnLimparALC.TabIndex = 7785
        Me.btnLimparALC.Text = "&Limpar"
        Me.btnLimparALC.UseVisualStyleBackColor = False
        '
        'btnexcluirALC
        '
        Me.btnexcluirALC.AutoSize = True
        Me.btnexcluirALC.BackColor = System.Drawing.Color.LightGray
        Me.btnexcluirALC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnexcluirALC.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnexcluirALC.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnexcluirALC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnexcluirALC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnexcluirALC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexcluirALC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexcluirALC.ForeColor = System.Drawing.Color.Black
        Me.btnexcluirALC.Location = New System.Drawing.Point(141, 283)
        Me.btnexcluirALC.Name = "btnexcluirALC"
        Me.btnexcluirALC.Size = New System.Drawing.Size(120, 30)
        Me.btnexcluirALC.TabIndex = 7784
        Me.btnexcluirALC.Tag = "nao"
        Me.btnexcluirALC.Text = "&Excluir"
        Me.btnexcluirALC.UseVisualStyleBackColor = False
        '
        'btnnovoALC
        '
        Me.btnnovoALC.AutoSize = True
        Me.btnnovoALC.BackColor = System.Drawing.Color.LightGray
        Me.btnnovoALC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnnovoALC.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnnovoALC.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnnovoALC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnnovoALC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnnovoALC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnnovoALC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnovoALC.ForeColor = System.Drawing.Color.Black
        Me.btnnovoALC.Location = New System.Drawing.Point(15, 283)
        Me.btnnovoALC.Name = "btnnovoALC"
        Me.btnnovoALC.Size = New System.Drawing.Size(120, 30)
        Me.btnnovoALC.TabIndex = 7783
        Me.btnnovoALC.Tag = "nao"
        Me.btnnovoALC.Text = "&Novo"
        Me.btnnovoALC.UseVisualStyleBackColor = False
        '
        'txtobsALC
        '
        Me.txtobsALC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtobsALC.ArrowPersonalized = False
        Me.txtobsALC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtobsALC.BackColor = System.Drawing.SystemColors.Window
        Me.txtobsALC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtobsALC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtobsALC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtobsALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtobsALC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtobsALC.Location = New System.Drawing.Point(15, 229)
        Me.txtobsALC.MaxLength = 88888
        Me.txtobsALC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtobsALC.MEUDecimais = 2
        Me.txtobsALC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtobsALC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtobsALC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Bloqueado
        Me.txtobsALC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtobsALC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtobsALC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtobsALC.Multiline = True
        Me.txtobsALC.Name = "txtobsALC"
        Me.txtobsALC.PassaFoco = Nothing
        Me.txtobsALC.Size = New System.Drawing.Size(466, 41)
        Me.txtobsALC.SizeHeight = 25
        Me.txtobsALC.TabIndex = 7782
        Me.txtobsALC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtobsALC.UF = Nothing
        Me.txtobsALC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtobsALC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtobsALC.WaterMarkText = "Opcional"
        '
        'txtValorALC
        '
        Me.txtValorALC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValorALC.ArrowPersonalized = False
        Me.txtValorALC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtValorALC.BackColor = System.Drawing.SystemColors.Window
        Me.txtValorALC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValorALC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValorALC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValorALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValorALC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtValorALC.Location = New System.Drawing.Point(341, 165)
        Me.txtValorALC.MaxLength = 88888
        Me.txtValorALC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtValorALC.MEUDecimais = 2
        Me.txtValorALC.MEUFocusColor = System.Drawing.Color.White
        Me.txtValorALC.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtValorALC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtValorALC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValorALC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValorALC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Valor
        Me.txtValorALC.Name = "txtValorALC"
        Me.txtValorALC.PassaFoco = Me.txtobsALC
        Me.txtValorALC.Size = New System.Drawing.Size(140, 25)
        Me.txtValorALC.SizeHeight = 25
        Me.txtValorALC.TabIndex = 7781
        Me.txtValorALC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValorALC.UF = Nothing
        Me.txtValorALC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtValorALC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtValorALC.WaterMarkText = "0,00"
        '
        'dtLancamentoALC
        '
        Me.dtLancamentoALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtLancamentoALC.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtLancamentoALC.Location = New System.Drawing.Point(222, 165)
        Me.dtLancamentoALC.Name = "dtLancamentoALC"
        Me.dtLancamentoALC.Size = New System.Drawing.Size(113, 25)
        Me.dtLancamentoALC.TabIndex = 7780
        '
        'txtPeriodoALC
        '
        Me.txtPeriodoALC.ArrowColor = System.Drawing.Color.AliceBlue
        Me.txtPeriodoALC.ArrowPersonalized = False
        Me.txtPeriodoALC.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.NoArrow
        Me.txtPeriodoALC.BackColor = System.Drawing.Color.White
        Me.txtPeriodoALC.BorderColor = System.Drawing.Color.Empty
        Me.txtPeriodoALC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtPeriodoALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPeriodoALC.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.txtPeriodoALC.FormattingEnabled = True
        Me.txtPeriodoALC.HighlightColor = System.Drawing.Color.Empty
        Me.txtPeriodoALC.ItemHeight = 17
        Me.txtPeriodoALC.Location = New System.Drawing.Point(15, 165)
        Me.txtPeriodoALC.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Bloqueado
        Me.txtPeriodoALC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPeriodoALC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPeriodoALC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPeriodoALC.MEUWatermark = "Obrigatório"
        Me.txtPeriodoALC.Name = "txtPeriodoALC"
        Me.txtPeriodoALC.PassaFoco = Me.dtLancamentoALC
        Me.txtPeriodoALC.Size = New System.Drawing.Size(170, 25)
        Me.txtPeriodoALC.SizeHeight = 25
        Me.txtPeriodoALC.TabIndex = 7779
        Me.txtPeriodoALC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPeriodoALC.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Bloqueado
        Me.txtPeriodoALC.WaterMarkText = "Obrigatório"
        '
        'txtAldeaoALC
        '
        Me.txtAldeaoALC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAldeaoALC.ArrowPersonalized = False
        Me.txtAldeaoALC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtAldeaoALC.BackColor = System.Drawing.SystemColors.Window
        Me.txtAldeaoALC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAldeaoALC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAldeaoALC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAldeaoALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAldeaoALC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtAldeaoALC.Location = New System.Drawing.Point(15, 101)
        Me.txtAldeaoALC.MaxLength = 7778
        Me.txtAldeaoALC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAldeaoALC.MEUDecimais = 2
        Me.txtAldeaoALC.MEUFocusColor = System.Drawing.Color.White
        Me.txtAldeaoALC.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtAldeaoALC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtAldeaoALC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAldeaoALC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAldeaoALC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Data
        Me.txtAldeaoALC.Name = "txtAldeaoALC"
        Me.txtAldeaoALC.PassaFoco = Nothing
        Me.txtAldeaoALC.Size = New System.Drawing.Size(466, 25)
        Me.txtAldeaoALC.SizeHeight = 25
        Me.txtAldeaoALC.TabIndex = 77873
        Me.txtAldeaoALC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAldeaoALC.UF = Nothing
        Me.txtAldeaoALC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAldeaoALC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtAldeaoALC.WaterMarkText = "ENTER PARA PESQUISAR"
        '
        'txtAldeiaALC
        '
        Me.txtAldeiaALC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAldeiaALC.ArrowPersonalized = False
        Me.txtAldeiaALC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtAldeiaALC.BackColor = System.Drawing.SystemColors.Window
        Me.txtAldeiaALC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAldeiaALC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAldeiaALC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAldeiaALC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAldeiaALC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtAldeiaALC.Location = New System.Drawing.Point(15, 37)
        Me.txtAldeiaALC.MaxLength = 7777
        Me.txtAldeiaALC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtAldeiaALC.MEUDecimais = 2
        Me.txtAldeiaALC.MEUFocusColor = System.Drawing.Color.White
        Me.txtAldeiaALC.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtAldeiaALC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtAldeiaALC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtAldeiaALC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAldeiaALC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Data
        Me.txtAldeiaALC.Name = "txtAldeiaALC"
        Me.txtAldeiaALC.PassaFoco = Nothing
        Me.txtAldeiaALC.Size = New System.Drawing.Size(466, 25)
        Me.txtAldeiaALC.SizeHeight = 25
        Me.txtAldeiaALC.TabIndex = 77871
        Me.txtAldeiaALC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAldeiaALC.UF = Nothing
        Me.txtAldeiaALC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAldeiaALC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtAldeiaALC.WaterMarkText = "ENTER PARA PESQUISAR"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(279, 1336)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.TabIndex = 8892
        Me.Button2.Text = "&Limpar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.LightGray
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(155, 1336)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.TabIndex = 8891
        Me.Button3.Tag = "nao"
        Me.Button3.Text = "&Excluir"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.Color.LightGray
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(31, 1336)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 30)
        Me.Button4.TabIndex = 8890
        Me.Button4.Tag = "nao"
        Me.Button4.Text = "&Novo"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'SolarLabel18
        '
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel18.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel18.Location = New System.Drawing.Point(11, 206)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel18.TabIndex = 78054
        Me.SolarLabel18.Text = "Observação"
        '
        'SolarLabel17
        '
        Me.SolarLabel17.AutoSize = True
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel17.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel17.Location = New System.Drawing.Point(337, 142)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel17.TabIndex = 78052
        Me.SolarLabel17.Text = "Valor"
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(218, 142)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel16.TabIndex = 78051
        Me.SolarLabel16.Text = "Data"
        '
        'SolarLabel15
        '
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(11, 142)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(55, 19)
        Me.SolarLabel15.TabIndex = 78047
        Me.SolarLabel15.Text = "Período"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(11, 78)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel14.TabIndex = 77874
        Me.SolarLabel14.Text = "Nome do Aldeão"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(11, 14)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel2.TabIndex = 77872
        Me.SolarLabel2.Text = "Nome da Aldeia"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(258, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 28)
        Me.Label3.TabIndex = 0
        '
        'gbCadAldeia
        '
        Me.gbCadAldeia.BackColor = System.Drawing.Color.Transparent
        Me.gbCadAldeia.Controls.Add(Me.lblCloseCadAldeia)
        Me.gbCadAldeia.Controls.Add(Me.TabAldeias)
        Me.gbCadAldeia.Location = New System.Drawing.Point(742, 278)
        Me.gbCadAldeia.Name = "gbCadAldeia"
        Me.gbCadAldeia.Radious = 25
        Me.gbCadAldeia.Size = New System.Drawing.Size(132, 116)
        Me.gbCadAldeia.TabIndex = 78191
        Me.gbCadAldeia.TabStop = False
        Me.gbCadAldeia.Tag = "a"
        Me.gbCadAldeia.Text = "Cadastro de Aldeias"
        Me.gbCadAldeia.TitleBackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(97, Byte), Integer))
        Me.gbCadAldeia.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 16.25!, System.Drawing.FontStyle.Bold)
        Me.gbCadAldeia.TitleForeColor = System.Drawing.Color.White
        Me.gbCadAldeia.TitleHatchStyle = System.Drawing.Drawing2D.HatchStyle.Percent60
        Me.gbCadAldeia.Visible = False
        '
        'lblCloseCadAldeia
        '
        Me.lblCloseCadAldeia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCloseCadAldeia.Image = CType(resources.GetObject("lblCloseCadAldeia.Image"), System.Drawing.Image)
        Me.lblCloseCadAldeia.Location = New System.Drawing.Point(97, 2)
        Me.lblCloseCadAldeia.Name = "lblCloseCadAldeia"
        Me.lblCloseCadAldeia.Size = New System.Drawing.Size(30, 28)
        Me.lblCloseCadAldeia.TabIndex = 0
        '
        'TabAldeias
        '
        Me.TabAldeias.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAldeias.Controls.Add(Me.TabRelacaoAldeias)
        Me.TabAldeias.Controls.Add(Me.TabCadAldeia)
        Me.TabAldeias.HotTrack = True
        Me.TabAldeias.Location = New System.Drawing.Point(6, 36)
        Me.TabAldeias.Name = "TabAldeias"
        Me.TabAldeias.SelectedIndex = 0
        Me.TabAldeias.Size = New System.Drawing.Size(120, 74)
        Me.TabAldeias.TabIndex = 1
        '
        'TabRelacaoAldeias
        '
        Me.TabRelacaoAldeias.Controls.Add(Me.lblMensagemALdeia)
        Me.TabRelacaoAldeias.Controls.Add(Me.lstResultado)
        Me.TabRelacaoAldeias.Location = New System.Drawing.Point(4, 22)
        Me.TabRelacaoAldeias.Name = "TabRelacaoAldeias"
        Me.TabRelacaoAldeias.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRelacaoAldeias.Size = New System.Drawing.Size(517, 308)
        Me.TabRelacaoAldeias.TabIndex = 0
        Me.TabRelacaoAldeias.Text = "Aldeias"
        Me.TabRelacaoAldeias.UseVisualStyleBackColor = True
        '
        'lblMensagemALdeia
        '
        Me.lblMensagemALdeia.BackColor = System.Drawing.Color.White
        Me.lblMensagemALdeia.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemALdeia.FlatAppearance.BorderSize = 0
        Me.lblMensagemALdeia.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemALdeia.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemALdeia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemALdeia.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemALdeia.Image = CType(resources.GetObject("lblMensagemALdeia.Image"), System.Drawing.Image)
        Me.lblMensagemALdeia.Location = New System.Drawing.Point(68, 58)
        Me.lblMensagemALdeia.Name = "lblMensagemALdeia"
        Me.lblMensagemALdeia.Size = New System.Drawing.Size(299, 125)
        Me.lblMensagemALdeia.TabIndex = 77952
        Me.lblMensagemALdeia.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemALdeia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemALdeia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemALdeia.UseVisualStyleBackColor = False
        Me.lblMensagemALdeia.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 3)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(443, 234)
        Me.lstResultado.TabIndex = 77951
        '
        'TabCadAldeia
        '
        Me.TabCadAldeia.Controls.Add(Me.Label10)
        Me.TabCadAldeia.Controls.Add(Me.lblIDAldeia)
        Me.TabCadAldeia.Controls.Add(Me.btnLimparAD)
        Me.TabCadAldeia.Controls.Add(Me.btnExcluirAD)
        Me.TabCadAldeia.Controls.Add(Me.btnNovoAD)
        Me.TabCadAldeia.Controls.Add(Me.txtObsAldeia)
        Me.TabCadAldeia.Controls.Add(Me.txtNomeAldeia)
        Me.TabCadAldeia.Controls.Add(Me.SolarLabel1)
        Me.TabCadAldeia.Controls.Add(Me.SolarLabel21)
        Me.TabCadAldeia.Location = New System.Drawing.Point(4, 22)
        Me.TabCadAldeia.Name = "TabCadAldeia"
        Me.TabCadAldeia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCadAldeia.Size = New System.Drawing.Size(112, 48)
        Me.TabCadAldeia.TabIndex = 1
        Me.TabCadAldeia.Text = "Cadastrar"
        Me.TabCadAldeia.UseVisualStyleBackColor = True
        '
        'lblIDAldeia
        '
        Me.lblIDAldeia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIDAldeia.AutoSize = True
        Me.lblIDAldeia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDAldeia.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblIDAldeia.ForeColor = System.Drawing.Color.Red
        Me.lblIDAldeia.Location = New System.Drawing.Point(899, 16)
        Me.lblIDAldeia.Name = "lblIDAldeia"
        Me.lblIDAldeia.Size = New System.Drawing.Size(49, 19)
        Me.lblIDAldeia.TabIndex = 78025
        Me.lblIDAldeia.Text = "00000"
        '
        'btnLimparAD
        '
        Me.btnLimparAD.AutoSize = True
        Me.btnLimparAD.BackColor = System.Drawing.Color.LightGray
        Me.btnLimparAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimparAD.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimparAD.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimparAD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimparAD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimparAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimparAD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimparAD.ForeColor = System.Drawing.Color.Black
        Me.btnLimparAD.Location = New System.Drawing.Point(289, 193)
        Me.btnLimparAD.Name = "btnLimparAD"
        Me.btnLimparAD.Size = New System.Drawing.Size(120, 30)
        Me.btnLimparAD.TabIndex = 8892
        Me.btnLimparAD.Text = "&Limpar"
        Me.btnLimparAD.UseVisualStyleBackColor = False
        '
        'btnExcluirAD
        '
        Me.btnExcluirAD.AutoSize = True
        Me.btnExcluirAD.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluirAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluirAD.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluirAD.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluirAD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluirAD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluirAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluirAD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluirAD.ForeColor = System.Drawing.Color.Black
        Me.btnExcluirAD.Location = New System.Drawing.Point(160, 193)
        Me.btnExcluirAD.Name = "btnExcluirAD"
        Me.btnExcluirAD.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluirAD.TabIndex = 8891
        Me.btnExcluirAD.Tag = "nao"
        Me.btnExcluirAD.Text = "&Excluir"
        Me.btnExcluirAD.UseVisualStyleBackColor = False
        '
        'btnNovoAD
        '
        Me.btnNovoAD.AutoSize = True
        Me.btnNovoAD.BackColor = System.Drawing.Color.LightGray
        Me.btnNovoAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovoAD.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovoAD.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovoAD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovoAD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovoAD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoAD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoAD.ForeColor = System.Drawing.Color.Black
        Me.btnNovoAD.Location = New System.Drawing.Point(31, 193)
        Me.btnNovoAD.Name = "btnNovoAD"
        Me.btnNovoAD.Size = New System.Drawing.Size(120, 30)
        Me.btnNovoAD.TabIndex = 8890
        Me.btnNovoAD.Tag = "nao"
        Me.btnNovoAD.Text = "&Novo"
        Me.btnNovoAD.UseVisualStyleBackColor = False
        '
        'txtNomeAldeia
        '
        Me.txtNomeAldeia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNomeAldeia.ArrowPersonalized = False
        Me.txtNomeAldeia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.NoArrow
        Me.txtNomeAldeia.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeAldeia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNomeAldeia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomeAldeia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeAldeia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNomeAldeia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNomeAldeia.Location = New System.Drawing.Point(31, 44)
        Me.txtNomeAldeia.MaxLength = 88888
        Me.txtNomeAldeia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado
        Me.txtNomeAldeia.MEUDecimais = 2
        Me.txtNomeAldeia.MEUFocusColor = System.Drawing.Color.White
        Me.txtNomeAldeia.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtNomeAldeia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Liberado
        Me.txtNomeAldeia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNomeAldeia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNomeAldeia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.C_Nome
        Me.txtNomeAldeia.Name = "txtNomeAldeia"
        Me.txtNomeAldeia.PassaFoco = Me.txtObsAldeia
        Me.txtNomeAldeia.Size = New System.Drawing.Size(378, 25)
        Me.txtNomeAldeia.SizeHeight = 25
        Me.txtNomeAldeia.TabIndex = 8888
        Me.txtNomeAldeia.UF = Nothing
        Me.txtNomeAldeia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNomeAldeia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Ativo
        Me.txtNomeAldeia.WaterMarkText = "Obrigatório"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(27, 78)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel1.TabIndex = 78020
        Me.SolarLabel1.Text = "Observação"
        '
        'SolarLabel21
        '
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel21.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel21.Location = New System.Drawing.Point(27, 16)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel21.TabIndex = 77870
        Me.SolarLabel21.Text = "Nome da Aldeia"
        '
        'lblTotalAldeias
        '
        Me.lblTotalAldeias.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.lblTotalAldeias.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAldeias.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotalAldeias.Location = New System.Drawing.Point(383, 92)
        Me.lblTotalAldeias.Name = "lblTotalAldeias"
        Me.lblTotalAldeias.Size = New System.Drawing.Size(158, 26)
        Me.lblTotalAldeias.TabIndex = 78208
        Me.lblTotalAldeias.Text = "0"
        Me.lblTotalAldeias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(375, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 18)
        Me.Label13.TabIndex = 78207
        Me.Label13.Text = "Total Aldeias"
        '
        'lblTotalPago
        '
        Me.lblTotalPago.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lblTotalPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPago.ForeColor = System.Drawing.Color.White
        Me.lblTotalPago.Location = New System.Drawing.Point(599, 92)
        Me.lblTotalPago.Name = "lblTotalPago"
        Me.lblTotalPago.Size = New System.Drawing.Size(158, 26)
        Me.lblTotalPago.TabIndex = 78208
        Me.lblTotalPago.Text = "0,00"
        Me.lblTotalPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(583, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(163, 18)
        Me.Label12.TabIndex = 78207
        Me.Label12.Text = "R$ Total Distribuido "
        '
        'lblTotalAldeoes
        '
        Me.lblTotalAldeoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblTotalAldeoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAldeoes.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotalAldeoes.Location = New System.Drawing.Point(173, 92)
        Me.lblTotalAldeoes.Name = "lblTotalAldeoes"
        Me.lblTotalAldeoes.Size = New System.Drawing.Size(158, 26)
        Me.lblTotalAldeoes.TabIndex = 78206
        Me.lblTotalAldeoes.Text = "0"
        Me.lblTotalAldeoes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(157, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 18)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Total Aldeões"
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RectangleShape3.CornerRadius = 3
        Me.RectangleShape3.Location = New System.Drawing.Point(575, 45)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(207, 97)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.RectangleShape2.CornerRadius = 3
        Me.RectangleShape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RectangleShape2.Location = New System.Drawing.Point(364, 45)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(207, 97)
        '
        'shapeAldeoes
        '
        Me.shapeAldeoes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.shapeAldeoes.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.shapeAldeoes.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.shapeAldeoes.CornerRadius = 3
        Me.shapeAldeoes.Location = New System.Drawing.Point(153, 45)
        Me.shapeAldeoes.Name = "shapeAldeoes"
        Me.shapeAldeoes.Size = New System.Drawing.Size(207, 97)
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3, Me.shapeAldeoes, Me.RectangleShape2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(889, 533)
        Me.ShapeContainer3.TabIndex = 78209
        Me.ShapeContainer3.TabStop = False
        '
        'DtChartBindingSource
        '
        Me.DtChartBindingSource.DataMember = "dtChart"
        Me.DtChartBindingSource.DataSource = Me.DsCaminhos
        '
        'DsCaminhos
        '
        Me.DsCaminhos.DataSetName = "dsCaminhos"
        Me.DsCaminhos.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!)
        Me.Label10.Location = New System.Drawing.Point(53, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(328, 45)
        Me.Label10.TabIndex = 78026
        Me.Label10.Text = "Use o LITERAL " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cacique : Nome do Cacique" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A palavra Cacique seg" & _
        "uida de um espaço e dois pontos : e o nome do cacique apos outro espaço" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "neste" & _
        " campo pra apontar o nome do cacique da aldeia."
        '
        'optNomeAldeao
        '
        Me.optNomeAldeao.AutoSize = True
        Me.optNomeAldeao.Checked = True
        Me.optNomeAldeao.Location = New System.Drawing.Point(3, 6)
        Me.optNomeAldeao.Name = "optNomeAldeao"
        Me.optNomeAldeao.Size = New System.Drawing.Size(104, 17)
        Me.optNomeAldeao.TabIndex = 77956
        Me.optNomeAldeao.TabStop = True
        Me.optNomeAldeao.Text = "Nome do Aldeão"
        Me.optNomeAldeao.UseVisualStyleBackColor = True
        '
        'optNomeAldeia
        '
        Me.optNomeAldeia.AutoSize = True
        Me.optNomeAldeia.ForeColor = System.Drawing.Color.Red
        Me.optNomeAldeia.Location = New System.Drawing.Point(113, 6)
        Me.optNomeAldeia.Name = "optNomeAldeia"
        Me.optNomeAldeia.Size = New System.Drawing.Size(100, 17)
        Me.optNomeAldeia.TabIndex = 77957
        Me.optNomeAldeia.Text = "Nome da Aldeia"
        Me.optNomeAldeia.UseVisualStyleBackColor = True
        '
        'frmDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(889, 533)
        Me.Controls.Add(Me.gbBuscarAldeao)
        Me.Controls.Add(Me.gbCadAldeia)
        Me.Controls.Add(Me.gbBuscarAldeia)
        Me.Controls.Add(Me.gbPesquisa)
        Me.Controls.Add(Me.gbCadAldeoes)
        Me.Controls.Add(Me.picLogoFilha)
        Me.Controls.Add(Me.picLogoEmpresa)
        Me.Controls.Add(Me.lblPesquisa)
        Me.Controls.Add(Me.lblLancamento)
        Me.Controls.Add(Me.lblCadAldeao)
        Me.Controls.Add(Me.lblCadAldeia)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.lblTotalAldeias)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblTotalPago)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblTotalAldeoes)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.gbLancamento)
        Me.Controls.Add(Me.ShapeContainer3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDB"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dashboard"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoFilha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPesquisa.ResumeLayout(False)
        Me.gbPesquisa.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvLancamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBuscarAldeia.ResumeLayout(False)
        Me.gbBuscarAldeia.PerformLayout()
        Me.gbBuscarAldeao.ResumeLayout(False)
        Me.gbBuscarAldeao.PerformLayout()
        Me.gbCadAldeoes.ResumeLayout(False)
        Me.TabAldeao.ResumeLayout(False)
        Me.TabAldeoes.ResumeLayout(False)
        Me.TabAldeoes.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDadosAldeoes.ResumeLayout(False)
        Me.TabDadosAldeoes.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarBarraMenu.PerformLayout()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnControl.ResumeLayout(False)
        Me.gbLancamento.ResumeLayout(False)
        Me.TabLancamento.ResumeLayout(False)
        Me.TabLancamentos.ResumeLayout(False)
        Me.TabLancamentos.PerformLayout()
        Me.TabDados.ResumeLayout(False)
        Me.TabDados.PerformLayout()
        Me.gbCadAldeia.ResumeLayout(False)
        Me.TabAldeias.ResumeLayout(False)
        Me.TabRelacaoAldeias.ResumeLayout(False)
        Me.TabCadAldeia.ResumeLayout(False)
        Me.TabCadAldeia.PerformLayout()
        CType(Me.DtChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCaminhos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
