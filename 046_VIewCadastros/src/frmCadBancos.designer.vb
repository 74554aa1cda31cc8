Partial Class frmCadBancos
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadBancos))
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnCadastros = New System.Windows.Forms.Panel()
        Me.SolarLabel21 = New Solar.Core.SolarLabel()
        Me.cboDesab = New Solar.Core.SolarComboBox_()
        Me.SolarLabel20 = New Solar.Core.SolarLabel()
        Me.cboHomologado = New Solar.Core.SolarComboBox_()
        Me.txtFiller2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel18 = New Solar.Core.SolarLabel()
        Me.txtFiller1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel19 = New Solar.Core.SolarLabel()
        Me.txtTipoCarteira = New Solar.Core.SolarTextBox_()
        Me.Carteira = New Solar.Core.SolarLabel()
        Me.txtTipoCobranca = New Solar.Core.SolarTextBox_()
        Me.SolarLabel17 = New Solar.Core.SolarLabel()
        Me.txtPostoCob = New Solar.Core.SolarTextBox_()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.txtseqLocal = New Solar.Core.SolarTextBox_()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.txtseqBanco = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtCarteira = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtPrinter = New Solar.Core.SolarTextBox_()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtCCorrentista = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtFone = New Solar.Core.SolarTextBox_()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtUF = New Solar.Core.SolarTextBox_()
        Me.txtCid = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtdigCC = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtCCor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtDigAg = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtAgencia = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtNBCo = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtCBco = New Solar.Core.SolarTextBox_()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.tabBancos = New System.Windows.Forms.TabControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2.SuspendLayout()
        Me.pnCadastros.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tabBancos.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 429)
        Me.lblLeft.TabIndex = 78186
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(942, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 429)
        Me.lblRight.TabIndex = 78185
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnCadastros)
        Me.TabPage2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TabPage2.Location = New System.Drawing.Point(4, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(925, 333)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dados do Banco"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.Controls.Add(Me.SolarLabel21)
        Me.pnCadastros.Controls.Add(Me.cboDesab)
        Me.pnCadastros.Controls.Add(Me.SolarLabel20)
        Me.pnCadastros.Controls.Add(Me.cboHomologado)
        Me.pnCadastros.Controls.Add(Me.txtFiller2)
        Me.pnCadastros.Controls.Add(Me.SolarLabel18)
        Me.pnCadastros.Controls.Add(Me.txtFiller1)
        Me.pnCadastros.Controls.Add(Me.SolarLabel19)
        Me.pnCadastros.Controls.Add(Me.txtTipoCarteira)
        Me.pnCadastros.Controls.Add(Me.Carteira)
        Me.pnCadastros.Controls.Add(Me.txtTipoCobranca)
        Me.pnCadastros.Controls.Add(Me.SolarLabel17)
        Me.pnCadastros.Controls.Add(Me.txtPostoCob)
        Me.pnCadastros.Controls.Add(Me.SolarLabel16)
        Me.pnCadastros.Controls.Add(Me.SolarLabel15)
        Me.pnCadastros.Controls.Add(Me.txtseqLocal)
        Me.pnCadastros.Controls.Add(Me.SolarLabel14)
        Me.pnCadastros.Controls.Add(Me.txtseqBanco)
        Me.pnCadastros.Controls.Add(Me.SolarLabel13)
        Me.pnCadastros.Controls.Add(Me.txtCarteira)
        Me.pnCadastros.Controls.Add(Me.SolarLabel12)
        Me.pnCadastros.Controls.Add(Me.txtPrinter)
        Me.pnCadastros.Controls.Add(Me.Label5)
        Me.pnCadastros.Controls.Add(Me.SolarLabel11)
        Me.pnCadastros.Controls.Add(Me.SolarLabel10)
        Me.pnCadastros.Controls.Add(Me.txtCCorrentista)
        Me.pnCadastros.Controls.Add(Me.SolarLabel9)
        Me.pnCadastros.Controls.Add(Me.txtFone)
        Me.pnCadastros.Controls.Add(Me.SolarLabel8)
        Me.pnCadastros.Controls.Add(Me.txtUF)
        Me.pnCadastros.Controls.Add(Me.SolarLabel7)
        Me.pnCadastros.Controls.Add(Me.txtCid)
        Me.pnCadastros.Controls.Add(Me.SolarLabel5)
        Me.pnCadastros.Controls.Add(Me.txtdigCC)
        Me.pnCadastros.Controls.Add(Me.SolarLabel6)
        Me.pnCadastros.Controls.Add(Me.txtCCor)
        Me.pnCadastros.Controls.Add(Me.SolarLabel4)
        Me.pnCadastros.Controls.Add(Me.txtDigAg)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.txtAgencia)
        Me.pnCadastros.Controls.Add(Me.SolarLabel2)
        Me.pnCadastros.Controls.Add(Me.txtNBCo)
        Me.pnCadastros.Controls.Add(Me.SolarLabel1)
        Me.pnCadastros.Controls.Add(Me.txtCBco)
        Me.pnCadastros.Controls.Add(Me.ShapeContainer1)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(919, 327)
        Me.pnCadastros.TabIndex = 0
        '
        'SolarLabel21
        '
        Me.SolarLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel21.Location = New System.Drawing.Point(558, 269)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(74, 19)
        Me.SolarLabel21.TabIndex = 78268
        Me.SolarLabel21.Text = "Bloqueado"
        Me.SolarLabel21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboDesab
        '
        Me.cboDesab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDesab.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboDesab.ArrowPersonalized = False
        Me.cboDesab.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Fechado
        Me.cboDesab.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboDesab.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboDesab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDesab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesab.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboDesab.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboDesab.FormattingEnabled = True
        Me.cboDesab.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboDesab.ItemHeight = 17
        Me.cboDesab.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboDesab.Location = New System.Drawing.Point(562, 294)
        Me.cboDesab.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboDesab.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboDesab.MEULostFocusColor = System.Drawing.Color.White
        Me.cboDesab.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboDesab.MEUWatermark = "Opcional"
        Me.cboDesab.Name = "cboDesab"
        Me.cboDesab.PassaFoco = Nothing
        Me.cboDesab.Size = New System.Drawing.Size(80, 25)
        Me.cboDesab.SizeHeight = 25
        Me.cboDesab.TabIndex = 78267
        Me.cboDesab.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboDesab.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Antigo
        Me.cboDesab.WaterMarkText = "Opcional"
        '
        'SolarLabel20
        '
        Me.SolarLabel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel20.AutoSize = True
        Me.SolarLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel20.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel20.Location = New System.Drawing.Point(644, 269)
        Me.SolarLabel20.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel20.Name = "SolarLabel20"
        Me.SolarLabel20.Size = New System.Drawing.Size(89, 19)
        Me.SolarLabel20.TabIndex = 78266
        Me.SolarLabel20.Text = "Homologado"
        Me.SolarLabel20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboHomologado
        '
        Me.cboHomologado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHomologado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboHomologado.ArrowPersonalized = False
        Me.cboHomologado.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Fechado
        Me.cboHomologado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboHomologado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboHomologado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboHomologado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHomologado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboHomologado.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboHomologado.FormattingEnabled = True
        Me.cboHomologado.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboHomologado.ItemHeight = 17
        Me.cboHomologado.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboHomologado.Location = New System.Drawing.Point(648, 294)
        Me.cboHomologado.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboHomologado.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboHomologado.MEULostFocusColor = System.Drawing.Color.White
        Me.cboHomologado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboHomologado.MEUWatermark = "Opcional"
        Me.cboHomologado.Name = "cboHomologado"
        Me.cboHomologado.PassaFoco = Nothing
        Me.cboHomologado.Size = New System.Drawing.Size(80, 25)
        Me.cboHomologado.SizeHeight = 25
        Me.cboHomologado.TabIndex = 19
        Me.cboHomologado.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboHomologado.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Antigo
        Me.cboHomologado.WaterMarkText = "Opcional"
        '
        'txtFiller2
        '
        Me.txtFiller2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiller2.ArrowPersonalized = False
        Me.txtFiller2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtFiller2.BackColor = System.Drawing.Color.White
        Me.txtFiller2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFiller2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiller2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiller2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiller2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiller2.Location = New System.Drawing.Point(333, 297)
        Me.txtFiller2.MaxLength = 2
        Me.txtFiller2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtFiller2.MEUDecimais = 2
        Me.txtFiller2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiller2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiller2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFiller2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiller2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiller2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtFiller2.Name = "txtFiller2"
        Me.txtFiller2.PassaFoco = Me.cboHomologado
        Me.txtFiller2.Size = New System.Drawing.Size(66, 25)
        Me.txtFiller2.SizeHeight = 25
        Me.txtFiller2.TabIndex = 18
        Me.txtFiller2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFiller2, "Utilizado apenas em caso de Homologação para o Banco SICREDI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estes dados deve" & _
                "m ser obtidos junto ao banco." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Filler2")
        Me.txtFiller2.UF = Nothing
        Me.txtFiller2.WaterMarkColor = System.Drawing.Color.White
        Me.txtFiller2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtFiller2.WaterMarkText = "Opcional"
        '
        'SolarLabel18
        '
        Me.SolarLabel18.AutoSize = True
        Me.SolarLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel18.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel18.Location = New System.Drawing.Point(329, 279)
        Me.SolarLabel18.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel18.Name = "SolarLabel18"
        Me.SolarLabel18.Size = New System.Drawing.Size(45, 19)
        Me.SolarLabel18.TabIndex = 78263
        Me.SolarLabel18.Text = "Filler2"
        '
        'txtFiller1
        '
        Me.txtFiller1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiller1.ArrowPersonalized = False
        Me.txtFiller1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtFiller1.BackColor = System.Drawing.Color.White
        Me.txtFiller1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFiller1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiller1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiller1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFiller1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFiller1.Location = New System.Drawing.Point(261, 297)
        Me.txtFiller1.MaxLength = 2
        Me.txtFiller1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtFiller1.MEUDecimais = 2
        Me.txtFiller1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiller1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiller1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFiller1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiller1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiller1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtFiller1.Name = "txtFiller1"
        Me.txtFiller1.PassaFoco = Me.txtFiller2
        Me.txtFiller1.Size = New System.Drawing.Size(66, 25)
        Me.txtFiller1.SizeHeight = 25
        Me.txtFiller1.TabIndex = 17
        Me.txtFiller1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFiller1, "Utilizado apenas em caso de Homologação para o Banco SICREDI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estes dados deve" & _
                "m ser obtidos junto ao banco." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Filler1")
        Me.txtFiller1.UF = Nothing
        Me.txtFiller1.WaterMarkColor = System.Drawing.Color.White
        Me.txtFiller1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtFiller1.WaterMarkText = "Opcional"
        '
        'SolarLabel19
        '
        Me.SolarLabel19.AutoSize = True
        Me.SolarLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel19.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel19.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel19.Location = New System.Drawing.Point(257, 279)
        Me.SolarLabel19.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel19.Name = "SolarLabel19"
        Me.SolarLabel19.Size = New System.Drawing.Size(45, 19)
        Me.SolarLabel19.TabIndex = 78261
        Me.SolarLabel19.Text = "Filler1"
        '
        'txtTipoCarteira
        '
        Me.txtTipoCarteira.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTipoCarteira.ArrowPersonalized = False
        Me.txtTipoCarteira.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtTipoCarteira.BackColor = System.Drawing.Color.White
        Me.txtTipoCarteira.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTipoCarteira.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipoCarteira.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoCarteira.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTipoCarteira.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTipoCarteira.Location = New System.Drawing.Point(184, 297)
        Me.txtTipoCarteira.MaxLength = 3
        Me.txtTipoCarteira.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtTipoCarteira.MEUDecimais = 2
        Me.txtTipoCarteira.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTipoCarteira.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTipoCarteira.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTipoCarteira.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTipoCarteira.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTipoCarteira.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtTipoCarteira.Name = "txtTipoCarteira"
        Me.txtTipoCarteira.PassaFoco = Me.txtFiller1
        Me.txtTipoCarteira.Size = New System.Drawing.Size(66, 25)
        Me.txtTipoCarteira.SizeHeight = 25
        Me.txtTipoCarteira.TabIndex = 16
        Me.txtTipoCarteira.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTipoCarteira, "Utilizado apenas em caso de Homologação para o Banco SICREDI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estes dados deve" & _
                "m ser obtidos junto ao banco." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tipo Carteira")
        Me.txtTipoCarteira.UF = Nothing
        Me.txtTipoCarteira.WaterMarkColor = System.Drawing.Color.White
        Me.txtTipoCarteira.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtTipoCarteira.WaterMarkText = "Opcional"
        '
        'Carteira
        '
        Me.Carteira.AutoSize = True
        Me.Carteira.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Carteira.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.Carteira.ForeColor = System.Drawing.Color.Navy
        Me.Carteira.Location = New System.Drawing.Point(180, 279)
        Me.Carteira.Margin = New System.Windows.Forms.Padding(3)
        Me.Carteira.Name = "Carteira"
        Me.Carteira.Size = New System.Drawing.Size(74, 19)
        Me.Carteira.TabIndex = 78259
        Me.Carteira.Text = "Tipo.. Cart."
        '
        'txtTipoCobranca
        '
        Me.txtTipoCobranca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTipoCobranca.ArrowPersonalized = False
        Me.txtTipoCobranca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtTipoCobranca.BackColor = System.Drawing.Color.White
        Me.txtTipoCobranca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTipoCobranca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTipoCobranca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoCobranca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTipoCobranca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTipoCobranca.Location = New System.Drawing.Point(107, 297)
        Me.txtTipoCobranca.MaxLength = 3
        Me.txtTipoCobranca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtTipoCobranca.MEUDecimais = 2
        Me.txtTipoCobranca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTipoCobranca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTipoCobranca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTipoCobranca.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTipoCobranca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTipoCobranca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtTipoCobranca.Name = "txtTipoCobranca"
        Me.txtTipoCobranca.PassaFoco = Me.txtTipoCarteira
        Me.txtTipoCobranca.Size = New System.Drawing.Size(66, 25)
        Me.txtTipoCobranca.SizeHeight = 25
        Me.txtTipoCobranca.TabIndex = 15
        Me.txtTipoCobranca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTipoCobranca, "Utilizado apenas em caso de Homologação para o Banco SICREDI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estes dados deve" & _
                "m ser obtidos junto ao banco." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tipo Cobrança")
        Me.txtTipoCobranca.UF = Nothing
        Me.txtTipoCobranca.WaterMarkColor = System.Drawing.Color.White
        Me.txtTipoCobranca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtTipoCobranca.WaterMarkText = "Opcional"
        '
        'SolarLabel17
        '
        Me.SolarLabel17.AutoSize = True
        Me.SolarLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel17.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel17.Location = New System.Drawing.Point(103, 279)
        Me.SolarLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel17.Name = "SolarLabel17"
        Me.SolarLabel17.Size = New System.Drawing.Size(67, 19)
        Me.SolarLabel17.TabIndex = 78257
        Me.SolarLabel17.Text = "Cobrança"
        '
        'txtPostoCob
        '
        Me.txtPostoCob.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPostoCob.ArrowPersonalized = False
        Me.txtPostoCob.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtPostoCob.BackColor = System.Drawing.Color.White
        Me.txtPostoCob.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPostoCob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostoCob.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPostoCob.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPostoCob.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPostoCob.Location = New System.Drawing.Point(30, 297)
        Me.txtPostoCob.MaxLength = 3
        Me.txtPostoCob.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtPostoCob.MEUDecimais = 2
        Me.txtPostoCob.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPostoCob.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPostoCob.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPostoCob.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPostoCob.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPostoCob.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtPostoCob.Name = "txtPostoCob"
        Me.txtPostoCob.PassaFoco = Me.txtTipoCobranca
        Me.txtPostoCob.Size = New System.Drawing.Size(66, 25)
        Me.txtPostoCob.SizeHeight = 25
        Me.txtPostoCob.TabIndex = 14
        Me.txtPostoCob.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPostoCob, "Utilizado apenas em caso de Homologação para o Banco SICREDI." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estes dados deve" & _
                "m ser obtidos junto ao banco.")
        Me.txtPostoCob.UF = Nothing
        Me.txtPostoCob.WaterMarkColor = System.Drawing.Color.White
        Me.txtPostoCob.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtPostoCob.WaterMarkText = "Opcional"
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(26, 279)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(75, 19)
        Me.SolarLabel16.TabIndex = 78255
        Me.SolarLabel16.Text = "Posto Cob."
        '
        'SolarLabel15
        '
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(383, 231)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(105, 19)
        Me.SolarLabel15.TabIndex = 78254
        Me.SolarLabel15.Text = "Sequencia Local"
        Me.ToolTip1.SetToolTip(Me.SolarLabel15, resources.GetString("SolarLabel15.ToolTip"))
        '
        'txtseqLocal
        '
        Me.txtseqLocal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtseqLocal.ArrowPersonalized = False
        Me.txtseqLocal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtseqLocal.BackColor = System.Drawing.Color.White
        Me.txtseqLocal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtseqLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseqLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtseqLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtseqLocal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtseqLocal.Location = New System.Drawing.Point(386, 250)
        Me.txtseqLocal.MaxLength = 10
        Me.txtseqLocal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtseqLocal.MEUDecimais = 2
        Me.txtseqLocal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtseqLocal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtseqLocal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtseqLocal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtseqLocal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtseqLocal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtseqLocal.Name = "txtseqLocal"
        Me.txtseqLocal.PassaFoco = Me.txtPostoCob
        Me.txtseqLocal.Size = New System.Drawing.Size(128, 25)
        Me.txtseqLocal.SizeHeight = 25
        Me.txtseqLocal.TabIndex = 13
        Me.txtseqLocal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtseqLocal, "Numeral de ONDE você quer que os boletos sejam criados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exemplo : se " & _
                "desejo que meu boleto seja número 150 coloco neste campo 149.")
        Me.txtseqLocal.UF = Nothing
        Me.txtseqLocal.WaterMarkColor = System.Drawing.Color.White
        Me.txtseqLocal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtseqLocal.WaterMarkText = "Opcional"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.AutoSize = True
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel14.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel14.Location = New System.Drawing.Point(249, 231)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(111, 19)
        Me.SolarLabel14.TabIndex = 78252
        Me.SolarLabel14.Text = "Sequencia Banco"
        Me.ToolTip1.SetToolTip(Me.SolarLabel14, resources.GetString("SolarLabel14.ToolTip"))
        '
        'txtseqBanco
        '
        Me.txtseqBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtseqBanco.ArrowPersonalized = False
        Me.txtseqBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtseqBanco.BackColor = System.Drawing.Color.White
        Me.txtseqBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtseqBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseqBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtseqBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtseqBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtseqBanco.Location = New System.Drawing.Point(252, 250)
        Me.txtseqBanco.MaxLength = 10
        Me.txtseqBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtseqBanco.MEUDecimais = 2
        Me.txtseqBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtseqBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtseqBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtseqBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtseqBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtseqBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtseqBanco.Name = "txtseqBanco"
        Me.txtseqBanco.PassaFoco = Me.txtseqLocal
        Me.txtseqBanco.Size = New System.Drawing.Size(128, 25)
        Me.txtseqBanco.SizeHeight = 25
        Me.txtseqBanco.TabIndex = 12
        Me.txtseqBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtseqBanco, "Em alguns casos o campo convênio é apenas tratado pelo valor contido no campo CON" & _
                "TA.")
        Me.txtseqBanco.UF = Nothing
        Me.txtseqBanco.WaterMarkColor = System.Drawing.Color.White
        Me.txtseqBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtseqBanco.WaterMarkText = "Opcional"
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(160, 231)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel13.TabIndex = 78250
        Me.SolarLabel13.Text = "Carteira"
        '
        'txtCarteira
        '
        Me.txtCarteira.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCarteira.ArrowPersonalized = False
        Me.txtCarteira.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtCarteira.BackColor = System.Drawing.Color.White
        Me.txtCarteira.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCarteira.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCarteira.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarteira.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCarteira.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCarteira.Location = New System.Drawing.Point(163, 250)
        Me.txtCarteira.MaxLength = 5
        Me.txtCarteira.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCarteira.MEUDecimais = 2
        Me.txtCarteira.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCarteira.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCarteira.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCarteira.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCarteira.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCarteira.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtCarteira.Name = "txtCarteira"
        Me.txtCarteira.PassaFoco = Me.txtseqBanco
        Me.txtCarteira.Size = New System.Drawing.Size(83, 25)
        Me.txtCarteira.SizeHeight = 25
        Me.txtCarteira.TabIndex = 11
        Me.txtCarteira.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCarteira, "Em alguns casos o campo carteira poderá ser acompanhado de variação como" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o Banco do Br" & _
                "asil Carteira 17/027")
        Me.txtCarteira.UF = Nothing
        Me.txtCarteira.WaterMarkColor = System.Drawing.Color.White
        Me.txtCarteira.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtCarteira.WaterMarkText = "Opcional"
        '
        'SolarLabel12
        '
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(26, 231)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(67, 19)
        Me.SolarLabel12.TabIndex = 78248
        Me.SolarLabel12.Text = "Convênio"
        '
        'txtPrinter
        '
        Me.txtPrinter.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPrinter.ArrowPersonalized = False
        Me.txtPrinter.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtPrinter.BackColor = System.Drawing.Color.White
        Me.txtPrinter.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPrinter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrinter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrinter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrinter.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPrinter.Location = New System.Drawing.Point(29, 250)
        Me.txtPrinter.MaxLength = 10
        Me.txtPrinter.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtPrinter.MEUDecimais = 2
        Me.txtPrinter.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPrinter.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPrinter.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtPrinter.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPrinter.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPrinter.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtPrinter.Name = "txtPrinter"
        Me.txtPrinter.PassaFoco = Me.txtCarteira
        Me.txtPrinter.Size = New System.Drawing.Size(128, 25)
        Me.txtPrinter.SizeHeight = 25
        Me.txtPrinter.TabIndex = 10
        Me.txtPrinter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPrinter, "Em alguns casos o campo convênio é apenas tratado pelo valor contido no campo CON" & _
                "TA.")
        Me.txtPrinter.UF = Nothing
        Me.txtPrinter.WaterMarkColor = System.Drawing.Color.White
        Me.txtPrinter.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtPrinter.WaterMarkText = "Opcional"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(11, 236)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 86)
        Me.Label5.TabIndex = 78246
        '
        'SolarLabel11
        '
        Me.SolarLabel11.BackColor = System.Drawing.Color.DarkGray
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel11.ForeColor = System.Drawing.Color.White
        Me.SolarLabel11.Location = New System.Drawing.Point(3, 194)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(321, 31)
        Me.SolarLabel11.TabIndex = 78245
        Me.SolarLabel11.Text = "Outras Configurações relacionadas a Conta."
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(11, 137)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel10.TabIndex = 78243
        Me.SolarLabel10.Text = "Correntista"
        '
        'txtCCorrentista
        '
        Me.txtCCorrentista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCorrentista.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCorrentista.ArrowPersonalized = False
        Me.txtCCorrentista.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtCCorrentista.BackColor = System.Drawing.Color.Snow
        Me.txtCCorrentista.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCorrentista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCorrentista.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCorrentista.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCorrentista.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCorrentista.Location = New System.Drawing.Point(15, 162)
        Me.txtCCorrentista.MaxLength = 888888
        Me.txtCCorrentista.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCCorrentista.MEUDecimais = 2
        Me.txtCCorrentista.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCorrentista.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCorrentista.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCorrentista.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCorrentista.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCorrentista.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtCCorrentista.Name = "txtCCorrentista"
        Me.txtCCorrentista.PassaFoco = Me.txtPrinter
        Me.txtCCorrentista.Size = New System.Drawing.Size(888, 25)
        Me.txtCCorrentista.SizeHeight = 25
        Me.txtCCorrentista.TabIndex = 9
        Me.txtCCorrentista.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCorrentista, "Em nome de QUEM a conta está cadastrada.")
        Me.txtCCorrentista.UF = Nothing
        Me.txtCCorrentista.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCorrentista.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtCCorrentista.WaterMarkText = "Obrigatório"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(766, 78)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(59, 19)
        Me.SolarLabel9.TabIndex = 77887
        Me.SolarLabel9.Text = "Telefone"
        '
        'txtFone
        '
        Me.txtFone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFone.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone.ArrowPersonalized = False
        Me.txtFone.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtFone.BackColor = System.Drawing.Color.White
        Me.txtFone.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone.Location = New System.Drawing.Point(770, 103)
        Me.txtFone.MaxLength = 16
        Me.txtFone.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtFone.MEUDecimais = 2
        Me.txtFone.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtFone.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFone.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtFone.Name = "txtFone"
        Me.txtFone.PassaFoco = Me.txtCCorrentista
        Me.txtFone.Size = New System.Drawing.Size(133, 25)
        Me.txtFone.SizeHeight = 25
        Me.txtFone.TabIndex = 8
        Me.txtFone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFone.UF = Nothing
        Me.txtFone.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFone.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtFone.WaterMarkText = "Opcional"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(11, 78)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(29, 19)
        Me.SolarLabel8.TabIndex = 77885
        Me.SolarLabel8.Text = "U.F"
        '
        'txtUF
        '
        Me.txtUF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUF.ArrowPersonalized = False
        Me.txtUF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtUF.BackColor = System.Drawing.SystemColors.Window
        Me.txtUF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUF.Location = New System.Drawing.Point(15, 103)
        Me.txtUF.MaxLength = 2
        Me.txtUF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtUF.MEUDecimais = 2
        Me.txtUF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtUF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtUF.Name = "txtUF"
        Me.txtUF.PassaFoco = Me.txtCid
        Me.txtUF.Size = New System.Drawing.Size(42, 25)
        Me.txtUF.SizeHeight = 25
        Me.txtUF.TabIndex = 6
        Me.txtUF.UF = Nothing
        Me.txtUF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtUF.WaterMarkText = "Opcional"
        '
        'txtCid
        '
        Me.txtCid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCid.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCid.ArrowPersonalized = False
        Me.txtCid.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtCid.BackColor = System.Drawing.Color.White
        Me.txtCid.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCid.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCid.Location = New System.Drawing.Point(63, 103)
        Me.txtCid.MaxLength = 30
        Me.txtCid.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCid.MEUDecimais = 2
        Me.txtCid.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCid.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCid.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCid.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCid.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCid.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtCid.Name = "txtCid"
        Me.txtCid.PassaFoco = Me.txtFone
        Me.txtCid.Size = New System.Drawing.Size(701, 25)
        Me.txtCid.SizeHeight = 25
        Me.txtCid.TabIndex = 7
        Me.txtCid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCid.UF = Nothing
        Me.txtCid.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCid.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtCid.WaterMarkText = "Opcional"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(59, 78)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(51, 19)
        Me.SolarLabel7.TabIndex = 77883
        Me.SolarLabel7.Text = "Cidade"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(875, 14)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel5.TabIndex = 77881
        Me.SolarLabel5.Text = "Dig."
        '
        'txtdigCC
        '
        Me.txtdigCC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtdigCC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtdigCC.ArrowPersonalized = False
        Me.txtdigCC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtdigCC.BackColor = System.Drawing.Color.Snow
        Me.txtdigCC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtdigCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdigCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdigCC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtdigCC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtdigCC.Location = New System.Drawing.Point(879, 39)
        Me.txtdigCC.MaxLength = 1
        Me.txtdigCC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtdigCC.MEUDecimais = 2
        Me.txtdigCC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtdigCC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtdigCC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtdigCC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtdigCC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtdigCC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtdigCC.Name = "txtdigCC"
        Me.txtdigCC.PassaFoco = Me.txtUF
        Me.txtdigCC.Size = New System.Drawing.Size(24, 25)
        Me.txtdigCC.SizeHeight = 25
        Me.txtdigCC.TabIndex = 5
        Me.txtdigCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtdigCC.UF = Nothing
        Me.txtdigCC.WaterMarkColor = System.Drawing.Color.White
        Me.txtdigCC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtdigCC.WaterMarkText = "DG"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(741, 14)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel6.TabIndex = 77879
        Me.SolarLabel6.Text = "Conta"
        '
        'txtCCor
        '
        Me.txtCCor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCor.ArrowPersonalized = False
        Me.txtCCor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtCCor.BackColor = System.Drawing.Color.Snow
        Me.txtCCor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCor.Location = New System.Drawing.Point(745, 39)
        Me.txtCCor.MaxLength = 10
        Me.txtCCor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCCor.MEUDecimais = 2
        Me.txtCCor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtCCor.Name = "txtCCor"
        Me.txtCCor.PassaFoco = Me.txtdigCC
        Me.txtCCor.Size = New System.Drawing.Size(128, 25)
        Me.txtCCor.SizeHeight = 25
        Me.txtCCor.TabIndex = 4
        Me.txtCCor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCor, "Em alguns casos o Convênio é tratado por este campo")
        Me.txtCCor.UF = Nothing
        Me.txtCCor.WaterMarkColor = System.Drawing.Color.White
        Me.txtCCor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtCCor.WaterMarkText = "Conta / CONvenio"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(711, 14)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel4.TabIndex = 77877
        Me.SolarLabel4.Text = "Dig."
        '
        'txtDigAg
        '
        Me.txtDigAg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDigAg.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDigAg.ArrowPersonalized = False
        Me.txtDigAg.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtDigAg.BackColor = System.Drawing.Color.Snow
        Me.txtDigAg.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDigAg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDigAg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDigAg.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDigAg.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDigAg.Location = New System.Drawing.Point(715, 39)
        Me.txtDigAg.MaxLength = 1
        Me.txtDigAg.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDigAg.MEUDecimais = 2
        Me.txtDigAg.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDigAg.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDigAg.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDigAg.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDigAg.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDigAg.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtDigAg.Name = "txtDigAg"
        Me.txtDigAg.PassaFoco = Me.txtCCor
        Me.txtDigAg.Size = New System.Drawing.Size(24, 25)
        Me.txtDigAg.SizeHeight = 25
        Me.txtDigAg.TabIndex = 3
        Me.txtDigAg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDigAg.UF = Nothing
        Me.txtDigAg.WaterMarkColor = System.Drawing.Color.White
        Me.txtDigAg.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtDigAg.WaterMarkText = "DG"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(634, 14)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel3.TabIndex = 77875
        Me.SolarLabel3.Text = "Agência"
        '
        'txtAgencia
        '
        Me.txtAgencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgencia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgencia.ArrowPersonalized = False
        Me.txtAgencia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtAgencia.BackColor = System.Drawing.Color.Snow
        Me.txtAgencia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgencia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgencia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAgencia.Location = New System.Drawing.Point(638, 39)
        Me.txtAgencia.MaxLength = 10
        Me.txtAgencia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAgencia.MEUDecimais = 2
        Me.txtAgencia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgencia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgencia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAgencia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgencia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgencia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.PassaFoco = Me.txtDigAg
        Me.txtAgencia.Size = New System.Drawing.Size(71, 25)
        Me.txtAgencia.SizeHeight = 25
        Me.txtAgencia.TabIndex = 2
        Me.txtAgencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAgencia.UF = Nothing
        Me.txtAgencia.WaterMarkColor = System.Drawing.Color.White
        Me.txtAgencia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtAgencia.WaterMarkText = "Agência"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(88, 14)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(177, 19)
        Me.SolarLabel2.TabIndex = 77873
        Me.SolarLabel2.Text = "Descrição do Banco (Nome)"
        '
        'txtNBCo
        '
        Me.txtNBCo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNBCo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNBCo.ArrowPersonalized = False
        Me.txtNBCo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtNBCo.BackColor = System.Drawing.Color.Snow
        Me.txtNBCo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNBCo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNBCo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNBCo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNBCo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNBCo.Location = New System.Drawing.Point(92, 39)
        Me.txtNBCo.MaxLength = 30
        Me.txtNBCo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNBCo.MEUDecimais = 2
        Me.txtNBCo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNBCo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNBCo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNBCo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNBCo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNBCo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtNBCo.Name = "txtNBCo"
        Me.txtNBCo.PassaFoco = Me.txtAgencia
        Me.txtNBCo.Size = New System.Drawing.Size(540, 25)
        Me.txtNBCo.SizeHeight = 25
        Me.txtNBCo.TabIndex = 1
        Me.txtNBCo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNBCo.UF = Nothing
        Me.txtNBCo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNBCo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtNBCo.WaterMarkText = "Nome do Banco"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(11, 14)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel1.TabIndex = 77871
        Me.SolarLabel1.Text = "Código "
        '
        'txtCBco
        '
        Me.txtCBco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCBco.ArrowPersonalized = False
        Me.txtCBco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Fechado
        Me.txtCBco.BackColor = System.Drawing.Color.Snow
        Me.txtCBco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCBco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCBco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCBco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCBco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCBco.Location = New System.Drawing.Point(15, 39)
        Me.txtCBco.MaxLength = 5
        Me.txtCBco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCBco.MEUDecimais = 2
        Me.txtCBco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCBco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCBco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCBco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCBco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCBco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Alfa_Num
        Me.txtCBco.Name = "txtCBco"
        Me.txtCBco.PassaFoco = Me.txtNBCo
        Me.txtCBco.Size = New System.Drawing.Size(71, 25)
        Me.txtCBco.SizeHeight = 25
        Me.txtCBco.TabIndex = 0
        Me.txtCBco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCBco.UF = Nothing
        Me.txtCBco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCBco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Dentro
        Me.txtCBco.WaterMarkText = "ID"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape28})
        Me.ShapeContainer1.Size = New System.Drawing.Size(919, 327)
        Me.ShapeContainer1.TabIndex = 78244
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -94
        Me.LineShape1.X2 = 1011
        Me.LineShape1.Y1 = 227
        Me.LineShape1.Y2 = 227
        '
        'LineShape28
        '
        Me.LineShape28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape28.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape28.Name = "LineShape28"
        Me.LineShape28.X1 = -91
        Me.LineShape28.X2 = 1014
        Me.LineShape28.Y1 = 190
        Me.LineShape28.Y2 = 190
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Green
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.talaodecheque32Branco
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button2.Location = New System.Drawing.Point(752, 326)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(169, 81)
        Me.Button2.TabIndex = 78269
        Me.Button2.Text = "Cadastrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Talão de Cheques"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblMensagem)
        Me.TabPage1.Controls.Add(Me.lstResultado)
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(925, 333)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Relação de Bancos"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.lblMensagem.Location = New System.Drawing.Point(122, 72)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(652, 181)
        Me.lblMensagem.TabIndex = 78013
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'lstResultado
        '
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstResultado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(3, 3)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(919, 327)
        Me.lstResultado.TabIndex = 78012
        '
        'tabBancos
        '
        Me.tabBancos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabBancos.Controls.Add(Me.TabPage1)
        Me.tabBancos.Controls.Add(Me.TabPage2)
        Me.tabBancos.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabBancos.ItemSize = New System.Drawing.Size(62, 35)
        Me.tabBancos.Location = New System.Drawing.Point(6, 44)
        Me.tabBancos.Name = "tabBancos"
        Me.tabBancos.SelectedIndex = 0
        Me.tabBancos.Size = New System.Drawing.Size(933, 376)
        Me.tabBancos.TabIndex = 78187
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
        Me.btnPesquisar.Location = New System.Drawing.Point(386, 430)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 3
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
        Me.btnExcluir.Location = New System.Drawing.Point(260, 430)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 2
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
        Me.btnEditar.Location = New System.Drawing.Point(134, 430)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 21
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
        Me.btnNovo.Location = New System.Drawing.Point(8, 430)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 20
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
        Me.btnLimpar.Location = New System.Drawing.Point(819, 430)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 24
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 471)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(946, 28)
        Me.SolarPanel1.TabIndex = 78184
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
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(946, 42)
        Me.SolarBarraMenu.TabIndex = 78183
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(469, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Cadastro de Bancos"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(889, 9)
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
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bancos128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmCadBancos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(946, 499)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabBancos)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCadBancos"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Bancos"
        Me.TabPage2.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.tabBancos.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
