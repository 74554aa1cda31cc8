<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFichaPessoa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFichaPessoa))
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAutirizar = New Solar.Core.SolarUIButton()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.optBloqN = New System.Windows.Forms.RadioButton()
        Me.optBloqS = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optHabilN = New System.Windows.Forms.RadioButton()
        Me.optHabilS = New System.Windows.Forms.RadioButton()
        Me.optResumido = New System.Windows.Forms.RadioButton()
        Me.optCompleto = New System.Windows.Forms.RadioButton()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox4.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optVerN)
        Me.NsGroupBox1.Controls.Add(Me.optVerS)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(131, 59)
        Me.NsGroupBox1.TabIndex = 77956
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Visualizar antes ?"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Location = New System.Drawing.Point(59, 31)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(63, 16)
        Me.optVerN.TabIndex = 1
        Me.optVerN.Text = "Não"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Location = New System.Drawing.Point(7, 31)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(46, 16)
        Me.optVerS.TabIndex = 0
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'btnAutirizar
        '
        Me.btnAutirizar.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAutirizar.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAutirizar.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnAutirizar.Enabled = False
        Me.btnAutirizar.FlatAppearance.BorderSize = 0
        Me.btnAutirizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAutirizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnAutirizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutirizar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutirizar.ForeColor = System.Drawing.Color.White
        Me.btnAutirizar.Image = My.Resources.Resources.hand_holding_up_a_key_branco32
        Me.btnAutirizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAutirizar.Location = New System.Drawing.Point(119, 47)
        Me.btnAutirizar.Name = "btnAutirizar"
        Me.btnAutirizar.Size = New System.Drawing.Size(119, 53)
        Me.btnAutirizar.TabIndex = 78076
        Me.btnAutirizar.Text = "Autorizar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Operação"
        Me.btnAutirizar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.btnAutirizar, resources.GetString("btnAutirizar.ToolTip"))
        Me.btnAutirizar.UseVisualStyleBackColor = False
        Me.btnAutirizar.Visible = False
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.btnAutirizar)
        Me.NsGroupBox2.Controls.Add(Me.NsGroupBox4)
        Me.NsGroupBox2.Controls.Add(Me.NsGroupBox3)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(0, 139)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(467, 103)
        Me.NsGroupBox2.TabIndex = 78081
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Dados da Pessoa (Clique em Imprimir quando estiver Pronto.)"
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Controls.Add(Me.optBloqN)
        Me.NsGroupBox4.Controls.Add(Me.optBloqS)
        Me.NsGroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(356, 48)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(106, 52)
        Me.NsGroupBox4.TabIndex = 77958
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "Bloqueado"
        '
        'optBloqN
        '
        Me.optBloqN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloqN.Location = New System.Drawing.Point(56, 31)
        Me.optBloqN.Name = "optBloqN"
        Me.optBloqN.Size = New System.Drawing.Size(47, 16)
        Me.optBloqN.TabIndex = 1
        Me.optBloqN.Text = "Não"
        '
        'optBloqS
        '
        Me.optBloqS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloqS.Location = New System.Drawing.Point(7, 31)
        Me.optBloqS.Name = "optBloqS"
        Me.optBloqS.Size = New System.Drawing.Size(46, 16)
        Me.optBloqS.TabIndex = 0
        Me.optBloqS.Text = "Sim"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.optHabilN)
        Me.NsGroupBox3.Controls.Add(Me.optHabilS)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(244, 48)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(106, 52)
        Me.NsGroupBox3.TabIndex = 77957
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Habilitado"
        '
        'optHabilN
        '
        Me.optHabilN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabilN.Location = New System.Drawing.Point(52, 31)
        Me.optHabilN.Name = "optHabilN"
        Me.optHabilN.Size = New System.Drawing.Size(51, 16)
        Me.optHabilN.TabIndex = 1
        Me.optHabilN.Text = "Não"
        '
        'optHabilS
        '
        Me.optHabilS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabilS.Location = New System.Drawing.Point(7, 31)
        Me.optHabilS.Name = "optHabilS"
        Me.optHabilS.Size = New System.Drawing.Size(46, 16)
        Me.optHabilS.TabIndex = 0
        Me.optHabilS.Text = "Sim"
        '
        'optResumido
        '
        Me.optResumido.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optResumido.ForeColor = System.Drawing.Color.SteelBlue
        Me.optResumido.Location = New System.Drawing.Point(137, 80)
        Me.optResumido.Name = "optResumido"
        Me.optResumido.Size = New System.Drawing.Size(86, 16)
        Me.optResumido.TabIndex = 78082
        Me.optResumido.Text = "Resumido"
        '
        'optCompleto
        '
        Me.optCompleto.Checked = True
        Me.optCompleto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCompleto.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCompleto.Location = New System.Drawing.Point(137, 48)
        Me.optCompleto.Name = "optCompleto"
        Me.optCompleto.Size = New System.Drawing.Size(86, 26)
        Me.optCompleto.TabIndex = 78083
        Me.optCompleto.TabStop = True
        Me.optCompleto.Text = "Completo"
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 201)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(463, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 201)
        Me.Label1.TabIndex = 78179
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta
        Me.txtCClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCClifor.Location = New System.Drawing.Point(10, 106)
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Generico
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(451, 27)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78080
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Simulacao
        Me.txtCClifor.WaterMarkText = "Dados da Pessoa Escolhida para Impressão"
        '
        'btnDesistir
        '
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.Location = New System.Drawing.Point(221, 48)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 78079
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(343, 48)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 78078
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 243)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(467, 28)
        Me.SolarPanel1.TabIndex = 77955
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(116, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(467, 42)
        Me.SolarBarraMenu.TabIndex = 77954
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 3)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(311, 33)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Opções para Impressão"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(412, 9)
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
        Me.NsControlButton2.TabIndex = 78141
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
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.liberacaoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmFichaPessoa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(467, 271)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.optCompleto)
        Me.Controls.Add(Me.optResumido)
        Me.Controls.Add(Me.txtCClifor)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmFichaPessoa"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opções para Impressão"
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox3.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents txtCClifor As Solar.Core.SolarTextBox_
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NsGroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optHabilN As System.Windows.Forms.RadioButton
    Friend WithEvents optHabilS As System.Windows.Forms.RadioButton
    Friend WithEvents NsGroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optBloqN As System.Windows.Forms.RadioButton
    Friend WithEvents optBloqS As System.Windows.Forms.RadioButton
    Friend WithEvents btnAutirizar As Solar.Core.SolarUIButton
    Friend WithEvents optResumido As System.Windows.Forms.RadioButton
    Friend WithEvents optCompleto As System.Windows.Forms.RadioButton
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
