Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.cboVendas.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboVendas.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboVendas.MEULostFocusColor = System.Drawing.Color.White
        Me.cboVendas.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboVendas.MEUWatermark = "Opcional"
        Me.cboVendas.Name = "cboVendas"
        Me.cboVendas.PassaFoco = Nothing
        Me.cboVendas.Size = New System.Drawing.Size(62, 25)
        Me.cboVendas.SizeHeight = 25
        Me.cboVendas.TabIndex = 77999
        Me.cboVendas.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboVendas.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboVendas.WaterMarkText = "Opcional"
        '
        'MetroLabel143
        '
        Me.MetroLabel143.AutoSize = True
        Me.MetroLabel143.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel143.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel143.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel143.Location = New System.Drawing.Point(689, 147)
        Me.MetroLabel143.Name = "MetroLabel143"
        Me.MetroLabel143.Size = New System.Drawing.Size(145, 19)
        Me.MetroLabel143.TabIndex = 78045
        Me.MetroLabel143.Text = "Aparecer em Vendas : "
        '
        'txtSalRegF
        '
        Me.txtSalRegF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSalRegF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSalRegF.ArrowPersonalized = False
        Me.txtSalRegF.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtSalRegF.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalRegF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSalRegF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalRegF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalRegF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalRegF.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtSalRegF.ForeColor = System.Drawing.Color.Black
        Me.txtSalRegF.Location = New System.Drawing.Point(526, 420)
        Me.txtSalRegF.MaxLength = 7
        Me.txtSalRegF.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtSalRegF.MEUDecimais = 2
        Me.txtSalRegF.MEUFocusColor = System.Drawing.Color.Green
        Me.txtSalRegF.MEULostFocusColor = System.Drawing.Color.Green
        Me.txtSalRegF.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtSalRegF.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtSalRegF.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtSalRegF.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtSalRegF.Name = "txtSalRegF"
        Me.txtSalRegF.PassaFoco = Nothing
        Me.txtSalRegF.Size = New System.Drawing.Size(106, 25)
        Me.txtSalRegF.SizeHeight = 25
        Me.txtSalRegF.TabIndex = 78015
        Me.txtSalRegF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalRegF.UF = Nothing
        Me.txtSalRegF.WaterMarkColor = System.Drawing.Color.White
        Me.txtSalRegF.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtSalRegF.WaterMarkText = "Opcional"
        '
        'MetroLabel141
        '
        Me.MetroLabel141.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel141.AutoSize = True
        Me.MetroLabel141.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel141.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel141.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel141.Location = New System.Drawing.Point(411, 424)
        Me.MetroLabel141.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel141.Name = "MetroLabel141"
        Me.MetroLabel141.Size = New System.Drawing.Size(110, 19)
        Me.MetroLabel141.TabIndex = 78044
        Me.MetroLabel141.Text = "Salário Registro :"
        '
        'txtSalNorF
        '
        Me.txtSalNorF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSalNorF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSalNorF.ArrowPersonalized = False
        Me.txtSalNorF.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtSalNorF.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalNorF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSalNorF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalNorF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalNorF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalNorF.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtSalNorF.ForeColor = System.Drawing.Color.Black
        Me.txtSalNorF.Location = New System.Drawing.Point(221, 422)
        Me.txtSalNorF.MaxLength = 7
        Me.txtSalNorF.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtSalNorF.MEUDecimais = 2
        Me.txtSalNorF.MEUFocusColor = System.Drawing.Color.Green
        Me.txtSalNorF.MEULostFocusColor = System.Drawing.Color.Green
        Me.txtSalNorF.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtSalNorF.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtSalNorF.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtSalNorF.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtSalNorF.Name = "txtSalNorF"
        Me.txtSalNorF.PassaFoco = Me.txtSalRegF
        Me.txtSalNorF.Size = New System.Drawing.Size(106, 25)
        Me.txtSalNorF.SizeHeight = 25
        Me.txtSalNorF.TabIndex = 78014
        Me.txtSalNorF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalNorF.UF = Nothing
        Me.txtSalNorF.WaterMarkColor = System.Drawing.Color.White
        Me.txtSalNorF.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtSalNorF.WaterMarkText = "Opcional"
        '
        'MetroLabel142
        '
        Me.MetroLabel142.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel142.AutoSize = True
        Me.MetroLabel142.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel142.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel142.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel142.Location = New System.Drawing.Point(108, 424)
        Me.MetroLabel142.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel142.Name = "MetroLabel142"
        Me.MetroLabel142.Size = New System.Drawing.Size(105, 19)
        Me.MetroLabel142.TabIndex = 78043
        Me.MetroLabel142.Text = "Salário Normal :"
        '
        'MetroLabel140
        '
        Me.MetroLabel140.AutoSize = True
        Me.MetroLabel140.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel140.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel140.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel140.Location = New System.Drawing.Point(27, 388)
        Me.MetroLabel140.Name = "MetroLabel140"
        Me.MetroLabel140.Size = New System.Drawing.Size(89, 19)
        Me.MetroLabel140.TabIndex = 78042
        Me.MetroLabel140.Text = "Rendimentos"
        '
        'cboCivil
        '
        Me.cboCivil.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCivil.ArrowPersonalized = False
        Me.cboCivil.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboCivil.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCivil.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCivil.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCivil.FontSize = CType(0, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboCivil.FormattingEnabled = True
        Me.cboCivil.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCivil.ItemHeight = 17
        Me.cboCivil.Items.AddRange(New Object() {"OUTROS", "CASADO", "SOLTEIRO", "AMASIADO"})
        Me.cboCivil.Location = New System.Drawing.Point(582, 145)
        Me.cboCivil.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboCivil.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCivil.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCivil.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboCivil.MEUWatermark = "Opcional"
        Me.cboCivil.Name = "cboCivil"
        Me.cboCivil.PassaFoco = Me.cboVendas
        Me.cboCivil.Size = New System.Drawing.Size(101, 25)
        Me.cboCivil.SizeHeight = 25
        Me.cboCivil.TabIndex = 77998
        Me.cboCivil.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCivil.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboCivil.WaterMarkText = "Opcional"
        '
        'MetroLabel139
        '
        Me.MetroLabel139.AutoSize = True
        Me.MetroLabel139.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel139.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel139.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel139.Location = New System.Drawing.Point(490, 147)
        Me.MetroLabel139.Name = "MetroLabel139"
        Me.MetroLabel139.Size = New System.Drawing.Size(86, 19)
        Me.MetroLabel139.TabIndex = 78041
        Me.MetroLabel139.Text = "Estado Civil :"
        '
        'MetroLabel138
        '
        Me.MetroLabel138.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel138.AutoSize = True
        Me.MetroLabel138.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel138.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel138.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel138.Location = New System.Drawing.Point(331, 364)
        Me.MetroLabel138.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel138.Name = "MetroLabel138"
        Me.MetroLabel138.Size = New System.Drawing.Size(191, 19)
        Me.MetroLabel138.TabIndex = 78040
        Me.MetroLabel138.Text = "Máximo de Desconto à Vista :"
        '
        'MetroLabel137
        '
        Me.MetroLabel137.AutoSize = True
        Me.MetroLabel137.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel137.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel137.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel137.Location = New System.Drawing.Point(26, 321)
        Me.MetroLabel137.Name = "MetroLabel137"
        Me.MetroLabel137.Size = New System.Drawing.Size(144, 19)
        Me.MetroLabel137.TabIndex = 78039
        Me.MetroLabel137.Text = "Descontos em Vendas"
        '
        'MetroLabel136
        '
        Me.MetroLabel136.AutoSize = True
        Me.MetroLabel136.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel136.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel136.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel136.Location = New System.Drawing.Point(533, 279)
        Me.MetroLabel136.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel136.Name = "MetroLabel136"
        Me.MetroLabel136.Size = New System.Drawing.Size(53, 19)
        Me.MetroLabel136.TabIndex = 78038
        Me.MetroLabel136.Text = "Cargo :"
        '
        'MetroLabel135
        '
        Me.MetroLabel135.AutoSize = True
        Me.MetroLabel135.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel135.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel135.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel135.Location = New System.Drawing.Point(238, 279)
        Me.MetroLabel135.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel135.Name = "MetroLabel135"
        Me.MetroLabel135.Size = New System.Drawing.Size(139, 19)
        Me.MetroLabel135.TabIndex = 78037
        Me.MetroLabel135.Text = "Carteira de Trabalho :"
        '
        'MetroLabel134
        '
        Me.MetroLabel134.AutoSize = True
        Me.MetroLabel134.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel134.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel134.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel134.Location = New System.Drawing.Point(26, 279)
        Me.MetroLabel134.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel134.Name = "MetroLabel134"
        Me.MetroLabel134.Size = New System.Drawing.Size(77, 19)
        Me.MetroLabel134.TabIndex = 78036
        Me.MetroLabel134.Text = "PIS PASEP :"
        '
        'MetroLabel133
        '
        Me.MetroLabel133.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel133.AutoSize = True
        Me.MetroLabel133.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel133.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel133.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel133.Location = New System.Drawing.Point(27, 364)
        Me.MetroLabel133.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel133.Name = "MetroLabel133"
        Me.MetroLabel133.Size = New System.Drawing.Size(195, 19)
        Me.MetroLabel133.TabIndex = 78016
        Me.MetroLabel133.Text = "Máximo de Desconto à Prazo :"
        '
        'MetroLabel132
        '
        Me.MetroLabel132.AutoSize = True
        Me.MetroLabel132.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel132.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel132.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel132.Location = New System.Drawing.Point(850, 248)
        Me.MetroLabel132.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel132.Name = "MetroLabel132"
        Me.MetroLabel132.Size = New System.Drawing.Size(48, 19)
        Me.MetroLabel132.TabIndex = 78035
        Me.MetroLabel132.Text = "Geral :"
        '
        'txtAComisAV
        '
        Me.txtAComisAV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAComisAV.ArrowPersonalized = False
        Me.txtAComisAV.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtAComisAV.BackColor = System.Drawing.SystemColors.Window
        Me.txtAComisAV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAComisAV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAComisAV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAComisAV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAComisAV.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtAComisAV.Location = New System.Drawing.Point(770, 246)
        Me.txtAComisAV.MaxLength = 7
        Me.txtAComisAV.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtAComisAV.MEUDecimais = 2
        Me.txtAComisAV.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAComisAV.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAComisAV.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtAComisAV.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtAComisAV.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtAComisAV.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtAComisAV.Name = "txtAComisAV"
        Me.txtAComisAV.PassaFoco = Me.txtAComisG
        Me.txtAComisAV.Size = New System.Drawing.Size(71, 25)
        Me.txtAComisAV.SizeHeight = 25
        Me.txtAComisAV.TabIndex = 78008
        Me.txtAComisAV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAComisAV.UF = Nothing
        Me.txtAComisAV.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtAComisAV.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtAComisAV.WaterMarkText = "Opcional"
        '
        'MetroLabel131
        '
        Me.MetroLabel131.AutoSize = True
        Me.MetroLabel131.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel131.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel131.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel131.Location = New System.Drawing.Point(704, 246)
        Me.MetroLabel131.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel131.Name = "MetroLabel131"
        Me.MetroLabel131.Size = New System.Drawing.Size(60, 19)
        Me.MetroLabel131.TabIndex = 78034
        Me.MetroLabel131.Text = "À VIsta :"
        '
        'txtAComisAP
        '
        Me.txtAComisAP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAComisAP.ArrowPersonalized = False
        Me.txtAComisAP.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtAComisAP.BackColor = System.Drawing.SystemColors.Window
        Me.txtAComisAP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAComisAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAComisAP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAComisAP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAComisAP.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtAComisAP.Location = New System.Drawing.Point(627, 246)
        Me.txtAComisAP.MaxLength = 7
        Me.txtAComisAP.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtAComisAP.MEUDecimais = 2
        Me.txtAComisAP.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAComisAP.MEULostFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAComisAP.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtAComisAP.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtAComisAP.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtAComisAP.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtAComisAP.Name = "txtAComisAP"
        Me.txtAComisAP.PassaFoco = Me.txtADescAV
        Me.txtAComisAP.Size = New System.Drawing.Size(71, 25)
        Me.txtAComisAP.SizeHeight = 25
        Me.txtAComisAP.TabIndex = 78007
        Me.txtAComisAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAComisAP.UF = Nothing
        Me.txtAComisAP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtAComisAP.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtAComisAP.WaterMarkText = "Opcional"
        '
        'MetroLabel130
        '
        Me.MetroLabel130.AutoSize = True
        Me.MetroLabel130.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel130.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel130.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel130.Location = New System.Drawing.Point(571, 246)
        Me.MetroLabel130.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel130.Name = "MetroLabel130"
        Me.MetroLabel130.Size = New System.Drawing.Size(50, 19)
        Me.MetroLabel130.TabIndex = 78033
        Me.MetroLabel130.Text = "Prazo :"
        '
        'cboTComis
        '
        Me.cboTComis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTComis.ArrowPersonalized = False
        Me.cboTComis.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboTComis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTComis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTComis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTComis.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTComis.FontSize = CType(0, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboTComis.FormattingEnabled = True
        Me.cboTComis.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTComis.ItemHeight = 17
        Me.cboTComis.Items.AddRange(New Object() {"NENHUMA", "PRODUTOS", "SERVICOS", "GERAL"})
        Me.cboTComis.Location = New System.Drawing.Point(414, 246)
        Me.cboTComis.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboTComis.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTComis.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTComis.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboTComis.MEUWatermark = "Opcional"
        Me.cboTComis.Name = "cboTComis"
        Me.cboTComis.PassaFoco = Me.txtAComisAP
        Me.cboTComis.Size = New System.Drawing.Size(151, 25)
        Me.cboTComis.SizeHeight = 25
        Me.cboTComis.TabIndex = 78006
        Me.cboTComis.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTComis.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboTComis.WaterMarkText = "Opcional"
        '
        'MetroLabel129
        '
        Me.MetroLabel129.AutoSize = True
        Me.MetroLabel129.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel129.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel129.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel129.Location = New System.Drawing.Point(284, 246)
        Me.MetroLabel129.Name = "MetroLabel129"
        Me.MetroLabel129.Size = New System.Drawing.Size(124, 19)
        Me.MetroLabel129.TabIndex = 78032
        Me.MetroLabel129.Text = "Tipo de Comissão :"
        '
        'cboTSal
        '
        Me.cboTSal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTSal.ArrowPersonalized = False
        Me.cboTSal.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboTSal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTSal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTSal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTSal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTSal.FontSize = CType(0, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboTSal.FormattingEnabled = True
        Me.cboTSal.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTSal.ItemHeight = 17
        Me.cboTSal.Items.AddRange(New Object() {"MENSALISTA", "DIARISTA", "COMISSAO"})
        Me.cboTSal.Location = New System.Drawing.Point(127, 246)
        Me.cboTSal.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboTSal.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTSal.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTSal.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboTSal.MEUWatermark = "Opcional"
        Me.cboTSal.Name = "cboTSal"
        Me.cboTSal.PassaFoco = Me.cboTComis
        Me.cboTSal.Size = New System.Drawing.Size(151, 25)
        Me.cboTSal.SizeHeight = 25
        Me.cboTSal.TabIndex = 78004
        Me.cboTSal.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTSal.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboTSal.WaterMarkText = "Opcional"
        '
        'MetroLabel128
        '
        Me.MetroLabel128.AutoSize = True
        Me.MetroLabel128.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel128.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel128.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel128.Location = New System.Drawing.Point(24, 246)
        Me.MetroLabel128.Name = "MetroLabel128"
        Me.MetroLabel128.Size = New System.Drawing.Size(105, 19)
        Me.MetroLabel128.TabIndex = 78031
        Me.MetroLabel128.Text = "Tipo de Salário :"
        '
        'txtDUfer
        '
        Me.txtDUfer.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDUfer.ArrowPersonalized = False
        Me.txtDUfer.ArrowStyle = CType(0, Solar.Core.SolarDataPicker_.enumArrowStyle)
        Me.txtDUfer.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDUfer.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDUfer.FontSize = CType(0, Solar.Core.SolarDataPicker_.MetroDatePickerSize)
        Me.txtDUfer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDUfer.Location = New System.Drawing.Point(658, 215)
        Me.txtDUfer.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDUfer.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDUfer.MEUPassaFoco = CType(1, Solar.Core.SolarDataPicker_.SimNao)
        Me.txtDUfer.MinimumSize = New System.Drawing.Size(4, 25)
        Me.txtDUfer.Name = "txtDUfer"
        Me.txtDUfer.Size = New System.Drawing.Size(88, 25)
        Me.txtDUfer.SizeHeight = 25
        Me.txtDUfer.TabIndex = 78003
        Me.txtDUfer.Value = New Date(2017, 4, 3, 0, 0, 0, 0)
        Me.txtDUfer.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDUfer.WaterMarkText = "Opcional"
        '
        'MetroLabel127
        '
        Me.MetroLabel127.AutoSize = True
        Me.MetroLabel127.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel127.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel127.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel127.Location = New System.Drawing.Point(553, 216)
        Me.MetroLabel127.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel127.Name = "MetroLabel127"
        Me.MetroLabel127.Size = New System.Drawing.Size(101, 19)
        Me.MetroLabel127.TabIndex = 78030
        Me.MetroLabel127.Text = "Ultimas Férias :"
        '
        'dtDFer
        '
        Me.dtDFer.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDFer.ArrowPersonalized = False
        Me.dtDFer.ArrowStyle = CType(0, Solar.Core.SolarDataPicker_.enumArrowStyle)
        Me.dtDFer.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDFer.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDFer.FontSize = CType(0, Solar.Core.SolarDataPicker_.MetroDatePickerSize)
        Me.dtDFer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDFer.Location = New System.Drawing.Point(459, 215)
        Me.dtDFer.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDFer.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDFer.MEUPassaFoco = CType(1, Solar.Core.SolarDataPicker_.SimNao)
        Me.dtDFer.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDFer.Name = "dtDFer"
        Me.dtDFer.Size = New System.Drawing.Size(88, 25)
        Me.dtDFer.SizeHeight = 25
        Me.dtDFer.TabIndex = 78002
        Me.dtDFer.Value = New Date(2017, 4, 3, 0, 0, 0, 0)
        Me.dtDFer.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDFer.WaterMarkText = "Opcional"
        '
        'MetroLabel126
        '
        Me.MetroLabel126.AutoSize = True
        Me.MetroLabel126.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel126.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel126.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel126.Location = New System.Drawing.Point(343, 216)
        Me.MetroLabel126.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel126.Name = "MetroLabel126"
        Me.MetroLabel126.Size = New System.Drawing.Size(110, 19)
        Me.MetroLabel126.TabIndex = 78029
        Me.MetroLabel126.Text = "Próximas Férias :"
        '
        'dtDSai
        '
        Me.dtDSai.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtDSai.ArrowPersonalized = False
        Me.dtDSai.ArrowStyle = CType(0, Solar.Core.SolarDataPicker_.enumArrowStyle)
        Me.dtDSai.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtDSai.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtDSai.FontSize = CType(0, Solar.Core.SolarDataPicker_.MetroDatePickerSize)
        Me.dtDSai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDSai.Location = New System.Drawing.Point(249, 215)
        Me.dtDSai.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtDSai.MEULostFocusColor = System.Drawing.Color.White
        Me.dtDSai.MEUPassaFoco = CType(1, Solar.Core.SolarDataPicker_.SimNao)
        Me.dtDSai.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtDSai.Name = "dtDSai"
        Me.dtDSai.Size = New System.Drawing.Size(88, 25)
        Me.dtDSai.SizeHeight = 25
        Me.dtDSai.TabIndex = 78001
        Me.dtDSai.Value = New Date(2017, 4, 3, 0, 0, 0, 0)
        Me.dtDSai.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtDSai.WaterMarkText = "Opcional"
        '
        'MetroLabel125
        '
        Me.MetroLabel125.AutoSize = True
        Me.MetroLabel125.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel125.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel125.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel125.Location = New System.Drawing.Point(202, 216)
        Me.MetroLabel125.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel125.Name = "MetroLabel125"
        Me.MetroLabel125.Size = New System.Drawing.Size(47, 19)
        Me.MetroLabel125.TabIndex = 78028
        Me.MetroLabel125.Text = "Baixa :"
        '
        'MetroLabel124
        '
        Me.MetroLabel124.AutoSize = True
        Me.MetroLabel124.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel124.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel124.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel124.Location = New System.Drawing.Point(26, 216)
        Me.MetroLabel124.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel124.Name = "MetroLabel124"
        Me.MetroLabel124.Size = New System.Drawing.Size(75, 19)
        Me.MetroLabel124.TabIndex = 78027
        Me.MetroLabel124.Text = "Admissão :"
        '
        'MetroLabel123
        '
        Me.MetroLabel123.AutoSize = True
        Me.MetroLabel123.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel123.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel123.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel123.Location = New System.Drawing.Point(26, 187)
        Me.MetroLabel123.Name = "MetroLabel123"
        Me.MetroLabel123.Size = New System.Drawing.Size(133, 19)
        Me.MetroLabel123.TabIndex = 78026
        Me.MetroLabel123.Text = "Dados Ocupacionais"
        '
        'cboSexo
        '
        Me.cboSexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboSexo.ArrowPersonalized = False
        Me.cboSexo.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboSexo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboSexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboSexo.FontSize = CType(0, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboSexo.FormattingEnabled = True
        Me.cboSexo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSexo.ItemHeight = 17
        Me.cboSexo.Items.AddRange(New Object() {"FEMININO", "MASCULINO"})
        Me.cboSexo.Location = New System.Drawing.Point(383, 145)
        Me.cboSexo.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboSexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboSexo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboSexo.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboSexo.MEUWatermark = "Opcional"
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.PassaFoco = Me.cboCivil
        Me.cboSexo.Size = New System.Drawing.Size(101, 25)
        Me.cboSexo.SizeHeight = 25
        Me.cboSexo.TabIndex = 77997
        Me.cboSexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboSexo.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboSexo.WaterMarkText = "Opcional"
        '
        'MetroLabel122
        '
        Me.MetroLabel122.AutoSize = True
        Me.MetroLabel122.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel122.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel122.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel122.Location = New System.Drawing.Point(333, 147)
        Me.MetroLabel122.Name = "MetroLabel122"
        Me.MetroLabel122.Size = New System.Drawing.Size(44, 19)
        Me.MetroLabel122.TabIndex = 78025
        Me.MetroLabel122.Text = "Sexo :"
        '
        'txtDepFunc
        '
        Me.txtDepFunc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDepFunc.ArrowPersonalized = False
        Me.txtDepFunc.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtDepFunc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDepFunc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDepFunc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDepFunc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDepFunc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDepFunc.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtDepFunc.Location = New System.Drawing.Point(286, 145)
        Me.txtDepFunc.MaxLength = 14
        Me.txtDepFunc.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtDepFunc.MEUDecimais = 2
        Me.txtDepFunc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDepFunc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDepFunc.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtDepFunc.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtDepFunc.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtDepFunc.MEUTipodeCampo = CType(4, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtDepFunc.Name = "txtDepFunc"
        Me.txtDepFunc.PassaFoco = Me.cboSexo
        Me.txtDepFunc.Size = New System.Drawing.Size(41, 25)
        Me.txtDepFunc.SizeHeight = 25
        Me.txtDepFunc.TabIndex = 77996
        Me.txtDepFunc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDepFunc.UF = Nothing
        Me.txtDepFunc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDepFunc.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtDepFunc.WaterMarkText = "Opcional"
        '
        'MetroLabel121
        '
        Me.MetroLabel121.AutoSize = True
        Me.MetroLabel121.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel121.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel121.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel121.Location = New System.Drawing.Point(245, 147)
        Me.MetroLabel121.Name = "MetroLabel121"
        Me.MetroLabel121.Size = New System.Drawing.Size(41, 19)
        Me.MetroLabel121.TabIndex = 78024
        Me.MetroLabel121.Text = "Dep :"
        '
        'txtFonePais
        '
        Me.txtFonePais.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFonePais.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonePais.ArrowPersonalized = False
        Me.txtFonePais.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtFonePais.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonePais.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonePais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonePais.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonePais.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonePais.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtFonePais.Location = New System.Drawing.Point(892, 78)
        Me.txtFonePais.MaxLength = 88888
        Me.txtFonePais.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtFonePais.MEUDecimais = 2
        Me.txtFonePais.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonePais.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonePais.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtFonePais.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtFonePais.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtFonePais.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtFonePais.Name = "txtFonePais"
        Me.txtFonePais.PassaFoco = Me.cboCasa
        Me.txtFonePais.Size = New System.Drawing.Size(169, 25)
        Me.txtFonePais.SizeHeight = 25
        Me.txtFonePais.TabIndex = 77994
        Me.txtFonePais.UF = Nothing
        Me.txtFonePais.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFonePais.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtFonePais.WaterMarkText = "Opcional"
        '
        'cboCasa
        '
        Me.cboCasa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCasa.ArrowPersonalized = False
        Me.cboCasa.ArrowStyle = CType(0, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboCasa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCasa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCasa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCasa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCasa.FontSize = CType(0, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboCasa.FormattingEnabled = True
        Me.cboCasa.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCasa.ItemHeight = 17
        Me.cboCasa.Items.AddRange(New Object() {"PRÓPRIA", "ALUGADA", "OUTROS"})
        Me.cboCasa.Location = New System.Drawing.Point(140, 145)
        Me.cboCasa.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboCasa.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCasa.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCasa.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboCasa.MEUWatermark = "Opcional"
        Me.cboCasa.Name = "cboCasa"
        Me.cboCasa.PassaFoco = Me.txtDepFunc
        Me.cboCasa.Size = New System.Drawing.Size(101, 25)
        Me.cboCasa.SizeHeight = 25
        Me.cboCasa.TabIndex = 77995
        Me.cboCasa.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCasa.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboCasa.WaterMarkText = "Opcional"
        '
        'MetroLabel120
        '
        Me.MetroLabel120.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel120.AutoSize = True
        Me.MetroLabel120.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel120.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel120.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel120.Location = New System.Drawing.Point(831, 80)
        Me.MetroLabel120.Name = "MetroLabel120"
        Me.MetroLabel120.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel120.TabIndex = 78023
        Me.MetroLabel120.Text = "Fone :"
        '
        'txtEndPais
        '
        Me.txtEndPais.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEndPais.ArrowPersonalized = False
        Me.txtEndPais.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtEndPais.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndPais.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEndPais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndPais.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndPais.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEndPais.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtEndPais.Location = New System.Drawing.Point(107, 78)
        Me.txtEndPais.MaxLength = 140
        Me.txtEndPais.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtEndPais.MEUDecimais = 2
        Me.txtEndPais.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEndPais.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEndPais.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtEndPais.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtEndPais.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtEndPais.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtEndPais.Name = "txtEndPais"
        Me.txtEndPais.PassaFoco = Me.txtCidPais
        Me.txtEndPais.Size = New System.Drawing.Size(393, 25)
        Me.txtEndPais.SizeHeight = 25
        Me.txtEndPais.TabIndex = 77992
        Me.txtEndPais.UF = Nothing
        Me.txtEndPais.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEndPais.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtEndPais.WaterMarkText = "Opcional"
        '
        'txtCidPais
        '
        Me.txtCidPais.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCidPais.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCidPais.ArrowPersonalized = False
        Me.txtCidPais.ArrowStyle = CType(0, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtCidPais.BackColor = System.Drawing.SystemColors.Window
        Me.txtCidPais.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCidPais.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidPais.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidPais.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCidPais.FontSize = CType(0, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtCidPais.Location = New System.Drawing.Point(571, 78)
        Me.txtCidPais.MaxLength = 150
        Me.txtCidPais.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtCidPais.MEUDecimais = 2
        Me.txtCidPais.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCidPais.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCidPais.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtCidPais.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtCidPais.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtCidPais.MEUTipodeCampo = CType(6, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtCidPais.Name = "txtCidPais"
        Me.txtCidPais.PassaFoco = Me.txtFonePais
        Me.txtCidPais.Size = New System.Drawing.Size(259, 25)
        Me.txtCidPais.SizeHeight = 25
        Me.txtCidPais.TabIndex = 77993
        Me.txtCidPais.UF = Nothing
        Me.txtCidPais.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCidPais.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtCidPais.WaterMarkText = "Opcional"
        '
        'MetroLabel118
        '
        Me.MetroLabel118.AutoSize = True
        Me.MetroLabel118.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel118.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel118.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel118.Location = New System.Drawing.Point(507, 80)
        Me.MetroLabel118.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel118.Name = "MetroLabel118"
        Me.MetroLabel118.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel118.TabIndex = 78022
        Me.MetroLabel118.Text = "Cidade :"
        '
        'MetroLabel119
        '
        Me.MetroLabel119.AutoSize = True
        Me.MetroLabel119.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel119.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel119.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel119.Location = New System.Drawing.Point(26, 80)
        Me.MetroLabel119.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel119.Name = "MetroLabel119"
        Me.MetroLabel119.Size = New System.Drawing.Size(72, 19)
        Me.MetroLabel119.TabIndex = 78021
        Me.MetroLabel119.Text = "Endereço :"
        '
        'MetroLabel117
        '
        Me.MetroLabel117.AutoSize = True
        Me.MetroLabel117.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel117.FontSize = CType(0, Solar.Core.SolarLabel.MetroLabelSize)
        Me.MetroLabel117.ForeColor = System.Drawing.Color.Navy
    End Sub
End Class
