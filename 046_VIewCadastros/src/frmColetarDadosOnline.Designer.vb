Partial Class frmColetarDadosOnline
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColetarDadosOnline))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabOpcoes = New System.Windows.Forms.TabControl()
        Me.tabCPFFisica = New System.Windows.Forms.TabPage()
        Me.btnConsulta1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtCPFFisica = New Solar.Core.SolarTextBox_()
        Me.dtNascimento = New Solar.Core.SolarDataPicker_()
        Me.lblNascimento = New Solar.Core.SolarLabel()
        Me.tabSemCertificado = New System.Windows.Forms.TabPage()
        Me.btnTrocarImagem = New System.Windows.Forms.Button()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.ttbLetras = New System.Windows.Forms.TextBox()
        Me.picLetras = New System.Windows.Forms.PictureBox()
        Me.optIE = New System.Windows.Forms.RadioButton()
        Me.optCNPJ = New System.Windows.Forms.RadioButton()
        Me.cboUFSintegra = New Solar.Core.SolarComboBox_()
        Me.txtCNPJJuridicaSC = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.TabComCertificado = New System.Windows.Forms.TabPage()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.optZeus = New System.Windows.Forms.RadioButton()
        Me.optUninfe = New System.Windows.Forms.RadioButton()
        Me.btnConsultarCT = New Solar.Core.SolarUIButtonRodape()
        Me.cboUF = New Solar.Core.SolarComboBox_()
        Me.cboVersao = New Solar.Core.SolarComboBox_()
        Me.txtOQ = New Solar.Core.SolarTextBox_()
        Me.chkIE = New System.Windows.Forms.RadioButton()
        Me.chkCNPJ = New System.Windows.Forms.RadioButton()
        Me.chkCPF = New System.Windows.Forms.RadioButton()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.lblOQ = New Solar.Core.SolarLabel()
        Me.BagkUninfe = New System.ComponentModel.BackgroundWorker()
        Me.NsLabel2 = New System.Windows.Forms.Label()
        Me.txtxIE = New Solar.Core.SolarTextBox_()
        Me.txtCPF_CNPJ = New Solar.Core.SolarTextBox_()
        Me.txtNasc = New Solar.Core.SolarTextBox_()
        Me.lblNascCad = New Solar.Core.SolarLabel()
        Me.MetroLabel40 = New Solar.Core.SolarLabel()
        Me.txtIBGE = New Solar.Core.SolarTextBox_()
        Me.txtCEP = New Solar.Core.SolarTextBox_()
        Me.MetroLabel21 = New Solar.Core.SolarLabel()
        Me.txtUF2 = New Solar.Core.SolarTextBox_()
        Me.txtxEnder = New Solar.Core.SolarTextBox_()
        Me.txtxBairro = New Solar.Core.SolarTextBox_()
        Me.txtxMun = New Solar.Core.SolarTextBox_()
        Me.MetroLabel24 = New Solar.Core.SolarLabel()
        Me.MetroLabel22 = New Solar.Core.SolarLabel()
        Me.MetroLabel23 = New Solar.Core.SolarLabel()
        Me.MetroLabel27 = New Solar.Core.SolarLabel()
        Me.MetroLabel28 = New Solar.Core.SolarLabel()
        Me.txtxFant = New Solar.Core.SolarTextBox_()
        Me.btnDesistir = New Solar.Core.SolarUIButtonRodape()
        Me.btnUsar = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtSit = New Solar.Core.SolarTextBox_()
        Me.MetroLabel29 = New Solar.Core.SolarLabel()
        Me.txtxNome = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtFone = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.bkgInternet = New System.ComponentModel.BackgroundWorker()
        Me.tabOpcoes.SuspendLayout()
        Me.tabCPFFisica.SuspendLayout()
        Me.tabSemCertificado.SuspendLayout()
        CType(Me.picLetras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabComCertificado.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tabOpcoes
        Me.tabOpcoes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabOpcoes.Controls.Add(Me.tabCPFFisica)
        Me.tabOpcoes.Controls.Add(Me.tabSemCertificado)
        Me.tabOpcoes.Controls.Add(Me.TabComCertificado)
        Me.tabOpcoes.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabOpcoes.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabOpcoes.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabOpcoes.Location = New System.Drawing.Point(0, 43)
        Me.tabOpcoes.Name = "tabOpcoes"
        Me.tabOpcoes.Padding = New System.Drawing.Point(24, 5)
        Me.tabOpcoes.SelectedIndex = 0
        Me.tabOpcoes.Size = New System.Drawing.Size(784, 120)
        Me.tabOpcoes.TabIndex = 77947
        'tabCPFFisica
        Me.tabCPFFisica.BackColor = System.Drawing.Color.White
        Me.tabCPFFisica.Controls.Add(Me.btnConsulta1)
        Me.tabCPFFisica.Controls.Add(Me.SolarLabel1)
        Me.tabCPFFisica.Controls.Add(Me.txtCPFFisica)
        Me.tabCPFFisica.Controls.Add(Me.dtNascimento)
        Me.tabCPFFisica.Controls.Add(Me.lblNascimento)
        Me.tabCPFFisica.Location = New System.Drawing.Point(4, 32)
        Me.tabCPFFisica.Name = "tabCPFFisica"
        Me.tabCPFFisica.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCPFFisica.Size = New System.Drawing.Size(776, 84)
        Me.tabCPFFisica.TabIndex = 0
        Me.tabCPFFisica.Text = "Pessoa Física (CPF)"
        'btnConsulta1
        Me.btnConsulta1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConsulta1.AutoSize = True
        Me.btnConsulta1.BackColor = System.Drawing.Color.LightGray
        Me.btnConsulta1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConsulta1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnConsulta1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnConsulta1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsulta1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsulta1.ForeColor = System.Drawing.Color.Black
        Me.btnConsulta1.Location = New System.Drawing.Point(12, 43)
        Me.btnConsulta1.Name = "btnConsulta1"
        Me.btnConsulta1.Size = New System.Drawing.Size(363, 27)
        Me.btnConsulta1.TabIndex = 77804
        Me.btnConsulta1.Text = "Consultar"
        Me.btnConsulta1.UseVisualStyleBackColor = False
        'SolarLabel1
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(206, 16)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel1.TabIndex = 77803
        Me.SolarLabel1.Text = "CPF"
        'txtCPFFisica
        Me.txtCPFFisica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPFFisica.ArrowPersonalized = False
        Me.txtCPFFisica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtCPFFisica.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPFFisica.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPFFisica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPFFisica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPFFisica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPFFisica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCPFFisica.Location = New System.Drawing.Point(245, 12)
        Me.txtCPFFisica.MaxLength = 14
        Me.txtCPFFisica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Número
        Me.txtCPFFisica.MEUDecimais = 2
        Me.txtCPFFisica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPFFisica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPFFisica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPFFisica.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCPFFisica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCPFFisica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CPF
        Me.txtCPFFisica.Name = "txtCPFFisica"
        Me.txtCPFFisica.PassaFoco = Nothing
        Me.txtCPFFisica.Size = New System.Drawing.Size(130, 25)
        Me.txtCPFFisica.SizeHeight = 25
        Me.txtCPFFisica.TabIndex = 77802
        Me.txtCPFFisica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCPFFisica.UF = Nothing
        Me.txtCPFFisica.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPFFisica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCPFFisica.WaterMarkText = "Digite o CPF"
        'dtNascimento
        Me.dtNascimento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtNascimento.ArrowPersonalized = False
        Me.dtNascimento.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Style0
        Me.dtNascimento.BackColor = System.Drawing.Color.Gold
        Me.dtNascimento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtNascimento.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtNascimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtNascimento.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tall
        Me.dtNascimento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtNascimento.Location = New System.Drawing.Point(93, 12)
        Me.dtNascimento.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtNascimento.MEULostFocusColor = System.Drawing.Color.White
        Me.dtNascimento.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Não
        Me.dtNascimento.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtNascimento.Name = "dtNascimento"
        Me.dtNascimento.Size = New System.Drawing.Size(111, 25)
        Me.dtNascimento.SizeHeight = 25
        Me.dtNascimento.TabIndex = 77800
        Me.dtNascimento.Value = New Date(2017, 3, 21, 0, 0, 0, 0)
        Me.dtNascimento.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtNascimento.WaterMarkText = "Opcional"
        'lblNascimento
        Me.lblNascimento.AutoSize = True
        Me.lblNascimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblNascimento.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblNascimento.ForeColor = System.Drawing.Color.Navy
        Me.lblNascimento.Location = New System.Drawing.Point(8, 14)
        Me.lblNascimento.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNascimento.Name = "lblNascimento"
        Me.lblNascimento.Size = New System.Drawing.Size(85, 19)
        Me.lblNascimento.TabIndex = 77801
        Me.lblNascimento.Text = "Nascimento "
        'tabSemCertificado
        Me.tabSemCertificado.BackColor = System.Drawing.Color.White
        Me.tabSemCertificado.Controls.Add(Me.btnTrocarImagem)
        Me.tabSemCertificado.Controls.Add(Me.SolarLabel4)
        Me.tabSemCertificado.Controls.Add(Me.ttbLetras)
        Me.tabSemCertificado.Controls.Add(Me.picLetras)
        Me.tabSemCertificado.Controls.Add(Me.optIE)
        Me.tabSemCertificado.Controls.Add(Me.optCNPJ)
        Me.tabSemCertificado.Controls.Add(Me.cboUFSintegra)
        Me.tabSemCertificado.Controls.Add(Me.txtCNPJJuridicaSC)
        Me.tabSemCertificado.Controls.Add(Me.SolarLabel5)
        Me.tabSemCertificado.Controls.Add(Me.SolarUIButtonRodape1)
        Me.tabSemCertificado.Controls.Add(Me.SolarLabel3)
        Me.tabSemCertificado.Location = New System.Drawing.Point(4, 32)
        Me.tabSemCertificado.Name = "tabSemCertificado"
        Me.tabSemCertificado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSemCertificado.Size = New System.Drawing.Size(776, 84)
        Me.tabSemCertificado.TabIndex = 1
        Me.tabSemCertificado.Text = "Pessoa Jurídica (Sem Certificado)"
        'btnTrocarImagem
        Me.btnTrocarImagem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTrocarImagem.Location = New System.Drawing.Point(428, 6)
        Me.btnTrocarImagem.Name = "btnTrocarImagem"
        Me.btnTrocarImagem.Size = New System.Drawing.Size(100, 28)
        Me.btnTrocarImagem.TabIndex = 77826
        Me.btnTrocarImagem.Text = "Trocar Imagem"
        Me.btnTrocarImagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTrocarImagem.UseVisualStyleBackColor = True
        Me.btnTrocarImagem.Visible = False
        'SolarLabel4
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(423, 35)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(105, 19)
        Me.SolarLabel4.TabIndex = 77825
        Me.SolarLabel4.Text = "Repita as Letras"
        Me.SolarLabel4.Visible = False
        'ttbLetras
        Me.ttbLetras.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ttbLetras.Location = New System.Drawing.Point(428, 55)
        Me.ttbLetras.Name = "ttbLetras"
        Me.ttbLetras.Size = New System.Drawing.Size(100, 26)
        Me.ttbLetras.TabIndex = 77824
        Me.ttbLetras.Visible = False
        'picLetras
        Me.picLetras.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLetras.Image = CType(resources.GetObject("picLetras.Image"), System.Drawing.Image)
        Me.picLetras.Location = New System.Drawing.Point(534, 3)
        Me.picLetras.Name = "picLetras"
        Me.picLetras.Size = New System.Drawing.Size(229, 80)
        Me.picLetras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLetras.TabIndex = 77823
        Me.picLetras.TabStop = False
        Me.picLetras.Visible = False
        'optIE
        Me.optIE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optIE.Location = New System.Drawing.Point(81, 34)
        Me.optIE.Name = "optIE"
        Me.optIE.Size = New System.Drawing.Size(59, 16)
        Me.optIE.TabIndex = 77822
        Me.optIE.Text = "I.E"
        Me.optIE.Visible = False
        'optCNPJ
        Me.optCNPJ.Checked = True
        Me.optCNPJ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCNPJ.Location = New System.Drawing.Point(17, 34)
        Me.optCNPJ.Name = "optCNPJ"
        Me.optCNPJ.Size = New System.Drawing.Size(59, 16)
        Me.optCNPJ.TabIndex = 77821
        Me.optCNPJ.TabStop = True
        Me.optCNPJ.Text = "CNPJ"
        'cboUFSintegra
        Me.cboUFSintegra.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUFSintegra.ArrowPersonalized = False
        Me.cboUFSintegra.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Style0
        Me.cboUFSintegra.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUFSintegra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUFSintegra.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUFSintegra.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboUFSintegra.FormattingEnabled = True
        Me.cboUFSintegra.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUFSintegra.Items.AddRange(New Object() {"", "BA", "SP", "MS", "MT", "GO", "DF", "ES"})
        Me.cboUFSintegra.Location = New System.Drawing.Point(230, 6)
        Me.cboUFSintegra.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NaoBloqueia
        Me.cboUFSintegra.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUFSintegra.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUFSintegra.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboUFSintegra.MEUWatermark = "Opcional"
        Me.cboUFSintegra.Name = "cboUFSintegra"
        Me.cboUFSintegra.PassaFoco = Nothing
        Me.cboUFSintegra.Size = New System.Drawing.Size(56, 25)
        Me.cboUFSintegra.SizeHeight = 25
        Me.cboUFSintegra.TabIndex = 77819
        Me.cboUFSintegra.Visible = False
        Me.cboUFSintegra.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUFSintegra.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Text
        Me.cboUFSintegra.WaterMarkText = "Opcional"
        'txtCNPJJuridicaSC
        Me.txtCNPJJuridicaSC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNPJJuridicaSC.ArrowPersonalized = False
        Me.txtCNPJJuridicaSC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtCNPJJuridicaSC.BackColor = System.Drawing.Color.White
        Me.txtCNPJJuridicaSC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNPJJuridicaSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJJuridicaSC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNPJJuridicaSC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCNPJJuridicaSC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCNPJJuridicaSC.Location = New System.Drawing.Point(59, 6)
        Me.txtCNPJJuridicaSC.MaxLength = 14
        Me.txtCNPJJuridicaSC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Número
        Me.txtCNPJJuridicaSC.MEUDecimais = 2
        Me.txtCNPJJuridicaSC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNPJJuridicaSC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNPJJuridicaSC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCNPJJuridicaSC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCNPJJuridicaSC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCNPJJuridicaSC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Me.txtCNPJJuridicaSC.Name = "txtCNPJJuridicaSC"
        Me.txtCNPJJuridicaSC.PassaFoco = Nothing
        Me.txtCNPJJuridicaSC.Size = New System.Drawing.Size(130, 25)
        Me.txtCNPJJuridicaSC.SizeHeight = 25
        Me.txtCNPJJuridicaSC.TabIndex = 77808
        Me.txtCNPJJuridicaSC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCNPJJuridicaSC.UF = Nothing
        Me.txtCNPJJuridicaSC.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCNPJJuridicaSC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCNPJJuridicaSC.WaterMarkText = "Digite o CNPJ"
        'SolarLabel5
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.Location = New System.Drawing.Point(195, 7)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel5.TabIndex = 77820
        Me.SolarLabel5.Text = "U.F"
        Me.SolarLabel5.Visible = False
        'SolarUIButtonRodape1
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(17, 54)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(269, 27)
        Me.SolarUIButtonRodape1.TabIndex = 77810
        Me.SolarUIButtonRodape1.Text = "Consultar"
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        'SolarLabel3
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel3.Location = New System.Drawing.Point(13, 8)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel3.TabIndex = 77809
        Me.SolarLabel3.Text = "CNPJ"
        'TabComCertificado
        Me.TabComCertificado.BackColor = System.Drawing.Color.White
        Me.TabComCertificado.Controls.Add(Me.SolarPanel3)
        Me.TabComCertificado.Controls.Add(Me.btnConsultarCT)
        Me.TabComCertificado.Controls.Add(Me.cboUF)
        Me.TabComCertificado.Controls.Add(Me.cboVersao)
        Me.TabComCertificado.Controls.Add(Me.txtOQ)
        Me.TabComCertificado.Controls.Add(Me.chkIE)
        Me.TabComCertificado.Controls.Add(Me.chkCNPJ)
        Me.TabComCertificado.Controls.Add(Me.chkCPF)
        Me.TabComCertificado.Controls.Add(Me.SolarLabel7)
        Me.TabComCertificado.Controls.Add(Me.SolarLabel6)
        Me.TabComCertificado.Controls.Add(Me.lblOQ)
        Me.TabComCertificado.Location = New System.Drawing.Point(4, 32)
        Me.TabComCertificado.Name = "TabComCertificado"
        Me.TabComCertificado.Padding = New System.Windows.Forms.Padding(3)
        Me.TabComCertificado.Size = New System.Drawing.Size(776, 84)
        Me.TabComCertificado.TabIndex = 2
        Me.TabComCertificado.Text = "Pessoa Jurídica (Com Certificado)"
        'SolarPanel3
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.optZeus)
        Me.SolarPanel3.Controls.Add(Me.optUninfe)
        Me.SolarPanel3.Location = New System.Drawing.Point(335, 23)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(156, 22)
        Me.SolarPanel3.TabIndex = 78179
        'optZeus
        Me.optZeus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZeus.Checked = True
        Me.optZeus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optZeus.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optZeus.ForeColor = System.Drawing.Color.SteelBlue
        Me.optZeus.Location = New System.Drawing.Point(83, 2)
        Me.optZeus.Name = "optZeus"
        Me.optZeus.Size = New System.Drawing.Size(49, 18)
        Me.optZeus.TabIndex = 78181
        Me.optZeus.TabStop = True
        Me.optZeus.Text = "Zeus"
        'optUninfe
        Me.optUninfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optUninfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUninfe.Font = New System.Drawing.Font("Segoe UI", 6.0!)
        Me.optUninfe.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUninfe.Location = New System.Drawing.Point(24, 2)
        Me.optUninfe.Name = "optUninfe"
        Me.optUninfe.Size = New System.Drawing.Size(49, 18)
        Me.optUninfe.TabIndex = 78180
        Me.optUninfe.Text = "Uninfe"
        Me.optUninfe.Visible = False
        'btnConsultarCT
        Me.btnConsultarCT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConsultarCT.AutoSize = True
        Me.btnConsultarCT.BackColor = System.Drawing.Color.LightGray
        Me.btnConsultarCT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConsultarCT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnConsultarCT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnConsultarCT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultarCT.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnConsultarCT.ForeColor = System.Drawing.Color.Black
        Me.btnConsultarCT.Location = New System.Drawing.Point(335, 51)
        Me.btnConsultarCT.Name = "btnConsultarCT"
        Me.btnConsultarCT.Size = New System.Drawing.Size(174, 25)
        Me.btnConsultarCT.TabIndex = 77819
        Me.btnConsultarCT.Text = "Consultar Usando Certificado"
        Me.btnConsultarCT.UseVisualStyleBackColor = False
        'cboUF
        Me.cboUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUF.ArrowPersonalized = False
        Me.cboUF.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Style0
        Me.cboUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboUF.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboUF.FormattingEnabled = True
        Me.cboUF.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUF.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUF.Location = New System.Drawing.Point(273, 52)
        Me.cboUF.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NaoBloqueia
        Me.cboUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUF.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUF.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboUF.MEUWatermark = "Opcional"
        Me.cboUF.Name = "cboUF"
        Me.cboUF.PassaFoco = Nothing
        Me.cboUF.Size = New System.Drawing.Size(56, 25)
        Me.cboUF.SizeHeight = 25
        Me.cboUF.TabIndex = 77817
        Me.cboUF.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUF.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Text
        Me.cboUF.WaterMarkText = "Opcional"
        'cboVersao
        Me.cboVersao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboVersao.ArrowPersonalized = False
        Me.cboVersao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Style0
        Me.cboVersao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboVersao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboVersao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVersao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboVersao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Tall
        Me.cboVersao.FormattingEnabled = True
        Me.cboVersao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboVersao.ItemHeight = 17
        Me.cboVersao.Items.AddRange(New Object() {"2.00", "3.10", "4.00"})
        Me.cboVersao.Location = New System.Drawing.Point(651, 51)
        Me.cboVersao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NaoBloqueia
        Me.cboVersao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboVersao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboVersao.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboVersao.MEUWatermark = "Opcional"
        Me.cboVersao.Name = "cboVersao"
        Me.cboVersao.PassaFoco = Nothing
        Me.cboVersao.Size = New System.Drawing.Size(81, 25)
        Me.cboVersao.SizeHeight = 25
        Me.cboVersao.TabIndex = 77815
        Me.cboVersao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboVersao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Text
        Me.cboVersao.WaterMarkText = "Opcional"
        'txtOQ
        Me.txtOQ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOQ.ArrowPersonalized = False
        Me.txtOQ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtOQ.BackColor = System.Drawing.Color.White
        Me.txtOQ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOQ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOQ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOQ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOQ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtOQ.Location = New System.Drawing.Point(137, 52)
        Me.txtOQ.MaxLength = 14
        Me.txtOQ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Número
        Me.txtOQ.MEUDecimais = 2
        Me.txtOQ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOQ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOQ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOQ.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOQ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtOQ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Me.txtOQ.Name = "txtOQ"
        Me.txtOQ.PassaFoco = Me.btnConsultarCT
        Me.txtOQ.Size = New System.Drawing.Size(130, 25)
        Me.txtOQ.SizeHeight = 25
        Me.txtOQ.TabIndex = 77810
        Me.txtOQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOQ.UF = Nothing
        Me.txtOQ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtOQ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtOQ.WaterMarkText = "Digite o CNPJ"
        'chkIE
        Me.chkIE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkIE.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkIE.Location = New System.Drawing.Point(12, 58)
        Me.chkIE.Name = "chkIE"
        Me.chkIE.Size = New System.Drawing.Size(119, 19)
        Me.chkIE.TabIndex = 77814
        Me.chkIE.Text = "Inscrição Estadual"
        'chkCNPJ
        Me.chkCNPJ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCNPJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCNPJ.Location = New System.Drawing.Point(12, 36)
        Me.chkCNPJ.Name = "chkCNPJ"
        Me.chkCNPJ.Size = New System.Drawing.Size(67, 19)
        Me.chkCNPJ.TabIndex = 77813
        Me.chkCNPJ.Text = "CNPJ"
        'chkCPF
        Me.chkCPF.Checked = True
        Me.chkCPF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCPF.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCPF.Location = New System.Drawing.Point(12, 13)
        Me.chkCPF.Name = "chkCPF"
        Me.chkCPF.Size = New System.Drawing.Size(55, 19)
        Me.chkCPF.TabIndex = 77812
        Me.chkCPF.TabStop = True
        Me.chkCPF.Text = "CPF"
        'SolarLabel7
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(271, 32)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel7.TabIndex = 77818
        Me.SolarLabel7.Text = "U.F"
        'SolarLabel6
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(647, 32)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(50, 19)
        Me.SolarLabel6.TabIndex = 77816
        Me.SolarLabel6.Text = "Versão"
        'lblOQ
        Me.lblOQ.AutoSize = True
        Me.lblOQ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblOQ.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblOQ.ForeColor = System.Drawing.Color.Navy
        Me.lblOQ.Location = New System.Drawing.Point(135, 32)
        Me.lblOQ.Margin = New System.Windows.Forms.Padding(3)
        Me.lblOQ.Name = "lblOQ"
        Me.lblOQ.Size = New System.Drawing.Size(33, 19)
        Me.lblOQ.TabIndex = 77811
        Me.lblOQ.Text = "CPF"
        'BagkUninfe
        Me.BagkUninfe.WorkerReportsProgress = True
        Me.BagkUninfe.WorkerSupportsCancellation = True
        'NsLabel2
        Me.NsLabel2.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel2.ForeColor = System.Drawing.Color.White
        Me.NsLabel2.Location = New System.Drawing.Point(12, 174)
        Me.NsLabel2.Name = "NsLabel2"
        Me.NsLabel2.Size = New System.Drawing.Size(440, 39)
        Me.NsLabel2.TabIndex = 77949
        Me.NsLabel2.Text = "Dados da Consulta"
        'txtxIE
        Me.txtxIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxIE.ArrowPersonalized = False
        Me.txtxIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxIE.BackColor = System.Drawing.SystemColors.Window
        Me.txtxIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxIE.Location = New System.Drawing.Point(497, 188)
        Me.txtxIE.MaxLength = 14
        Me.txtxIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Número
        Me.txtxIE.MEUDecimais = 2
        Me.txtxIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxIE.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Me.txtxIE.Name = "txtxIE"
        Me.txtxIE.PassaFoco = Nothing
        Me.txtxIE.Size = New System.Drawing.Size(130, 25)
        Me.txtxIE.SizeHeight = 25
        Me.txtxIE.TabIndex = 77820
        Me.txtxIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtxIE.UF = Nothing
        Me.txtxIE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtxIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxIE.WaterMarkText = "Inscrição Estadual"
        'txtCPF_CNPJ
        Me.txtCPF_CNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPF_CNPJ.ArrowPersonalized = False
        Me.txtCPF_CNPJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtCPF_CNPJ.BackColor = System.Drawing.SystemColors.Window
        Me.txtCPF_CNPJ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPF_CNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPF_CNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPF_CNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPF_CNPJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCPF_CNPJ.Location = New System.Drawing.Point(637, 188)
        Me.txtCPF_CNPJ.MaxLength = 14
        Me.txtCPF_CNPJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Número
        Me.txtCPF_CNPJ.MEUDecimais = 2
        Me.txtCPF_CNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPF_CNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPF_CNPJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPF_CNPJ.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCPF_CNPJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJ
        Me.txtCPF_CNPJ.Name = "txtCPF_CNPJ"
        Me.txtCPF_CNPJ.PassaFoco = Nothing
        Me.txtCPF_CNPJ.Size = New System.Drawing.Size(130, 25)
        Me.txtCPF_CNPJ.SizeHeight = 25
        Me.txtCPF_CNPJ.TabIndex = 77974
        Me.txtCPF_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCPF_CNPJ.UF = Nothing
        Me.txtCPF_CNPJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPF_CNPJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCPF_CNPJ.WaterMarkText = "CNPJ"
        'txtNasc
        Me.txtNasc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNasc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNasc.ArrowPersonalized = False
        Me.txtNasc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtNasc.BackColor = System.Drawing.SystemColors.Window
        Me.txtNasc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNasc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNasc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNasc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNasc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtNasc.Location = New System.Drawing.Point(688, 374)
        Me.txtNasc.MaxLength = 8
        Me.txtNasc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtNasc.MEUDecimais = 2
        Me.txtNasc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNasc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNasc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNasc.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNasc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNasc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtNasc.Name = "txtNasc"
        Me.txtNasc.PassaFoco = Nothing
        Me.txtNasc.Size = New System.Drawing.Size(80, 25)
        Me.txtNasc.SizeHeight = 25
        Me.txtNasc.TabIndex = 77972
        Me.txtNasc.UF = Nothing
        Me.txtNasc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNasc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtNasc.WaterMarkText = "Abertura"
        'lblNascCad
        Me.lblNascCad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNascCad.AutoSize = True
        Me.lblNascCad.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblNascCad.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.lblNascCad.ForeColor = System.Drawing.Color.Navy
        Me.lblNascCad.Location = New System.Drawing.Point(611, 376)
        Me.lblNascCad.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNascCad.Name = "lblNascCad"
        Me.lblNascCad.Size = New System.Drawing.Size(70, 19)
        Me.lblNascCad.TabIndex = 77973
        Me.lblNascCad.Text = "Abertura :"
        'MetroLabel40
        Me.MetroLabel40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel40.AutoSize = True
        Me.MetroLabel40.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel40.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel40.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel40.Location = New System.Drawing.Point(644, 315)
        Me.MetroLabel40.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel40.Name = "MetroLabel40"
        Me.MetroLabel40.Size = New System.Drawing.Size(41, 19)
        Me.MetroLabel40.TabIndex = 77971
        Me.MetroLabel40.Text = "IBGE:"
        'txtIBGE
        Me.txtIBGE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIBGE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIBGE.ArrowPersonalized = False
        Me.txtIBGE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtIBGE.BackColor = System.Drawing.SystemColors.Window
        Me.txtIBGE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIBGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIBGE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIBGE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIBGE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtIBGE.Location = New System.Drawing.Point(687, 312)
        Me.txtIBGE.MaxLength = 88888
        Me.txtIBGE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtIBGE.MEUDecimais = 2
        Me.txtIBGE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIBGE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIBGE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIBGE.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtIBGE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtIBGE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtIBGE.Name = "txtIBGE"
        Me.txtIBGE.PassaFoco = Nothing
        Me.txtIBGE.Size = New System.Drawing.Size(81, 25)
        Me.txtIBGE.SizeHeight = 25
        Me.txtIBGE.TabIndex = 77968
        Me.txtIBGE.UF = Nothing
        Me.txtIBGE.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtIBGE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtIBGE.WaterMarkText = "IBGE"
        'txtCEP
        Me.txtCEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCEP.ArrowPersonalized = False
        Me.txtCEP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtCEP.BackColor = System.Drawing.SystemColors.Window
        Me.txtCEP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCEP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCEP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCEP.Location = New System.Drawing.Point(687, 343)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtCEP.MEUDecimais = 2
        Me.txtCEP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCEP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCEP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCEP.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCEP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCEP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.PassaFoco = Nothing
        Me.txtCEP.Size = New System.Drawing.Size(80, 25)
        Me.txtCEP.SizeHeight = 25
        Me.txtCEP.TabIndex = 77969
        Me.txtCEP.UF = Nothing
        Me.txtCEP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCEP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtCEP.WaterMarkText = "CEP"
        'MetroLabel21
        Me.MetroLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel21.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel21.Location = New System.Drawing.Point(651, 346)
        Me.MetroLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel21.TabIndex = 77970
        Me.MetroLabel21.Text = "CEP:"
        'txtUF2
        Me.txtUF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUF2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUF2.ArrowPersonalized = False
        Me.txtUF2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtUF2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUF2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUF2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUF2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtUF2.Location = New System.Drawing.Point(596, 312)
        Me.txtUF2.MaxLength = 2
        Me.txtUF2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtUF2.MEUDecimais = 2
        Me.txtUF2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUF2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUF2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUF2.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtUF2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtUF2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtUF2.Name = "txtUF2"
        Me.txtUF2.PassaFoco = Nothing
        Me.txtUF2.Size = New System.Drawing.Size(42, 25)
        Me.txtUF2.SizeHeight = 25
        Me.txtUF2.TabIndex = 77963
        Me.txtUF2.UF = Nothing
        Me.txtUF2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUF2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtUF2.WaterMarkText = "U.F"
        'txtxEnder
        Me.txtxEnder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxEnder.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxEnder.ArrowPersonalized = False
        Me.txtxEnder.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxEnder.BackColor = System.Drawing.SystemColors.Window
        Me.txtxEnder.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxEnder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxEnder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxEnder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxEnder.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxEnder.Location = New System.Drawing.Point(85, 281)
        Me.txtxEnder.MaxLength = 140
        Me.txtxEnder.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtxEnder.MEUDecimais = 2
        Me.txtxEnder.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxEnder.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxEnder.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxEnder.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxEnder.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxEnder.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtxEnder.Name = "txtxEnder"
        Me.txtxEnder.PassaFoco = Nothing
        Me.txtxEnder.Size = New System.Drawing.Size(682, 25)
        Me.txtxEnder.SizeHeight = 25
        Me.txtxEnder.TabIndex = 77960
        Me.txtxEnder.UF = Nothing
        Me.txtxEnder.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxEnder.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxEnder.WaterMarkText = "Endereço"
        'txtxBairro
        Me.txtxBairro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxBairro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxBairro.ArrowPersonalized = False
        Me.txtxBairro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxBairro.BackColor = System.Drawing.SystemColors.Window
        Me.txtxBairro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxBairro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxBairro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxBairro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxBairro.Location = New System.Drawing.Point(120, 343)
        Me.txtxBairro.MaxLength = 150
        Me.txtxBairro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtxBairro.MEUDecimais = 2
        Me.txtxBairro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxBairro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxBairro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxBairro.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxBairro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxBairro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtxBairro.Name = "txtxBairro"
        Me.txtxBairro.PassaFoco = Nothing
        Me.txtxBairro.Size = New System.Drawing.Size(345, 25)
        Me.txtxBairro.SizeHeight = 25
        Me.txtxBairro.TabIndex = 77961
        Me.txtxBairro.UF = Nothing
        Me.txtxBairro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxBairro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxBairro.WaterMarkText = "Bairro"
        'txtxMun
        Me.txtxMun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxMun.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxMun.ArrowPersonalized = False
        Me.txtxMun.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxMun.BackColor = System.Drawing.SystemColors.Window
        Me.txtxMun.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxMun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxMun.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxMun.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxMun.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxMun.Location = New System.Drawing.Point(85, 312)
        Me.txtxMun.MaxLength = 150
        Me.txtxMun.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtxMun.MEUDecimais = 2
        Me.txtxMun.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxMun.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxMun.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxMun.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxMun.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxMun.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtxMun.Name = "txtxMun"
        Me.txtxMun.PassaFoco = Nothing
        Me.txtxMun.Size = New System.Drawing.Size(446, 25)
        Me.txtxMun.SizeHeight = 25
        Me.txtxMun.TabIndex = 77962
        Me.txtxMun.UF = Nothing
        Me.txtxMun.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxMun.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxMun.WaterMarkText = "Município"
        'MetroLabel24
        Me.MetroLabel24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel24.AutoSize = True
        Me.MetroLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel24.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel24.Location = New System.Drawing.Point(52, 346)
        Me.MetroLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel24.Name = "MetroLabel24"
        Me.MetroLabel24.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel24.TabIndex = 77965
        Me.MetroLabel24.Text = "Bairro :"
        'MetroLabel22
        Me.MetroLabel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(537, 314)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel22.TabIndex = 77967
        Me.MetroLabel22.Text = "Estado:"
        'MetroLabel23
        Me.MetroLabel23.AutoSize = True
        Me.MetroLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel23.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel23.Location = New System.Drawing.Point(17, 314)
        Me.MetroLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel23.Name = "MetroLabel23"
        Me.MetroLabel23.Size = New System.Drawing.Size(54, 19)
        Me.MetroLabel23.TabIndex = 77966
        Me.MetroLabel23.Text = "Cidade:"
        'MetroLabel27
        Me.MetroLabel27.AutoSize = True
        Me.MetroLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel27.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel27.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel27.Location = New System.Drawing.Point(17, 283)
        Me.MetroLabel27.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel27.Name = "MetroLabel27"
        Me.MetroLabel27.Size = New System.Drawing.Size(68, 19)
        Me.MetroLabel27.TabIndex = 77964
        Me.MetroLabel27.Text = "Endereço:"
        'MetroLabel28
        Me.MetroLabel28.AutoSize = True
        Me.MetroLabel28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel28.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel28.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel28.Location = New System.Drawing.Point(17, 252)
        Me.MetroLabel28.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel28.Name = "MetroLabel28"
        Me.MetroLabel28.Size = New System.Drawing.Size(62, 19)
        Me.MetroLabel28.TabIndex = 77959
        Me.MetroLabel28.Text = "Fantasia:"
        'txtxFant
        Me.txtxFant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxFant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxFant.ArrowPersonalized = False
        Me.txtxFant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxFant.BackColor = System.Drawing.SystemColors.Window
        Me.txtxFant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxFant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxFant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxFant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxFant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxFant.Location = New System.Drawing.Point(85, 250)
        Me.txtxFant.MaxLength = 150
        Me.txtxFant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtxFant.MEUDecimais = 2
        Me.txtxFant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxFant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxFant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxFant.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxFant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxFant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtxFant.Name = "txtxFant"
        Me.txtxFant.PassaFoco = Nothing
        Me.txtxFant.Size = New System.Drawing.Size(682, 25)
        Me.txtxFant.SizeHeight = 25
        Me.txtxFant.TabIndex = 77958
        Me.txtxFant.UF = Nothing
        Me.txtxFant.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxFant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxFant.WaterMarkText = "Fantasia"
        'btnDesistir
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesistir.AutoSize = True
        Me.btnDesistir.BackColor = System.Drawing.Color.LightGray
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.Black
        Me.btnDesistir.Location = New System.Drawing.Point(675, 423)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(93, 27)
        Me.btnDesistir.TabIndex = 77956
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.UseVisualStyleBackColor = False
        'btnUsar
        Me.btnUsar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUsar.AutoSize = True
        Me.btnUsar.BackColor = System.Drawing.Color.LightGray
        Me.btnUsar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUsar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnUsar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnUsar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUsar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUsar.ForeColor = System.Drawing.Color.Black
        Me.btnUsar.Location = New System.Drawing.Point(576, 423)
        Me.btnUsar.Name = "btnUsar"
        Me.btnUsar.Size = New System.Drawing.Size(93, 27)
        Me.btnUsar.TabIndex = 77957
        Me.btnUsar.Text = "Usar Este"
        Me.btnUsar.UseVisualStyleBackColor = False
        'SolarLabel2
        Me.SolarLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(17, 376)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(54, 19)
        Me.SolarLabel2.TabIndex = 77955
        Me.SolarLabel2.Text = "Outras:"
        'txtSit
        Me.txtSit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSit.ArrowPersonalized = False
        Me.txtSit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtSit.BackColor = System.Drawing.SystemColors.Window
        Me.txtSit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtSit.Location = New System.Drawing.Point(86, 374)
        Me.txtSit.MaxLength = 150
        Me.txtSit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtSit.MEUDecimais = 2
        Me.txtSit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSit.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtSit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtSit.Multiline = True
        Me.txtSit.Name = "txtSit"
        Me.txtSit.PassaFoco = Nothing
        Me.txtSit.Size = New System.Drawing.Size(454, 76)
        Me.txtSit.SizeHeight = 25
        Me.txtSit.TabIndex = 77954
        Me.txtSit.UF = Nothing
        Me.txtSit.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtSit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtSit.WaterMarkText = "Situação do Cadastro"
        'MetroLabel29
        Me.MetroLabel29.AutoSize = True
        Me.MetroLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel29.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.MetroLabel29.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel29.Location = New System.Drawing.Point(17, 221)
        Me.MetroLabel29.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel29.Name = "MetroLabel29"
        Me.MetroLabel29.Size = New System.Drawing.Size(49, 19)
        Me.MetroLabel29.TabIndex = 77952
        Me.MetroLabel29.Text = "Nome:"
        'txtxNome
        Me.txtxNome.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxNome.ArrowPersonalized = False
        Me.txtxNome.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtxNome.BackColor = System.Drawing.SystemColors.Window
        Me.txtxNome.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtxNome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxNome.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxNome.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtxNome.Location = New System.Drawing.Point(85, 219)
        Me.txtxNome.MaxLength = 150
        Me.txtxNome.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtxNome.MEUDecimais = 2
        Me.txtxNome.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxNome.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxNome.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxNome.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxNome.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxNome.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtxNome.Name = "txtxNome"
        Me.txtxNome.PassaFoco = Nothing
        Me.txtxNome.Size = New System.Drawing.Size(683, 25)
        Me.txtxNome.SizeHeight = 25
        Me.txtxNome.TabIndex = 77951
        Me.txtxNome.UF = Nothing
        Me.txtxNome.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxNome.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtxNome.WaterMarkText = "Nome da Pessoa"
        'SolarPanel1
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 456)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(784, 28)
        Me.SolarPanel1.TabIndex = 77948
        'lblUsuario
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(433, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        'lblVersao
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        'SolarBarraMenu
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(784, 42)
        Me.SolarBarraMenu.TabIndex = 77946
        'NsLabel1
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(432, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Dados em Consultas Online"
        'SolarPanel2
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(727, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        'NsControlButton2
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
        'NsControlButton1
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
        'PictureBox1
        Me.PictureBox1.Image = My.Resources.Resources.coletarDadosOnlineVerde
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        'lblRight
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(780, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 414)
        Me.lblRight.TabIndex = 78177
        'lblLeft
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 414)
        Me.lblLeft.TabIndex = 78178
        'SolarLabel8
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(493, 169)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(117, 19)
        Me.SolarLabel8.TabIndex = 78179
        Me.SolarLabel8.Text = "Inscrição Estadual"
        'SolarLabel9
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(633, 169)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel9.TabIndex = 78180
        Me.SolarLabel9.Text = "CNPJ"
        'txtFone
        Me.txtFone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFone.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone.ArrowPersonalized = False
        Me.txtFone.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Style0
        Me.txtFone.BackColor = System.Drawing.SystemColors.Window
        Me.txtFone.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtFone.Location = New System.Drawing.Point(534, 344)
        Me.txtFone.MaxLength = 8
        Me.txtFone.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtFone.MEUDecimais = 2
        Me.txtFone.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtFone.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFone.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Data
        Me.txtFone.Name = "txtFone"
        Me.txtFone.PassaFoco = Nothing
        Me.txtFone.Size = New System.Drawing.Size(116, 25)
        Me.txtFone.SizeHeight = 25
        Me.txtFone.TabIndex = 78181
        Me.txtFone.UF = Nothing
        Me.txtFone.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFone.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Text
        Me.txtFone.WaterMarkText = "TELEFONE"
        'SolarLabel10
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(469, 346)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(62, 19)
        Me.SolarLabel10.TabIndex = 78182
        Me.SolarLabel10.Text = "Telefone:"
        'bkgInternet
        Me.bkgInternet.WorkerReportsProgress = True
        Me.bkgInternet.WorkerSupportsCancellation = True
        'frmColetarDadosOnline
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 484)
        Me.Controls.Add(Me.txtFone)
        Me.Controls.Add(Me.SolarLabel10)
        Me.Controls.Add(Me.SolarLabel9)
        Me.Controls.Add(Me.SolarLabel8)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.txtxIE)
        Me.Controls.Add(Me.txtCPF_CNPJ)
        Me.Controls.Add(Me.txtNasc)
        Me.Controls.Add(Me.lblNascCad)
        Me.Controls.Add(Me.MetroLabel40)
        Me.Controls.Add(Me.txtIBGE)
        Me.Controls.Add(Me.txtCEP)
        Me.Controls.Add(Me.MetroLabel21)
        Me.Controls.Add(Me.txtUF2)
        Me.Controls.Add(Me.txtxEnder)
        Me.Controls.Add(Me.txtxBairro)
        Me.Controls.Add(Me.txtxMun)
        Me.Controls.Add(Me.MetroLabel24)
        Me.Controls.Add(Me.MetroLabel22)
        Me.Controls.Add(Me.MetroLabel23)
        Me.Controls.Add(Me.MetroLabel27)
        Me.Controls.Add(Me.MetroLabel28)
        Me.Controls.Add(Me.txtxFant)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnUsar)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtSit)
        Me.Controls.Add(Me.MetroLabel29)
        Me.Controls.Add(Me.txtxNome)
        Me.Controls.Add(Me.NsLabel2)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.tabOpcoes)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmColetarDadosOnline"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dados Online Sefaz ou Portal NFe"
        Me.tabOpcoes.ResumeLayout(False)
        Me.tabCPFFisica.ResumeLayout(False)
        Me.tabCPFFisica.PerformLayout()
        Me.tabSemCertificado.ResumeLayout(False)
        Me.tabSemCertificado.PerformLayout()
        CType(Me.picLetras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabComCertificado.ResumeLayout(False)
        Me.TabComCertificado.PerformLayout()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
