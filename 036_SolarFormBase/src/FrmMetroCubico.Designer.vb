<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMetroCubico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMetroCubico))
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTotal = New Solar.Core.SolarTextBox_()
        Me.txtQML = New Solar.Core.SolarTextBox_()
        Me.txtVML = New Solar.Core.SolarTextBox_()
        Me.txtBCML = New Solar.Core.SolarTextBox_()
        Me.txtMC = New Solar.Core.SolarTextBox_()
        Me.txtML = New Solar.Core.SolarTextBox_()
        Me.btnManipularApagar = New Solar.Core.SolarUIButton()
        Me.txtComprimento = New Solar.Core.SolarTextBox_()
        Me.txtLargura = New Solar.Core.SolarTextBox_()
        Me.txtEspessura = New Solar.Core.SolarTextBox_()
        Me.txtQuant = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.SuspendLayout()
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.DimGray
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(369, 3)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78411
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 19)
        Me.Label2.TabIndex = 78413
        Me.Label2.Text = "Quantidade"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(99, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 19)
        Me.Label1.TabIndex = 78415
        Me.Label1.Text = "Espessura"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(195, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 19)
        Me.Label3.TabIndex = 78417
        Me.Label3.Text = "Largura"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(291, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 19)
        Me.Label4.TabIndex = 78419
        Me.Label4.Text = "Comprimento"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DimGray
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(114, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 14)
        Me.Label5.TabIndex = 78423
        Me.Label5.Text = "Metro Cúbico"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.DimGray
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(7, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(101, 14)
        Me.Label34.TabIndex = 78421
        Me.Label34.Text = "Metro Linear"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Green
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(7, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 14)
        Me.Label6.TabIndex = 78425
        Me.Label6.Text = "B.C Metro Linear"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Green
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(114, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 14)
        Me.Label7.TabIndex = 78427
        Me.Label7.Text = "Valor Met. Linear"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DimGray
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(221, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 14)
        Me.Label8.TabIndex = 78429
        Me.Label8.Text = "Quant. Met. Linear"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Green
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(221, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 14)
        Me.Label9.TabIndex = 78431
        Me.Label9.Text = "R$ Total"
        '
        'txtTotal
        '
        Me.txtTotal.ArrowColor = System.Drawing.Color.Yellow
        Me.txtTotal.ArrowPersonalized = False
        Me.txtTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotal.BorderColor = System.Drawing.Color.Red
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtTotal.Location = New System.Drawing.Point(221, 154)
        Me.txtTotal.MaxLength = 888888
        Me.txtTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtTotal.MEUDecimais = 2
        Me.txtTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.PassaFoco = Nothing
        Me.txtTotal.Size = New System.Drawing.Size(101, 25)
        Me.txtTotal.SizeHeight = 25
        Me.txtTotal.TabIndex = 78430
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTotal.UF = Nothing
        Me.txtTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtTotal.WaterMarkText = "0,00"
        '
        'txtQML
        '
        Me.txtQML.ArrowColor = System.Drawing.Color.Yellow
        Me.txtQML.ArrowPersonalized = False
        Me.txtQML.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtQML.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtQML.BorderColor = System.Drawing.Color.Red
        Me.txtQML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQML.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQML.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQML.Location = New System.Drawing.Point(221, 110)
        Me.txtQML.MaxLength = 888888
        Me.txtQML.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtQML.MEUDecimais = 2
        Me.txtQML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQML.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtQML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtQML.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtQML.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtQML.Name = "txtQML"
        Me.txtQML.PassaFoco = Nothing
        Me.txtQML.Size = New System.Drawing.Size(101, 25)
        Me.txtQML.SizeHeight = 25
        Me.txtQML.TabIndex = 78428
        Me.txtQML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQML.UF = Nothing
        Me.txtQML.Visible = False
        Me.txtQML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtQML.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtQML.WaterMarkText = "0,00"
        '
        'txtVML
        '
        Me.txtVML.ArrowColor = System.Drawing.Color.Yellow
        Me.txtVML.ArrowPersonalized = False
        Me.txtVML.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtVML.BackColor = System.Drawing.SystemColors.Info
        Me.txtVML.BorderColor = System.Drawing.Color.Red
        Me.txtVML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVML.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVML.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtVML.Location = New System.Drawing.Point(114, 154)
        Me.txtVML.MaxLength = 888888
        Me.txtVML.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtVML.MEUDecimais = 2
        Me.txtVML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVML.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVML.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtVML.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtVML.Name = "txtVML"
        Me.txtVML.PassaFoco = Nothing
        Me.txtVML.Size = New System.Drawing.Size(101, 25)
        Me.txtVML.SizeHeight = 25
        Me.txtVML.TabIndex = 78426
        Me.txtVML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVML.UF = Nothing
        Me.txtVML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVML.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtVML.WaterMarkText = "0,00"
        '
        'txtBCML
        '
        Me.txtBCML.ArrowColor = System.Drawing.Color.Yellow
        Me.txtBCML.ArrowPersonalized = False
        Me.txtBCML.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtBCML.BackColor = System.Drawing.SystemColors.Info
        Me.txtBCML.BorderColor = System.Drawing.Color.Red
        Me.txtBCML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBCML.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBCML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBCML.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtBCML.Location = New System.Drawing.Point(7, 154)
        Me.txtBCML.MaxLength = 888888
        Me.txtBCML.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtBCML.MEUDecimais = 2
        Me.txtBCML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBCML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBCML.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBCML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtBCML.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBCML.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtBCML.Name = "txtBCML"
        Me.txtBCML.PassaFoco = Nothing
        Me.txtBCML.Size = New System.Drawing.Size(101, 25)
        Me.txtBCML.SizeHeight = 25
        Me.txtBCML.TabIndex = 78424
        Me.txtBCML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBCML.UF = Nothing
        Me.txtBCML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtBCML.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtBCML.WaterMarkText = "0,00"
        '
        'txtMC
        '
        Me.txtMC.ArrowColor = System.Drawing.Color.Yellow
        Me.txtMC.ArrowPersonalized = False
        Me.txtMC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtMC.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtMC.BorderColor = System.Drawing.Color.Red
        Me.txtMC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtMC.Location = New System.Drawing.Point(114, 110)
        Me.txtMC.MaxLength = 888888
        Me.txtMC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtMC.MEUDecimais = 2
        Me.txtMC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMC.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtMC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtMC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtMC.Name = "txtMC"
        Me.txtMC.PassaFoco = Nothing
        Me.txtMC.Size = New System.Drawing.Size(101, 25)
        Me.txtMC.SizeHeight = 25
        Me.txtMC.TabIndex = 6
        Me.txtMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMC.UF = Nothing
        Me.txtMC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtMC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtMC.WaterMarkText = "0,00"
        '
        'txtML
        '
        Me.txtML.ArrowColor = System.Drawing.Color.Yellow
        Me.txtML.ArrowPersonalized = False
        Me.txtML.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtML.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtML.BorderColor = System.Drawing.Color.Red
        Me.txtML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtML.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtML.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtML.Location = New System.Drawing.Point(7, 110)
        Me.txtML.MaxLength = 888888
        Me.txtML.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Livre
        Me.txtML.MEUDecimais = 2
        Me.txtML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtML.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtML.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtML.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtML.Name = "txtML"
        Me.txtML.PassaFoco = Nothing
        Me.txtML.Size = New System.Drawing.Size(101, 25)
        Me.txtML.SizeHeight = 25
        Me.txtML.TabIndex = 5
        Me.txtML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtML.UF = Nothing
        Me.txtML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtML.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtML.WaterMarkText = "0,00"
        '
        'btnManipularApagar
        '
        Me.btnManipularApagar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManipularApagar.BackColor = System.Drawing.Color.DimGray
        Me.btnManipularApagar.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnManipularApagar.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnManipularApagar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnManipularApagar.FlatAppearance.BorderSize = 0
        Me.btnManipularApagar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnManipularApagar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnManipularApagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManipularApagar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManipularApagar.ForeColor = System.Drawing.Color.White
        Me.btnManipularApagar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnManipularApagar.Location = New System.Drawing.Point(328, 93)
        Me.btnManipularApagar.Name = "btnManipularApagar"
        Me.btnManipularApagar.Size = New System.Drawing.Size(57, 86)
        Me.btnManipularApagar.TabIndex = 4
        Me.btnManipularApagar.Tag = "m"
        Me.btnManipularApagar.Text = "OK"
        Me.btnManipularApagar.UseVisualStyleBackColor = False
        '
        'txtComprimento
        '
        Me.txtComprimento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtComprimento.ArrowPersonalized = False
        Me.txtComprimento.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtComprimento.BackColor = System.Drawing.Color.Snow
        Me.txtComprimento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtComprimento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComprimento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComprimento.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtComprimento.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtComprimento.Location = New System.Drawing.Point(295, 62)
        Me.txtComprimento.MaxLength = 888888
        Me.txtComprimento.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtComprimento.MEUDecimais = 2
        Me.txtComprimento.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtComprimento.MEULostFocusColor = System.Drawing.Color.White
        Me.txtComprimento.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtComprimento.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtComprimento.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtComprimento.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtComprimento.Name = "txtComprimento"
        Me.txtComprimento.PassaFoco = Me.btnManipularApagar
        Me.txtComprimento.Size = New System.Drawing.Size(90, 25)
        Me.txtComprimento.SizeHeight = 25
        Me.txtComprimento.TabIndex = 3
        Me.txtComprimento.Text = "0,00"
        Me.txtComprimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtComprimento.UF = Nothing
        Me.txtComprimento.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtComprimento.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtComprimento.WaterMarkText = "0"
        '
        'txtLargura
        '
        Me.txtLargura.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLargura.ArrowPersonalized = False
        Me.txtLargura.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtLargura.BackColor = System.Drawing.Color.Snow
        Me.txtLargura.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLargura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLargura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLargura.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLargura.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtLargura.Location = New System.Drawing.Point(199, 62)
        Me.txtLargura.MaxLength = 888888
        Me.txtLargura.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtLargura.MEUDecimais = 2
        Me.txtLargura.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLargura.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLargura.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtLargura.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLargura.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLargura.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtLargura.Name = "txtLargura"
        Me.txtLargura.PassaFoco = Me.txtComprimento
        Me.txtLargura.Size = New System.Drawing.Size(90, 25)
        Me.txtLargura.SizeHeight = 25
        Me.txtLargura.TabIndex = 2
        Me.txtLargura.Text = "0,00"
        Me.txtLargura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLargura.UF = Nothing
        Me.txtLargura.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtLargura.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtLargura.WaterMarkText = "0"
        '
        'txtEspessura
        '
        Me.txtEspessura.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEspessura.ArrowPersonalized = False
        Me.txtEspessura.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtEspessura.BackColor = System.Drawing.Color.Snow
        Me.txtEspessura.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEspessura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEspessura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEspessura.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEspessura.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEspessura.Location = New System.Drawing.Point(103, 62)
        Me.txtEspessura.MaxLength = 888888
        Me.txtEspessura.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtEspessura.MEUDecimais = 2
        Me.txtEspessura.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEspessura.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEspessura.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtEspessura.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEspessura.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEspessura.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtEspessura.Name = "txtEspessura"
        Me.txtEspessura.PassaFoco = Me.txtLargura
        Me.txtEspessura.Size = New System.Drawing.Size(90, 25)
        Me.txtEspessura.SizeHeight = 25
        Me.txtEspessura.TabIndex = 1
        Me.txtEspessura.Text = "0,00"
        Me.txtEspessura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEspessura.UF = Nothing
        Me.txtEspessura.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEspessura.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtEspessura.WaterMarkText = "0"
        '
        'txtQuant
        '
        Me.txtQuant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQuant.ArrowPersonalized = False
        Me.txtQuant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Comum
        Me.txtQuant.BackColor = System.Drawing.Color.Snow
        Me.txtQuant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQuant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQuant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQuant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQuant.Location = New System.Drawing.Point(7, 62)
        Me.txtQuant.MaxLength = 888888
        Me.txtQuant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtQuant.MEUDecimais = 2
        Me.txtQuant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQuant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQuant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtQuant.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtQuant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtQuant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtQuant.Name = "txtQuant"
        Me.txtQuant.PassaFoco = Me.txtEspessura
        Me.txtQuant.Size = New System.Drawing.Size(90, 25)
        Me.txtQuant.SizeHeight = 25
        Me.txtQuant.TabIndex = 0
        Me.txtQuant.Text = "0,00"
        Me.txtQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQuant.UF = Nothing
        Me.txtQuant.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtQuant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Visible_Vazio
        Me.txtQuant.WaterMarkText = "0"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.BackColor = System.Drawing.Color.DimGray
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.White
        Me.SolarLabel4.Location = New System.Drawing.Point(3, 2)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(391, 25)
        Me.SolarLabel4.TabIndex = 78410
        Me.SolarLabel4.Text = "INFORME OS VALORES E CLIQUE EM OK"
        Me.SolarLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMetroCubico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(395, 191)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtQML)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtVML)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtBCML)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtMC)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtML)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.btnManipularApagar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtComprimento)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLargura)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEspessura)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtQuant)
        Me.Controls.Add(Me.NsControlButton1)
        Me.Controls.Add(Me.SolarLabel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMetroCubico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculo M3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents txtQuant As Solar.Core.SolarTextBox_
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtEspessura As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtLargura As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtComprimento As Solar.Core.SolarTextBox_
    Public WithEvents btnManipularApagar As Solar.Core.SolarUIButton
    Public WithEvents txtMC As Solar.Core.SolarTextBox_
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtML As Solar.Core.SolarTextBox_
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents txtBCML As Solar.Core.SolarTextBox_
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtVML As Solar.Core.SolarTextBox_
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtQML As Solar.Core.SolarTextBox_
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtTotal As Solar.Core.SolarTextBox_
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
