<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInventarioRapido
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventarioRapido))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnAtualizar = New Solar.Core.SolarUIButton()
        Me.txtFiscalN = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.txtFisicoN = New Solar.Core.SolarTextBox_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtFiscalAT = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtFisicoAT = New Solar.Core.SolarTextBox_()
        Me.MetroLabel133 = New Solar.Core.SolarLabel()
        Me.lblCProd = New Solar.Core.SolarLabel()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'btnAtualizar
        '
        Me.btnAtualizar.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAtualizar.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAtualizar.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnAtualizar.FlatAppearance.BorderSize = 0
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnAtualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.ForeColor = System.Drawing.Color.White
        Me.btnAtualizar.Image = My.Resources.Resources.updateBranco64
        Me.btnAtualizar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAtualizar.Location = New System.Drawing.Point(398, 150)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(166, 88)
        Me.btnAtualizar.TabIndex = 78025
        Me.btnAtualizar.Text = "Atualizar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AGORA !!!"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnAtualizar.UseVisualStyleBackColor = False
        '
        'txtFiscalN
        '
        Me.txtFiscalN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFiscalN.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscalN.ArrowPersonalized = False
        Me.txtFiscalN.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Top
        Me.txtFiscalN.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscalN.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFiscalN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscalN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscalN.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtFiscalN.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.ExtraLarge
        Me.txtFiscalN.ForeColor = System.Drawing.Color.Black
        Me.txtFiscalN.Location = New System.Drawing.Point(12, 204)
        Me.txtFiscalN.MaxLength = 7
        Me.txtFiscalN.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtFiscalN.MEUDecimais = 8
        Me.txtFiscalN.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscalN.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscalN.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscalN.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiscalN.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscalN.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtFiscalN.Name = "txtFiscalN"
        Me.txtFiscalN.PassaFoco = Me.btnAtualizar
        Me.txtFiscalN.Size = New System.Drawing.Size(166, 34)
        Me.txtFiscalN.SizeHeight = 25
        Me.txtFiscalN.TabIndex = 78024
        Me.txtFiscalN.Text = "0,00000000"
        Me.txtFiscalN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFiscalN.UF = Nothing
        Me.txtFiscalN.WaterMarkColor = System.Drawing.Color.White
        Me.txtFiscalN.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.COM
        Me.txtFiscalN.WaterMarkText = "0,00000000"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoEllipsis = True
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(8, 179)
        Me.SolarLabel3.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(131, 19)
        Me.SolarLabel3.TabIndex = 78023
        Me.SolarLabel3.Text = "Novo Estoque Fiscal"
        '
        'txtFisicoN
        '
        Me.txtFisicoN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFisicoN.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisicoN.ArrowPersonalized = False
        Me.txtFisicoN.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Top
        Me.txtFisicoN.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisicoN.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFisicoN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisicoN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisicoN.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtFisicoN.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.ExtraLarge
        Me.txtFisicoN.ForeColor = System.Drawing.Color.Black
        Me.txtFisicoN.Location = New System.Drawing.Point(12, 140)
        Me.txtFisicoN.MaxLength = 7
        Me.txtFisicoN.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtFisicoN.MEUDecimais = 8
        Me.txtFisicoN.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisicoN.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisicoN.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisicoN.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFisicoN.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisicoN.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtFisicoN.Name = "txtFisicoN"
        Me.txtFisicoN.PassaFoco = Me.txtFiscalN
        Me.txtFisicoN.Size = New System.Drawing.Size(166, 34)
        Me.txtFisicoN.SizeHeight = 25
        Me.txtFisicoN.TabIndex = 78022
        Me.txtFisicoN.Text = "0,00000000"
        Me.txtFisicoN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFisicoN.UF = Nothing
        Me.txtFisicoN.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFisicoN.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.COM
        Me.txtFisicoN.WaterMarkText = "0,00000000"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(8, 115)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(132, 19)
        Me.SolarLabel2.TabIndex = 78021
        Me.SolarLabel2.Text = "Novo Estoque Físico"
        '
        'txtFiscalAT
        '
        Me.txtFiscalAT.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFiscalAT.ArrowPersonalized = False
        Me.txtFiscalAT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Top
        Me.txtFiscalAT.BackColor = System.Drawing.SystemColors.Window
        Me.txtFiscalAT.BorderColor = System.Drawing.Color.Red
        Me.txtFiscalAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFiscalAT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFiscalAT.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtFiscalAT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.ExtraLarge
        Me.txtFiscalAT.ForeColor = System.Drawing.Color.Black
        Me.txtFiscalAT.Location = New System.Drawing.Point(458, 80)
        Me.txtFiscalAT.MaxLength = 7
        Me.txtFiscalAT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Desbloqueio
        Me.txtFiscalAT.MEUDecimais = 8
        Me.txtFiscalAT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFiscalAT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFiscalAT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFiscalAT.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFiscalAT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFiscalAT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtFiscalAT.Name = "txtFiscalAT"
        Me.txtFiscalAT.PassaFoco = Nothing
        Me.txtFiscalAT.Size = New System.Drawing.Size(106, 27)
        Me.txtFiscalAT.SizeHeight = 25
        Me.txtFiscalAT.TabIndex = 78019
        Me.txtFiscalAT.Text = "0,00000000"
        Me.txtFiscalAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFiscalAT.UF = Nothing
        Me.txtFiscalAT.WaterMarkColor = System.Drawing.Color.White
        Me.txtFiscalAT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.COM
        Me.txtFiscalAT.WaterMarkText = "0,00000000"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(314, 80)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(137, 19)
        Me.SolarLabel1.TabIndex = 78020
        Me.SolarLabel1.Text = "Estoque Fiscal Atual :"
        '
        'txtFisicoAT
        '
        Me.txtFisicoAT.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFisicoAT.ArrowPersonalized = False
        Me.txtFisicoAT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Top
        Me.txtFisicoAT.BackColor = System.Drawing.SystemColors.Window
        Me.txtFisicoAT.BorderColor = System.Drawing.Color.Red
        Me.txtFisicoAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFisicoAT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFisicoAT.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtFisicoAT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.ExtraLarge
        Me.txtFisicoAT.ForeColor = System.Drawing.Color.Black
        Me.txtFisicoAT.Location = New System.Drawing.Point(458, 49)
        Me.txtFisicoAT.MaxLength = 7
        Me.txtFisicoAT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtFisicoAT.MEUDecimais = 8
        Me.txtFisicoAT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFisicoAT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFisicoAT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFisicoAT.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFisicoAT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFisicoAT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentagem
        Me.txtFisicoAT.Name = "txtFisicoAT"
        Me.txtFisicoAT.PassaFoco = Nothing
        Me.txtFisicoAT.Size = New System.Drawing.Size(106, 27)
        Me.txtFisicoAT.SizeHeight = 25
        Me.txtFisicoAT.TabIndex = 78017
        Me.txtFisicoAT.Text = "0,00000000"
        Me.txtFisicoAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFisicoAT.UF = Nothing
        Me.txtFisicoAT.WaterMarkColor = System.Drawing.Color.White
        Me.txtFisicoAT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.COM
        Me.txtFisicoAT.WaterMarkText = "0,00000000"
        '
        'MetroLabel133
        '
        Me.MetroLabel133.AutoSize = True
        Me.MetroLabel133.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel133.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel133.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel133.Location = New System.Drawing.Point(314, 49)
        Me.MetroLabel133.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel133.Name = "MetroLabel133"
        Me.MetroLabel133.Size = New System.Drawing.Size(138, 19)
        Me.MetroLabel133.TabIndex = 78018
        Me.MetroLabel133.Text = "Estoque Físico Atual :"
        '
        'lblCProd
        '
        Me.lblCProd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCProd.AutoSize = True
        Me.lblCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCProd.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.lblCProd.ForeColor = System.Drawing.Color.Red
        Me.lblCProd.Location = New System.Drawing.Point(8, 54)
        Me.lblCProd.Name = "lblCProd"
        Me.lblCProd.Size = New System.Drawing.Size(170, 19)
        Me.lblCProd.TabIndex = 77950
        Me.lblCProd.Text = "Código do Produto:00000"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 241)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(571, 28)
        Me.SolarPanel1.TabIndex = 77949
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(318, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(571, 42)
        Me.SolarBarraMenu.TabIndex = 77948
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(514, 9)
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
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(675, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Inventário  Rápido!!!."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.inventBranco32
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
        Me.lblLeft.Size = New System.Drawing.Size(4, 199)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(567, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 199)
        Me.Label1.TabIndex = 78179
        '
        'frmInventarioRapido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(571, 269)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.txtFiscalN)
        Me.Controls.Add(Me.SolarLabel3)
        Me.Controls.Add(Me.txtFisicoN)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtFiscalAT)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.txtFisicoAT)
        Me.Controls.Add(Me.MetroLabel133)
        Me.Controls.Add(Me.lblCProd)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmInventarioRapido"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventário Rápido"
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Private WithEvents lblCProd As Solar.Core.SolarLabel
    Public WithEvents txtFisicoAT As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel133 As Solar.Core.SolarLabel
    Public WithEvents txtFiscalAT As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtFisicoN As Solar.Core.SolarTextBox_
    Public WithEvents txtFiscalN As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel3 As Solar.Core.SolarLabel
    Friend WithEvents btnAtualizar As Solar.Core.SolarUIButton
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
