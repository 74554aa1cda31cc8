<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutros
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
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.CboFinalidade = New Solar.Core.SolarComboBox_()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAutXML = New Solar.Core.SolarTextBox_()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.MetroLabel7 = New Solar.Core.SolarLabel()
        Me.cbotTributo = New Solar.Core.SolarComboBox_()
        Me.MetroLabel99 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.cboCFinal = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.cboAutXML = New Solar.Core.SolarComboBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(3, 80)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(77, 19)
        Me.SolarLabel7.TabIndex = 78090
        Me.SolarLabel7.Text = "Finalidade :"
        '
        'CboFinalidade
        '
        Me.CboFinalidade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CboFinalidade.ArrowPersonalized = False
        Me.CboFinalidade.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.CboFinalidade.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.CboFinalidade.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CboFinalidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFinalidade.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CboFinalidade.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.CboFinalidade.FormattingEnabled = True
        Me.CboFinalidade.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.CboFinalidade.ItemHeight = 17
        Me.CboFinalidade.Items.AddRange(New Object() {"1-NORMAL", "2-COMPLE", "3-AJUSTE", "4-DEV/RET"})
        Me.CboFinalidade.Location = New System.Drawing.Point(86, 77)
        Me.CboFinalidade.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.CboFinalidade.MEUFocusColor = System.Drawing.Color.Gold
        Me.CboFinalidade.MEULostFocusColor = System.Drawing.Color.White
        Me.CboFinalidade.MEUPassaFoco = Solar.Core.SimNao.NaoDefinido
        Me.CboFinalidade.MEUWatermark = "Obrigatório"
        Me.CboFinalidade.Name = "CboFinalidade"
        Me.CboFinalidade.PassaFoco = Nothing
        Me.CboFinalidade.Size = New System.Drawing.Size(107, 25)
        Me.CboFinalidade.SizeHeight = 25
        Me.CboFinalidade.TabIndex = 0
        Me.CboFinalidade.WaterMarkColor = System.Drawing.Color.Silver
        Me.CboFinalidade.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.CboFinalidade.WaterMarkText = "Obrigatório"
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(635, 42)
        Me.SolarBarraMenu.TabIndex = 78092
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(530, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Outras Informações Relativas à Nota Fiscal"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(578, 9)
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ReferenciarNotasBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'txtAutXML
        '
        Me.txtAutXML.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAutXML.ArrowPersonalized = False
        Me.txtAutXML.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Black
        Me.txtAutXML.BackColor = System.Drawing.SystemColors.Window
        Me.txtAutXML.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAutXML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutXML.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAutXML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAutXML.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAutXML.Location = New System.Drawing.Point(138, 142)
        Me.txtAutXML.MaxLength = 888888
        Me.txtAutXML.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAutXML.MEUDecimais = 2
        Me.txtAutXML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAutXML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAutXML.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAutXML.MEUPassaFoco = Solar.Core.SimNao.NaoDefinido
        Me.txtAutXML.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAutXML.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CPFCNPJ
        Me.txtAutXML.Name = "txtAutXML"
        Me.txtAutXML.PassaFoco = Nothing
        Me.txtAutXML.Size = New System.Drawing.Size(225, 25)
        Me.txtAutXML.SizeHeight = 25
        Me.txtAutXML.TabIndex = 78102
        Me.txtAutXML.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAutXML, "CPF ou CNPJ de pessoas que deseja compartilhar acesso ao XML de sua NF.")
        Me.txtAutXML.UF = Nothing
        Me.txtAutXML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtAutXML.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtAutXML.WaterMarkText = "INFORME UM CPF OU CNPJ"
        '
        'tm1
        '
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(3, 49)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(293, 19)
        Me.MetroLabel7.TabIndex = 78093
        Me.MetroLabel7.Text = "Finalidade da Nota Fiscal / Outras Informações"
        '
        'cbotTributo
        '
        Me.cbotTributo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotTributo.ArrowPersonalized = False
        Me.cbotTributo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cbotTributo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbotTributo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotTributo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotTributo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotTributo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cbotTributo.FormattingEnabled = True
        Me.cbotTributo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotTributo.ItemHeight = 17
        Me.cbotTributo.Items.AddRange(New Object() {"9 - Não Contribuinte", "1 - Contribuinte ICMS pagamento à vista", "2 - Contribuinte isento de inscrição", "0 - Substituto Tributário"})
        Me.cbotTributo.Location = New System.Drawing.Point(296, 77)
        Me.cbotTributo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cbotTributo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotTributo.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotTributo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cbotTributo.MEUWatermark = "Opcional"
        Me.cbotTributo.Name = "cbotTributo"
        Me.cbotTributo.PassaFoco = Nothing
        Me.cbotTributo.Size = New System.Drawing.Size(327, 25)
        Me.cbotTributo.SizeHeight = 25
        Me.cbotTributo.TabIndex = 1
        Me.cbotTributo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotTributo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cbotTributo.WaterMarkText = "Opcional"
        '
        'MetroLabel99
        '
        Me.MetroLabel99.AutoSize = True
        Me.MetroLabel99.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel99.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel99.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel99.Location = New System.Drawing.Point(197, 79)
        Me.MetroLabel99.Name = "MetroLabel99"
        Me.MetroLabel99.Size = New System.Drawing.Size(93, 19)
        Me.MetroLabel99.TabIndex = 78095
        Me.MetroLabel99.Text = "Contribuinte :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(5, 111)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(127, 19)
        Me.SolarLabel4.TabIndex = 78097
        Me.SolarLabel4.Text = "Consumidor Final : "
        '
        'cboCFinal
        '
        Me.cboCFinal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCFinal.ArrowPersonalized = False
        Me.cboCFinal.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cboCFinal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCFinal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCFinal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCFinal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCFinal.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboCFinal.FormattingEnabled = True
        Me.cboCFinal.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCFinal.ItemHeight = 17
        Me.cboCFinal.Items.AddRange(New Object() {"NÃO", "SIM"})
        Me.cboCFinal.Location = New System.Drawing.Point(138, 108)
        Me.cboCFinal.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboCFinal.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCFinal.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCFinal.MEUPassaFoco = Solar.Core.SimNao.NaoDefinido
        Me.cboCFinal.MEUWatermark = "Obrigatório"
        Me.cboCFinal.Name = "cboCFinal"
        Me.cboCFinal.PassaFoco = Nothing
        Me.cboCFinal.Size = New System.Drawing.Size(74, 25)
        Me.cboCFinal.SizeHeight = 25
        Me.cboCFinal.TabIndex = 2
        Me.cboCFinal.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCFinal.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboCFinal.WaterMarkText = "Obrigatório"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 219)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(635, 28)
        Me.SolarPanel1.TabIndex = 78098
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(284, 7)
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
        Me.btnGravar.AutoSize = True
        Me.btnGravar.BackColor = System.Drawing.Color.LightGray
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Location = New System.Drawing.Point(503, 168)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(120, 30)
        Me.btnGravar.TabIndex = 4
        Me.btnGravar.Text = "&Gravar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'cboAutXML
        '
        Me.cboAutXML.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboAutXML.ArrowPersonalized = False
        Me.cboAutXML.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Black
        Me.cboAutXML.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboAutXML.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboAutXML.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAutXML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboAutXML.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboAutXML.FormattingEnabled = True
        Me.cboAutXML.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboAutXML.ItemHeight = 17
        Me.cboAutXML.Items.AddRange(New Object() {"9 - Não Contribuinte", "1 - Contribuinte ICMS pagamento à vista", "2 - Contribuinte isento de inscrição", "0 - Substituto Tributário"})
        Me.cboAutXML.Location = New System.Drawing.Point(138, 173)
        Me.cboAutXML.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboAutXML.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboAutXML.MEULostFocusColor = System.Drawing.Color.White
        Me.cboAutXML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboAutXML.MEUWatermark = "Opcional"
        Me.cboAutXML.Name = "cboAutXML"
        Me.cboAutXML.PassaFoco = Nothing
        Me.cboAutXML.Size = New System.Drawing.Size(225, 25)
        Me.cboAutXML.SizeHeight = 25
        Me.cboAutXML.TabIndex = 3
        Me.cboAutXML.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboAutXML.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboAutXML.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(7, 175)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(125, 19)
        Me.SolarLabel5.TabIndex = 78101
        Me.SolarLabel5.Text = "Efetuar Download :"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(369, 142)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 6
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.lixeira16Preto
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(369, 173)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 5
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 177)
        Me.lblLeft.TabIndex = 78177
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(631, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 177)
        Me.lblRight.TabIndex = 78178
        '
        'frmOutros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(635, 247)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.txtAutXML)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.cboAutXML)
        Me.Controls.Add(Me.SolarLabel5)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.cboCFinal)
        Me.Controls.Add(Me.cbotTributo)
        Me.Controls.Add(Me.MetroLabel99)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarLabel7)
        Me.Controls.Add(Me.CboFinalidade)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmOutros"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outras Informações"
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Public WithEvents CboFinalidade As Solar.Core.SolarComboBox_
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    Public WithEvents cbotTributo As Solar.Core.SolarComboBox_
    Private WithEvents MetroLabel99 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents cboCFinal As Solar.Core.SolarComboBox_
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Public WithEvents cboAutXML As Solar.Core.SolarComboBox_
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Public WithEvents txtAutXML As Solar.Core.SolarTextBox_
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
End Class
