<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecebimentoPDV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecebimentoPDV))
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDinheiro = New Solar.Core.SolarTextBox_()
        Me.txtCCredito = New Solar.Core.SolarTextBox_()
        Me.txtCDebito = New Solar.Core.SolarTextBox_()
        Me.txtOutros = New Solar.Core.SolarTextBox_()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picCalc = New System.Windows.Forms.PictureBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnParcelamento = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txttotal = New System.Windows.Forms.Label()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblFalta = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtValordocumento = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 726)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(557, 28)
        Me.SolarPanel1.TabIndex = 78182
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(206, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(557, 42)
        Me.SolarBarraMenu.TabIndex = 78181
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(334, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Formas de Recebimento"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(500, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.recebimentoPDV128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(12, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 643)
        Me.Label1.TabIndex = 78184
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 23)
        Me.Label2.TabIndex = 78224
        Me.Label2.Text = "Recebimento em Dinheiro"
        '
        'txtDinheiro
        '
        Me.txtDinheiro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDinheiro.ArrowPersonalized = False
        Me.txtDinheiro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDinheiro.BackColor = System.Drawing.SystemColors.Window
        Me.txtDinheiro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDinheiro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDinheiro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDinheiro.Font = New System.Drawing.Font("Segoe UI", 30.0!)
        Me.txtDinheiro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtDinheiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtDinheiro.Location = New System.Drawing.Point(20, 162)
        Me.txtDinheiro.MaxLength = 888888
        Me.txtDinheiro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Noite
        Me.txtDinheiro.MEUDecimais = CType(2, Byte)
        Me.txtDinheiro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDinheiro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDinheiro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDinheiro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDinheiro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDinheiro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_
        Me.txtDinheiro.Name = "txtDinheiro"
        Me.txtDinheiro.PassaFoco = Me.txtCCredito
        Me.txtDinheiro.Size = New System.Drawing.Size(525, 61)
        Me.txtDinheiro.SizeHeight = 25
        Me.txtDinheiro.TabIndex = 0
        Me.txtDinheiro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDinheiro.UF = Nothing
        Me.txtDinheiro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDinheiro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostra
        Me.txtDinheiro.WaterMarkText = "F1 - Dinheiro"
        '
        'txtCCredito
        '
        Me.txtCCredito.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCredito.ArrowPersonalized = False
        Me.txtCCredito.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCCredito.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCredito.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCredito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCredito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCredito.Font = New System.Drawing.Font("Segoe UI", 30.0!)
        Me.txtCCredito.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCCredito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtCCredito.Location = New System.Drawing.Point(20, 251)
        Me.txtCCredito.MaxLength = 888888
        Me.txtCCredito.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Noite
        Me.txtCCredito.MEUDecimais = CType(2, Byte)
        Me.txtCCredito.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCredito.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCredito.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCredito.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCredito.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCredito.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_
        Me.txtCCredito.Name = "txtCCredito"
        Me.txtCCredito.PassaFoco = Me.txtCDebito
        Me.txtCCredito.Size = New System.Drawing.Size(525, 61)
        Me.txtCCredito.SizeHeight = 25
        Me.txtCCredito.TabIndex = 1
        Me.txtCCredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCCredito.UF = Nothing
        Me.txtCCredito.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCCredito.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostra
        Me.txtCCredito.WaterMarkText = "F2 - Cartão de Crédito"
        '
        'txtCDebito
        '
        Me.txtCDebito.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCDebito.ArrowPersonalized = False
        Me.txtCDebito.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCDebito.BackColor = System.Drawing.SystemColors.Window
        Me.txtCDebito.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCDebito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDebito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDebito.Font = New System.Drawing.Font("Segoe UI", 30.0!)
        Me.txtCDebito.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCDebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtCDebito.Location = New System.Drawing.Point(20, 342)
        Me.txtCDebito.MaxLength = 888888
        Me.txtCDebito.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Noite
        Me.txtCDebito.MEUDecimais = CType(2, Byte)
        Me.txtCDebito.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCDebito.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCDebito.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCDebito.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCDebito.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCDebito.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_
        Me.txtCDebito.Name = "txtCDebito"
        Me.txtCDebito.PassaFoco = Me.txtOutros
        Me.txtCDebito.Size = New System.Drawing.Size(525, 61)
        Me.txtCDebito.SizeHeight = 25
        Me.txtCDebito.TabIndex = 2
        Me.txtCDebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCDebito.UF = Nothing
        Me.txtCDebito.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCDebito.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostra
        Me.txtCDebito.WaterMarkText = "F3 - Cartão de Débito"
        '
        'txtOutros
        '
        Me.txtOutros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOutros.ArrowPersonalized = False
        Me.txtOutros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtOutros.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutros.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOutros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutros.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOutros.Font = New System.Drawing.Font("Segoe UI", 30.0!)
        Me.txtOutros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtOutros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.txtOutros.Location = New System.Drawing.Point(20, 434)
        Me.txtOutros.MaxLength = 888888
        Me.txtOutros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Noite
        Me.txtOutros.MEUDecimais = CType(2, Byte)
        Me.txtOutros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOutros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOutros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtOutros.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOutros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOutros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_
        Me.txtOutros.Name = "txtOutros"
        Me.txtOutros.PassaFoco = Me.btnGravar
        Me.txtOutros.Size = New System.Drawing.Size(525, 61)
        Me.txtOutros.SizeHeight = 25
        Me.txtOutros.TabIndex = 3
        Me.txtOutros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOutros.UF = Nothing
        Me.txtOutros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtOutros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Mostra
        Me.txtOutros.WaterMarkText = "F4 - Outros meios"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 19.25!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(22, 650)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(250, 70)
        Me.btnGravar.TabIndex = 4
        Me.btnGravar.Text = "F10 - Finalizar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(527, 87)
        Me.Label3.TabIndex = 78229
        Me.Label3.Text = "Escolha uma ou mais formas de Recebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você pode utilizar as teclas de atalho " & _
            "para facilitar o processo."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(553, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 684)
        Me.lblRight.TabIndex = 78231
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 684)
        Me.lblLeft.TabIndex = 78230
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(302, 23)
        Me.Label4.TabIndex = 78232
        Me.Label4.Text = "Recebimento com Cartão de Crédito"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(297, 23)
        Me.Label5.TabIndex = 78234
        Me.Label5.Text = "Recebimento com Cartão de Débito"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 23)
        Me.Label6.TabIndex = 78236
        Me.Label6.Text = "Recebimento por outros meios"
        '
        'picCalc
        '
        Me.picCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc.Image = My.Resources.Resources.calculadora128Vermelho
        Me.picCalc.Location = New System.Drawing.Point(481, 667)
        Me.picCalc.Name = "picCalc"
        Me.picCalc.Size = New System.Drawing.Size(64, 53)
        Me.picCalc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc.TabIndex = 78239
        Me.picCalc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc, "Calculadora")
        '
        'tm1
        '
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.Color.Green
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParcelamento.Location = New System.Drawing.Point(363, 664)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(112, 58)
        Me.btnParcelamento.TabIndex = 78248
        Me.btnParcelamento.Text = "&Recebimentos - F9"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Chamar outra Forma de Recebimento.")
        Me.btnParcelamento.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(419, 141)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox1.TabIndex = 78249
        Me.CheckBox1.Text = "Omitir Faturas NFe"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, resources.GetString("CheckBox1.ToolTip"))
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(557, 754)
        Me.ShapeContainer1.TabIndex = 78240
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 18
        Me.LineShape1.X2 = 546
        Me.LineShape1.Y1 = 503
        Me.LineShape1.Y2 = 503
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 513)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 23)
        Me.Label7.TabIndex = 78241
        Me.Label7.Text = "Total Recebido"
        '
        'txttotal
        '
        Me.txttotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txttotal.BackColor = System.Drawing.Color.LightGray
        Me.txttotal.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.txttotal.ForeColor = System.Drawing.Color.Red
        Me.txttotal.Location = New System.Drawing.Point(22, 536)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.Size = New System.Drawing.Size(251, 44)
        Me.txttotal.TabIndex = 5
        Me.txttotal.Text = "0,00"
        Me.txttotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTroco
        '
        Me.lblTroco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTroco.BackColor = System.Drawing.Color.YellowGreen
        Me.lblTroco.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblTroco.ForeColor = System.Drawing.Color.Red
        Me.lblTroco.Location = New System.Drawing.Point(296, 536)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(251, 44)
        Me.lblTroco.TabIndex = 6
        Me.lblTroco.Text = "0,00"
        Me.lblTroco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(292, 513)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 78243
        Me.Label9.Text = "Valor Troco"
        '
        'lblFalta
        '
        Me.lblFalta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFalta.BackColor = System.Drawing.Color.IndianRed
        Me.lblFalta.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.lblFalta.ForeColor = System.Drawing.Color.White
        Me.lblFalta.Location = New System.Drawing.Point(296, 603)
        Me.lblFalta.Name = "lblFalta"
        Me.lblFalta.Size = New System.Drawing.Size(251, 44)
        Me.lblFalta.TabIndex = 7
        Me.lblFalta.Text = "0,00"
        Me.lblFalta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(292, 580)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 23)
        Me.Label11.TabIndex = 78245
        Me.Label11.Text = "Falta Lançar"
        '
        'txtValordocumento
        '
        Me.txtValordocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValordocumento.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtValordocumento.Font = New System.Drawing.Font("Segoe UI", 22.75!, System.Drawing.FontStyle.Bold)
        Me.txtValordocumento.ForeColor = System.Drawing.Color.Red
        Me.txtValordocumento.Location = New System.Drawing.Point(22, 603)
        Me.txtValordocumento.Name = "txtValordocumento"
        Me.txtValordocumento.Size = New System.Drawing.Size(251, 44)
        Me.txtValordocumento.TabIndex = 78246
        Me.txtValordocumento.Text = "0,00"
        Me.txtValordocumento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 580)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(175, 23)
        Me.Label10.TabIndex = 78247
        Me.Label10.Text = "Valor do Documento"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(339, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(203, 13)
        Me.Label8.TabIndex = 78250
        Me.Label8.Text = "F5 - INCLUIR TAXA DE ENTREGA"
        '
        'frmRecebimentoPDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(557, 754)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnParcelamento)
        Me.Controls.Add(Me.txtValordocumento)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblFalta)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblTroco)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txttotal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.picCalc)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtOutros)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCDebito)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCCredito)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDinheiro)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRecebimentoPDV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recebimento PDV"
        Me.TopMost = True
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtDinheiro As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents txtCCredito As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtCDebito As Solar.Core.SolarTextBox_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtOutros As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Public WithEvents picCalc As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txttotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblFalta As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents lblTroco As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnParcelamento As System.Windows.Forms.Button
    Public WithEvents txtValordocumento As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
