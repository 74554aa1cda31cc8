<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXMLCOntador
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXMLCOntador))
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEmailContador = New Solar.Core.SolarTextBox_()
        Me.txtPorta = New Solar.Core.SolarTextBox_()
        Me.txtSMTP = New Solar.Core.SolarTextBox_()
        Me.txtSenha = New Solar.Core.SolarTextBox_()
        Me.txtEmail = New Solar.Core.SolarTextBox_()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnEscolhaCheque = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtMov = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblAguarde = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(591, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 250)
        Me.lblRight.TabIndex = 78185
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 250)
        Me.lblLeft.TabIndex = 78184
        '
        'txtEmailContador
        '
        Me.txtEmailContador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailContador.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmailContador.ArrowPersonalized = False
        Me.txtEmailContador.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.normal
        Me.txtEmailContador.BackColor = System.Drawing.Color.Snow
        Me.txtEmailContador.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmailContador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailContador.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmailContador.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmailContador.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtEmailContador.Location = New System.Drawing.Point(11, 104)
        Me.txtEmailContador.MaxLength = 888888
        Me.txtEmailContador.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite
        Me.txtEmailContador.MEUDecimais = 2
        Me.txtEmailContador.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmailContador.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmailContador.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmailContador.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEmailContador.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEmailContador.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Email
        Me.txtEmailContador.Name = "txtEmailContador"
        Me.txtEmailContador.PassaFoco = Nothing
        Me.txtEmailContador.Size = New System.Drawing.Size(388, 25)
        Me.txtEmailContador.SizeHeight = 25
        Me.txtEmailContador.TabIndex = 78313
        Me.txtEmailContador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEmailContador, "Email de Seu Contador" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este campo é Obrigatório")
        Me.txtEmailContador.UF = Nothing
        Me.txtEmailContador.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEmailContador.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.enabled
        Me.txtEmailContador.WaterMarkText = "Email de Seu Contador"
        '
        'txtPorta
        '
        Me.txtPorta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPorta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPorta.ArrowPersonalized = False
        Me.txtPorta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.normal
        Me.txtPorta.BackColor = System.Drawing.Color.Snow
        Me.txtPorta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPorta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPorta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPorta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPorta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtPorta.Location = New System.Drawing.Point(509, 336)
        Me.txtPorta.MaxLength = 888888
        Me.txtPorta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite
        Me.txtPorta.MEUDecimais = 2
        Me.txtPorta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPorta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPorta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPorta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPorta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPorta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.PassaFoco = Nothing
        Me.txtPorta.Size = New System.Drawing.Size(76, 25)
        Me.txtPorta.SizeHeight = 25
        Me.txtPorta.TabIndex = 78310
        Me.txtPorta.Text = "587"
        Me.txtPorta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPorta, "Porta SMTP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se não tiver um email configurado de" &
        "ixar em branco")
        Me.txtPorta.UF = Nothing
        Me.txtPorta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPorta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.enabled
        Me.txtPorta.WaterMarkText = "PORTA"
        '
        'txtSMTP
        '
        Me.txtSMTP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSMTP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSMTP.ArrowPersonalized = False
        Me.txtSMTP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.normal
        Me.txtSMTP.BackColor = System.Drawing.Color.Snow
        Me.txtSMTP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSMTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSMTP.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtSMTP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSMTP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtSMTP.Location = New System.Drawing.Point(266, 383)
        Me.txtSMTP.MaxLength = 888888
        Me.txtSMTP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite
        Me.txtSMTP.MEUDecimais = 2
        Me.txtSMTP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSMTP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSMTP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSMTP.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSMTP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSMTP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Email
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.PassaFoco = Nothing
        Me.txtSMTP.Size = New System.Drawing.Size(319, 25)
        Me.txtSMTP.SizeHeight = 25
        Me.txtSMTP.TabIndex = 78308
        Me.txtSMTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSMTP, "Servidor SMTP do EMAIL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se não tiver um email configurado deixar" &
        " em branco")
        Me.txtSMTP.UF = Nothing
        Me.txtSMTP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSMTP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.enabled
        Me.txtSMTP.WaterMarkText = "SERVIDOR SMTP"
        '
        'txtSenha
        '
        Me.txtSenha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSenha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSenha.ArrowPersonalized = False
        Me.txtSenha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.normal
        Me.txtSenha.BackColor = System.Drawing.Color.Snow
        Me.txtSenha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtSenha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtSenha.Location = New System.Drawing.Point(15, 364)
        Me.txtSenha.MaxLength = 888888
        Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite
        Me.txtSenha.MEUDecimais = 2
        Me.txtSenha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSenha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSenha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSenha.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSenha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSenha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Email
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PassaFoco = Nothing
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(424, 43)
        Me.txtSenha.SizeHeight = 25
        Me.txtSenha.TabIndex = 78243
        Me.txtSenha.Tag = "e"
        Me.txtSenha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSenha, "Senha , para ver qual é CLIQUE no botão ao LADO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se não tiver um email confi" &
        "gurado deixar em branco")
        Me.txtSenha.UF = Nothing
        Me.txtSenha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSenha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.enabled
        Me.txtSenha.WaterMarkText = "SENHA DO SEU EMAIL"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmail.ArrowPersonalized = False
        Me.txtEmail.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.normal
        Me.txtEmail.BackColor = System.Drawing.Color.Snow
        Me.txtEmail.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtEmail.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtEmail.Location = New System.Drawing.Point(11, 84)
        Me.txtEmail.MaxLength = 888888
        Me.txtEmail.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Permite
        Me.txtEmail.MEUDecimais = 2
        Me.txtEmail.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmail.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmail.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmail.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEmail.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEmail.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Email
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.PassaFoco = Nothing
        Me.txtEmail.Size = New System.Drawing.Size(572, 43)
        Me.txtEmail.SizeHeight = 25
        Me.txtEmail.TabIndex = 78241
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEmail, resources.GetString("txtEmail.ToolTip"))
        Me.txtEmail.UF = Nothing
        Me.txtEmail.Visible = False
        Me.txtEmail.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEmail.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.enabled
        Me.txtEmail.WaterMarkText = "SEU MELHOR EMAIL"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Olive
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.configuracao32branco
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(288, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(296, 35)
        Me.Button1.TabIndex = 78316
        Me.Button1.Text = "Carregar de Confgurações"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Carregar de Configurações seus dados de e-mail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Deixar em branco usa configurações" &
        " do proprio sistema. (recomendado)")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnEscolhaCheque
        '
        Me.btnEscolhaCheque.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnEscolhaCheque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEscolhaCheque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEscolhaCheque.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEscolhaCheque.ForeColor = System.Drawing.Color.White
        Me.btnEscolhaCheque.Image = CType(resources.GetObject("btnEscolhaCheque.Image"), System.Drawing.Image)
        Me.btnEscolhaCheque.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEscolhaCheque.Location = New System.Drawing.Point(446, 363)
        Me.btnEscolhaCheque.Name = "btnEscolhaCheque"
        Me.btnEscolhaCheque.Size = New System.Drawing.Size(142, 45)
        Me.btnEscolhaCheque.TabIndex = 78305
        Me.btnEscolhaCheque.Text = "Ver Senha"
        Me.btnEscolhaCheque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEscolhaCheque, "Clique neste botão para ver a senha do Seu email")
        Me.btnEscolhaCheque.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(2, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(593, 31)
        Me.Label18.TabIndex = 78240
        Me.Label18.Text = "Confira os Dados antes de Enviar"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(5, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(148, 36)
        Me.Label14.TabIndex = 78242
        Me.Label14.Text = "SEU EMAIL"
        Me.Label14.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(12, 325)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 36)
        Me.Label1.TabIndex = 78244
        Me.Label1.Text = "SENHA DO SEU EMAIL"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Green
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(236, 21)
        Me.Label10.TabIndex = 78307
        Me.Label10.Text = "Movimento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtMov
        '
        Me.dtMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(11, 164)
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(235, 49)
        Me.dtMov.TabIndex = 78306
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(263, 364)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 16)
        Me.Label7.TabIndex = 78309
        Me.Label7.Text = "SMTP EMAIL"
        Me.Label7.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(443, 335)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 78311
        Me.Label2.Text = "PORTA"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(2, 325)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(593, 1)
        Me.Label3.TabIndex = 78312
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(8, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(167, 16)
        Me.Label4.TabIndex = 78314
        Me.Label4.Text = "EMAIL DO CONTADOR"
        Me.Label4.Visible = False
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(587, 42)
        Me.SolarBarraMenu.TabIndex = 78186
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(446, 34)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "XML para seu Contador"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Location = New System.Drawing.Point(530, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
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
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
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
        Me.NsControlButton2.Location = New System.Drawing.Point(1, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78139
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.xml128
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
        Me.SolarPanel1.Controls.Add(Me.lblAguarde)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 250)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(595, 28)
        Me.SolarPanel1.TabIndex = 78183
        '
        'lblAguarde
        '
        Me.lblAguarde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAguarde.AutoSize = True
        Me.lblAguarde.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblAguarde.ForeColor = System.Drawing.Color.Yellow
        Me.lblAguarde.Location = New System.Drawing.Point(-300, 4)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(13, 19)
        Me.lblAguarde.TabIndex = 30
        Me.lblAguarde.Text = "."
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(244, 7)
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
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Green
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.sendEmail
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(418, 92)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(165, 45)
        Me.btnGravar.TabIndex = 78315
        Me.btnGravar.Text = "Enviar Email"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(444, 192)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox1.TabIndex = 78317
        Me.CheckBox1.Text = "Usando servidor SMTP"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'frmXMLCOntador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(595, 278)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmailContador)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPorta)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSMTP)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtMov)
        Me.Controls.Add(Me.btnEscolhaCheque)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.Label18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmXMLCOntador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enviar XML para Contabilidade"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblAguarde As System.Windows.Forms.Label
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton1 As Button
    Friend WithEvents NsControlButton2 As Button
    Public WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents tm1 As Timer
    Friend WithEvents Label18 As Label
    Public WithEvents txtEmail As Solar.Core.SolarTextBox_
    Friend WithEvents Label14 As Label
    Friend WithEvents Label1 As Label
    Public WithEvents txtSenha As Solar.Core.SolarTextBox_
    Friend WithEvents btnEscolhaCheque As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents dtMov As DateTimePicker
    Public WithEvents txtSMTP As Solar.Core.SolarTextBox_
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Public WithEvents txtPorta As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Public WithEvents txtEmailContador As Solar.Core.SolarTextBox_
    Friend WithEvents Button1 As Button
    Public WithEvents btnGravar As Button
    Friend WithEvents CheckBox1 As CheckBox
End Class
