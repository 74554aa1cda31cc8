<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInutilizacao
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInutilizacao))
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optNFCe = New System.Windows.Forms.RadioButton()
        Me.optNFe = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFim = New Solar.Core.SolarTextBox_()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInicio = New Solar.Core.SolarTextBox_()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarLabel51 = New Solar.Core.SolarLabel()
        Me.txtJustificativa = New Solar.Core.SolarTextBox_()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtserie = New Solar.Core.SolarTextBox_()
        Me.chkInformEmail = New System.Windows.Forms.CheckBox()
        Me.chkEmail = New System.Windows.Forms.CheckBox()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(602, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(420, 30)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Inutilizar Faixas de NF-e e NFC-e"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(545, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78131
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
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.InutilizarBranco128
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
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 250)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(602, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(251, 7)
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
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optNFCe)
        Me.NsGroupBox1.Controls.Add(Me.optNFe)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(5, 48)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(198, 76)
        Me.NsGroupBox1.TabIndex = 77952
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Esolha o Tipo de Documento"
        '
        'optNFCe
        '
        Me.optNFCe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNFCe.Location = New System.Drawing.Point(133, 49)
        Me.optNFCe.Name = "optNFCe"
        Me.optNFCe.Size = New System.Drawing.Size(59, 16)
        Me.optNFCe.TabIndex = 77954
        Me.optNFCe.Text = "NFC-e"
        '
        'optNFe
        '
        Me.optNFe.Checked = True
        Me.optNFe.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNFe.Location = New System.Drawing.Point(7, 49)
        Me.optNFe.Name = "optNFe"
        Me.optNFe.Size = New System.Drawing.Size(59, 16)
        Me.optNFe.TabIndex = 77953
        Me.optNFe.TabStop = True
        Me.optNFe.Text = "NF-e"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Controls.Add(Me.txtFim)
        Me.NsGroupBox2.Controls.Add(Me.Label1)
        Me.NsGroupBox2.Controls.Add(Me.txtInicio)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(209, 48)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(232, 76)
        Me.NsGroupBox2.TabIndex = 77953
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Pretende Inutilizar faixas entre..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(107, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Faixa Final"
        '
        'txtFim
        '
        Me.txtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFim.ArrowPersonalized = False
        Me.txtFim.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.aRight
        Me.txtFim.BackColor = System.Drawing.SystemColors.Window
        Me.txtFim.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFim.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFim.Location = New System.Drawing.Point(110, 40)
        Me.txtFim.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.nao
        Me.txtFim.MEUDecimais = 2
        Me.txtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFim.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.sim
        Me.txtFim.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtFim.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.nao
        Me.txtFim.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtFim.Name = "txtFim"
        Me.txtFim.PassaFoco = Me.btnGravar
        Me.txtFim.Size = New System.Drawing.Size(90, 25)
        Me.txtFim.SizeHeight = 25
        Me.txtFim.TabIndex = 2
        Me.txtFim.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFim.UF = Nothing
        Me.txtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFim.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Frente
        Me.txtFim.WaterMarkText = "Até este"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.SteelBlue
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.processar32Branco
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(372, 148)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(223, 96)
        Me.btnGravar.TabIndex = 78114
        Me.btnGravar.Text = "Clique aqui para iniciar o processo..."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(13, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Faixa Inicial"
        '
        'txtInicio
        '
        Me.txtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtInicio.ArrowPersonalized = False
        Me.txtInicio.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.aRight
        Me.txtInicio.BackColor = System.Drawing.SystemColors.Window
        Me.txtInicio.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtInicio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInicio.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtInicio.Location = New System.Drawing.Point(16, 40)
        Me.txtInicio.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.nao
        Me.txtInicio.MEUDecimais = 2
        Me.txtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.txtInicio.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.sim
        Me.txtInicio.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtInicio.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.nao
        Me.txtInicio.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtInicio.Name = "txtInicio"
        Me.txtInicio.PassaFoco = Me.txtFim
        Me.txtInicio.Size = New System.Drawing.Size(88, 25)
        Me.txtInicio.SizeHeight = 25
        Me.txtInicio.TabIndex = 0
        Me.txtInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtInicio.UF = Nothing
        Me.txtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtInicio.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Frente
        Me.txtInicio.WaterMarkText = "Deste"
        '
        'tm1
        '
        '
        'SolarLabel51
        '
        Me.SolarLabel51.AutoSize = True
        Me.SolarLabel51.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel51.FontSize = Solar.Core.SolarLabel.MetroLabelSize.normal
        Me.SolarLabel51.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel51.Location = New System.Drawing.Point(1, 128)
        Me.SolarLabel51.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel51.Name = "SolarLabel51"
        Me.SolarLabel51.Size = New System.Drawing.Size(78, 19)
        Me.SolarLabel51.TabIndex = 78116
        Me.SolarLabel51.Text = "Justificativa"
        '
        'txtJustificativa
        '
        Me.txtJustificativa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJustificativa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJustificativa.ArrowPersonalized = False
        Me.txtJustificativa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.aRight
        Me.txtJustificativa.BackColor = System.Drawing.SystemColors.Window
        Me.txtJustificativa.BorderColor = System.Drawing.Color.Navy
        Me.txtJustificativa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtJustificativa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtJustificativa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtJustificativa.Location = New System.Drawing.Point(5, 148)
        Me.txtJustificativa.MaxLength = 88888
        Me.txtJustificativa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.nao
        Me.txtJustificativa.MEUDecimais = 2
        Me.txtJustificativa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJustificativa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJustificativa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.sim
        Me.txtJustificativa.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtJustificativa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.nao
        Me.txtJustificativa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.varchar
        Me.txtJustificativa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtJustificativa.Multiline = True
        Me.txtJustificativa.Name = "txtJustificativa"
        Me.txtJustificativa.PassaFoco = Me.btnGravar
        Me.txtJustificativa.Size = New System.Drawing.Size(361, 95)
        Me.txtJustificativa.SizeHeight = 25
        Me.txtJustificativa.TabIndex = 78115
        Me.txtJustificativa.Text = "TIVE CANCELAR UMA NOTA DEPOIS DO PRAZO DE 24HS POIS O SERVICO DE INTERNET DA EMPR" & _
    "ESA NAO FOI NORMALIZADO EM TEMPO"
        Me.txtJustificativa.UF = Nothing
        Me.txtJustificativa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtJustificativa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Frente
        Me.txtJustificativa.WaterMarkText = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Olive
        Me.Label3.Location = New System.Drawing.Point(466, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 78118
        Me.Label3.Text = "Série"
        '
        'txtserie
        '
        Me.txtserie.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtserie.ArrowPersonalized = False
        Me.txtserie.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.aRight
        Me.txtserie.BackColor = System.Drawing.SystemColors.Window
        Me.txtserie.BorderColor = System.Drawing.Color.Olive
        Me.txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtserie.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtserie.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtserie.Location = New System.Drawing.Point(469, 81)
        Me.txtserie.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.nao
        Me.txtserie.MEUDecimais = 2
        Me.txtserie.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtserie.MEULostFocusColor = System.Drawing.Color.White
        Me.txtserie.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.sim
        Me.txtserie.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtserie.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.nao
        Me.txtserie.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtserie.Name = "txtserie"
        Me.txtserie.PassaFoco = Me.txtJustificativa
        Me.txtserie.Size = New System.Drawing.Size(100, 25)
        Me.txtserie.SizeHeight = 25
        Me.txtserie.TabIndex = 78117
        Me.txtserie.Text = "1"
        Me.txtserie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtserie.UF = Nothing
        Me.txtserie.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtserie.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Frente
        Me.txtserie.WaterMarkText = "Série"
        '
        'chkInformEmail
        '
        Me.chkInformEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkInformEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkInformEmail.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkInformEmail.Location = New System.Drawing.Point(372, 128)
        Me.chkInformEmail.Name = "chkInformEmail"
        Me.chkInformEmail.Size = New System.Drawing.Size(126, 17)
        Me.chkInformEmail.TabIndex = 78120
        Me.chkInformEmail.Text = "Dados do Email"
        Me.chkInformEmail.Visible = False
        '
        'chkEmail
        '
        Me.chkEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkEmail.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkEmail.Location = New System.Drawing.Point(482, 128)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(112, 17)
        Me.chkEmail.TabIndex = 78119
        Me.chkEmail.Text = "Email"
        Me.chkEmail.Visible = False
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(598, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 208)
        Me.lblRight.TabIndex = 78177
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 208)
        Me.lblLeft.TabIndex = 78178
        '
        'frmInutilizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(602, 278)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.chkEmail)
        Me.Controls.Add(Me.chkInformEmail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtserie)
        Me.Controls.Add(Me.SolarLabel51)
        Me.Controls.Add(Me.txtJustificativa)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmInutilizacao"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inutilização de Faixas"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optNFCe As System.Windows.Forms.RadioButton
    Friend WithEvents optNFe As System.Windows.Forms.RadioButton
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInicio As Solar.Core.SolarTextBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFim As Solar.Core.SolarTextBox_
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Private WithEvents SolarLabel51 As Solar.Core.SolarLabel
    Public WithEvents txtJustificativa As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtserie As Solar.Core.SolarTextBox_
    Friend WithEvents chkInformEmail As System.Windows.Forms.CheckBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
End Class
