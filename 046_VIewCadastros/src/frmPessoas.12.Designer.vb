Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPessoas))
        Me.MetroLabel117.Location = New System.Drawing.Point(26, 147)
        Me.MetroLabel117.Name = "MetroLabel117"
        Me.MetroLabel117.Size = New System.Drawing.Size(105, 19)
        Me.MetroLabel117.TabIndex = 78020
        Me.MetroLabel117.Text = "Mora em Casa :"
        Me.MetroLabel116.AutoSize = True
        Me.MetroLabel116.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel116.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel116.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel116.Location = New System.Drawing.Point(26, 123)
        Me.MetroLabel116.Name = "MetroLabel116"
        Me.MetroLabel116.Size = New System.Drawing.Size(130, 19)
        Me.MetroLabel116.TabIndex = 78019
        Me.MetroLabel116.Text = "Outras Informações"
        Me.txtMae.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMae.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMae.ArrowPersonalized = False
        Me.txtMae.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtMae.BackColor = System.Drawing.SystemColors.Window
        Me.txtMae.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMae.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMae.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMae.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMae.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMae.Location = New System.Drawing.Point(631, 47)
        Me.txtMae.MaxLength = 888888
        Me.txtMae.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtMae.MEUDecimais = 2
        Me.txtMae.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMae.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMae.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMae.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtMae.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMae.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtMae.Name = "txtMae"
        Me.txtMae.PassaFoco = Me.txtEndPais
        Me.txtMae.Size = New System.Drawing.Size(430, 25)
        Me.txtMae.SizeHeight = 25
        Me.txtMae.TabIndex = 77991
        Me.txtMae.UF = Nothing
        Me.txtMae.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMae.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtMae.WaterMarkText = "Opcional"
        Me.MetroLabel114.AutoSize = True
        Me.MetroLabel114.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel114.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel114.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel114.Location = New System.Drawing.Point(522, 49)
        Me.MetroLabel114.Name = "MetroLabel114"
        Me.MetroLabel114.Size = New System.Drawing.Size(103, 19)
        Me.MetroLabel114.TabIndex = 78018
        Me.MetroLabel114.Text = "Nome da Mãe :"
        Me.txtPai.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPai.ArrowPersonalized = False
        Me.txtPai.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtPai.BackColor = System.Drawing.Color.White
        Me.txtPai.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPai.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPai.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPai.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtPai.Location = New System.Drawing.Point(127, 47)
        Me.txtPai.MaxLength = 888888
        Me.txtPai.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtPai.MEUDecimais = 2
        Me.txtPai.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPai.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPai.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPai.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPai.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPai.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtPai.Name = "txtPai"
        Me.txtPai.PassaFoco = Me.txtMae
        Me.txtPai.Size = New System.Drawing.Size(389, 25)
        Me.txtPai.SizeHeight = 25
        Me.txtPai.TabIndex = 77990
        Me.txtPai.UF = Nothing
        Me.txtPai.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPai.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtPai.WaterMarkText = "Opcional"
        Me.MetroLabel115.AutoSize = True
        Me.MetroLabel115.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel115.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel115.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel115.Location = New System.Drawing.Point(26, 49)
        Me.MetroLabel115.Name = "MetroLabel115"
        Me.MetroLabel115.Size = New System.Drawing.Size(95, 19)
        Me.MetroLabel115.TabIndex = 78017
        Me.MetroLabel115.Text = "Nome do Pai :"
        Me.MetroLabel113.AutoSize = True
        Me.MetroLabel113.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel113.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel113.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel113.Location = New System.Drawing.Point(26, 19)
        Me.MetroLabel113.Name = "MetroLabel113"
        Me.MetroLabel113.Size = New System.Drawing.Size(148, 19)
        Me.MetroLabel113.TabIndex = 78005
        Me.MetroLabel113.Text = "Filiação do Funcionário"
        Me.tabFornOutros.BackColor = System.Drawing.Color.White
        Me.tabFornOutros.Controls.Add(Me.SolarUIButtonRodape1)
        Me.tabFornOutros.Controls.Add(Me.MetroButton6)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel154)
        Me.tabFornOutros.Controls.Add(Me.txtCCOIPadrao)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel153)
        Me.tabFornOutros.Controls.Add(Me.txtParc)
        Me.tabFornOutros.Controls.Add(Me.cboTDoc)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel152)
        Me.tabFornOutros.Controls.Add(Me.txtAluguel)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel151)
        Me.tabFornOutros.Controls.Add(Me.cboCasaF)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel150)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel149)
        Me.tabFornOutros.Controls.Add(Me.txtFoneRepr)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel148)
        Me.tabFornOutros.Controls.Add(Me.txtNRepr)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel147)
        Me.tabFornOutros.Controls.Add(Me.txtRamo)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel146)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel145)
        Me.tabFornOutros.Controls.Add(Me.MetroLabel144)
        Me.tabFornOutros.Controls.Add(Me.txtMarca)
        Me.tabFornOutros.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tabFornOutros.Location = New System.Drawing.Point(4, 32)
        Me.tabFornOutros.Name = "tabFornOutros"
        Me.tabFornOutros.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFornOutros.Size = New System.Drawing.Size(1099, 540)
        Me.tabFornOutros.TabIndex = 3
        Me.tabFornOutros.Text = "Outras de Fornecedores"
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(1038, 312)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 77991
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        Me.MetroButton6.AutoSize = True
        Me.MetroButton6.BackColor = System.Drawing.Color.LightGray
        Me.MetroButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MetroButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroButton6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MetroButton6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.MetroButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroButton6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroButton6.ForeColor = System.Drawing.Color.Black
        Me.MetroButton6.Image = My.Resources.Resources.add_to_queue_button_16
        Me.MetroButton6.Location = New System.Drawing.Point(525, 313)
        Me.MetroButton6.Name = "MetroButton6"
        Me.MetroButton6.Size = New System.Drawing.Size(25, 25)
        Me.MetroButton6.TabIndex = 77990
        Me.MetroButton6.UseVisualStyleBackColor = False
        Me.MetroLabel154.AutoSize = True
        Me.MetroLabel154.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel154.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel154.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel154.Location = New System.Drawing.Point(556, 315)
        Me.MetroLabel154.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel154.Name = "MetroLabel154"
        Me.MetroLabel154.Size = New System.Drawing.Size(170, 19)
        Me.MetroLabel154.TabIndex = 77989
        Me.MetroLabel154.Text = "Operação Interna Padrão :"
        Me.MetroLabel153.AutoSize = True
        Me.MetroLabel153.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel153.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel153.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel153.Location = New System.Drawing.Point(46, 313)
        Me.MetroLabel153.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel153.Name = "MetroLabel153"
        Me.MetroLabel153.Size = New System.Drawing.Size(208, 19)
        Me.MetroLabel153.TabIndex = 77987
        Me.MetroLabel153.Text = "Forma de Parcelamento Padrão :"
        Me.MetroLabel152.AutoSize = True
        Me.MetroLabel152.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel152.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel152.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel152.Location = New System.Drawing.Point(441, 282)
        Me.MetroLabel152.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel152.Name = "MetroLabel152"
        Me.MetroLabel152.Size = New System.Drawing.Size(268, 19)
        Me.MetroLabel152.TabIndex = 77984
        Me.MetroLabel152.Text = "Geralmente usa como forma de cobrança :"
        Me.txtAluguel.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAluguel.ArrowPersonalized = False
        Me.txtAluguel.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtAluguel.BackColor = System.Drawing.SystemColors.Window
        Me.txtAluguel.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAluguel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAluguel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAluguel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAluguel.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtAluguel.ForeColor = System.Drawing.Color.Black
        Me.txtAluguel.Location = New System.Drawing.Point(329, 282)
        Me.txtAluguel.MaxLength = 7
        Me.txtAluguel.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtAluguel.MEUDecimais = 2
        Me.txtAluguel.MEUFocusColor = System.Drawing.Color.Red
        Me.txtAluguel.MEULostFocusColor = System.Drawing.Color.Red
        Me.txtAluguel.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtAluguel.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAluguel.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAluguel.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal_2
        Me.txtAluguel.Name = "txtAluguel"
        Me.txtAluguel.PassaFoco = Me.cboTDoc
        Me.txtAluguel.Size = New System.Drawing.Size(106, 25)
        Me.txtAluguel.SizeHeight = 25
        Me.txtAluguel.TabIndex = 77982
        Me.txtAluguel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAluguel.UF = Nothing
        Me.txtAluguel.WaterMarkColor = System.Drawing.Color.White
        Me.txtAluguel.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtAluguel.WaterMarkText = "Opcional"
        Me.MetroLabel151.AutoSize = True
        Me.MetroLabel151.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel151.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel151.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel151.Location = New System.Drawing.Point(207, 282)
        Me.MetroLabel151.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel151.Name = "MetroLabel151"
        Me.MetroLabel151.Size = New System.Drawing.Size(117, 19)
        Me.MetroLabel151.TabIndex = 77983
        Me.MetroLabel151.Text = "Valor do Aluguel :"
        Me.cboCasaF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCasaF.ArrowPersonalized = False
        Me.cboCasaF.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Standart
        Me.cboCasaF.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCasaF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCasaF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCasaF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCasaF.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboCasaF.FormattingEnabled = True
        Me.cboCasaF.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCasaF.ItemHeight = 17
        Me.cboCasaF.Items.AddRange(New Object() {"SIM", "NÃO"})
        Me.cboCasaF.Location = New System.Drawing.Point(139, 282)
        Me.cboCasaF.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Padrao
        Me.cboCasaF.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCasaF.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCasaF.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCasaF.MEUWatermark = "Opcional"
        Me.cboCasaF.Name = "cboCasaF"
        Me.cboCasaF.PassaFoco = Me.txtAluguel
        Me.cboCasaF.Size = New System.Drawing.Size(62, 25)
        Me.cboCasaF.SizeHeight = 25
        Me.cboCasaF.TabIndex = 77981
        Me.cboCasaF.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCasaF.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Normal
        Me.cboCasaF.WaterMarkText = "Opcional"
        Me.MetroLabel150.AutoSize = True
        Me.MetroLabel150.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel150.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel150.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel150.Location = New System.Drawing.Point(46, 282)
        Me.MetroLabel150.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel150.Name = "MetroLabel150"
        Me.MetroLabel150.Size = New System.Drawing.Size(93, 19)
        Me.MetroLabel150.TabIndex = 77980
        Me.MetroLabel150.Text = "Sede Própria :"
        Me.MetroLabel149.AutoSize = True
        Me.MetroLabel149.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel149.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel149.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel149.Location = New System.Drawing.Point(46, 260)
        Me.MetroLabel149.Name = "MetroLabel149"
        Me.MetroLabel149.Size = New System.Drawing.Size(252, 19)
        Me.MetroLabel149.TabIndex = 77979
        Me.MetroLabel149.Text = "Outras informações sobre o Fornecedor"
        Me.txtFoneRepr.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFoneRepr.ArrowPersonalized = False
        Me.txtFoneRepr.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtFoneRepr.BackColor = System.Drawing.SystemColors.Window
        Me.txtFoneRepr.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFoneRepr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFoneRepr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFoneRepr.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFoneRepr.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtFoneRepr.Location = New System.Drawing.Point(98, 223)
        Me.txtFoneRepr.MaxLength = 14
        Me.txtFoneRepr.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtFoneRepr.MEUDecimais = 2
        Me.txtFoneRepr.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFoneRepr.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFoneRepr.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFoneRepr.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFoneRepr.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFoneRepr.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtFoneRepr.Name = "txtFoneRepr"
        Me.txtFoneRepr.PassaFoco = Me.cboCasaF
        Me.txtFoneRepr.Size = New System.Drawing.Size(175, 25)
        Me.txtFoneRepr.SizeHeight = 25
        Me.txtFoneRepr.TabIndex = 77977
        Me.txtFoneRepr.UF = Nothing
        Me.txtFoneRepr.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFoneRepr.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtFoneRepr.WaterMarkText = "Opcional"
        Me.MetroLabel148.AutoSize = True
        Me.MetroLabel148.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel148.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel148.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel148.Location = New System.Drawing.Point(46, 223)
        Me.MetroLabel148.Name = "MetroLabel148"
        Me.MetroLabel148.Size = New System.Drawing.Size(46, 19)
        Me.MetroLabel148.TabIndex = 77978
        Me.MetroLabel148.Text = "Fone :"
        Me.txtNRepr.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNRepr.ArrowPersonalized = False
        Me.txtNRepr.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtNRepr.BackColor = System.Drawing.SystemColors.Window
        Me.txtNRepr.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNRepr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNRepr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNRepr.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNRepr.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNRepr.Location = New System.Drawing.Point(170, 195)
        Me.txtNRepr.MaxLength = 88888
        Me.txtNRepr.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtNRepr.MEUDecimais = 2
        Me.txtNRepr.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNRepr.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNRepr.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNRepr.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNRepr.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNRepr.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtNRepr.Name = "txtNRepr"
        Me.txtNRepr.PassaFoco = Me.txtFoneRepr
        Me.txtNRepr.Size = New System.Drawing.Size(486, 25)
        Me.txtNRepr.SizeHeight = 25
        Me.txtNRepr.TabIndex = 77975
        Me.txtNRepr.UF = Nothing
        Me.txtNRepr.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNRepr.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtNRepr.WaterMarkText = "Opcional"
        Me.MetroLabel147.AutoSize = True
        Me.MetroLabel147.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel147.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel147.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel147.Location = New System.Drawing.Point(46, 195)
        Me.MetroLabel147.Name = "MetroLabel147"
        Me.MetroLabel147.Size = New System.Drawing.Size(118, 19)
        Me.MetroLabel147.TabIndex = 77976
        Me.MetroLabel147.Text = "Representante(s) :"
        Me.txtRamo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRamo.ArrowPersonalized = False
        Me.txtRamo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtRamo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRamo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRamo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRamo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRamo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRamo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtRamo.Location = New System.Drawing.Point(103, 167)
        Me.txtRamo.MaxLength = 88888
        Me.txtRamo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtRamo.MEUDecimais = 2
        Me.txtRamo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRamo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRamo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRamo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRamo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRamo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtRamo.Name = "txtRamo"
        Me.txtRamo.PassaFoco = Me.txtNRepr
        Me.txtRamo.Size = New System.Drawing.Size(542, 25)
        Me.txtRamo.SizeHeight = 25
        Me.txtRamo.TabIndex = 77973
        Me.txtRamo.UF = Nothing
        Me.txtRamo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRamo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtRamo.WaterMarkText = "Opcional"
        Me.MetroLabel146.AutoSize = True
        Me.MetroLabel146.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel146.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel146.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel146.Location = New System.Drawing.Point(46, 167)
        Me.MetroLabel146.Name = "MetroLabel146"
        Me.MetroLabel146.Size = New System.Drawing.Size(51, 19)
        Me.MetroLabel146.TabIndex = 77974
        Me.MetroLabel146.Text = "Ramo :"
        Me.MetroLabel145.AutoSize = True
        Me.MetroLabel145.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel145.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel145.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel145.Location = New System.Drawing.Point(46, 47)
        Me.MetroLabel145.Name = "MetroLabel145"
        Me.MetroLabel145.Size = New System.Drawing.Size(155, 19)
        Me.MetroLabel145.TabIndex = 77972
        Me.MetroLabel145.Text = "Marcas que Representa:"
        Me.MetroLabel144.AutoSize = True
        Me.MetroLabel144.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel144.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.MetroLabel144.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel144.Location = New System.Drawing.Point(46, 28)
        Me.MetroLabel144.Name = "MetroLabel144"
        Me.MetroLabel144.Size = New System.Drawing.Size(197, 19)
        Me.MetroLabel144.TabIndex = 77971
        Me.MetroLabel144.Text = "Representações do Fornecedor"
        Me.txtMarca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMarca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtMarca.ArrowPersonalized = False
        Me.txtMarca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Standart
        Me.txtMarca.BackColor = System.Drawing.Color.White
        Me.txtMarca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtMarca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMarca.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMarca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtMarca.Location = New System.Drawing.Point(50, 69)
        Me.txtMarca.MaxLength = 88888
        Me.txtMarca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Padrao
        Me.txtMarca.MEUDecimais = 2
        Me.txtMarca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtMarca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtMarca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtMarca.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtMarca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtMarca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtMarca.Multiline = True
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.PassaFoco = Me.txtRamo
        Me.txtMarca.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMarca.Size = New System.Drawing.Size(1013, 86)
        Me.txtMarca.SizeHeight = 25
        Me.txtMarca.TabIndex = 77970
        Me.txtMarca.UF = Nothing
        Me.txtMarca.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtMarca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Normal
        Me.txtMarca.WaterMarkText = "Opcional"
        Me.tmAT.Interval = 200
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(495, 706)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 77950
        Me.btnImprimir.Tag = "nao"
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn3.DataPropertyName = "deletarEmail"
        Me.DataGridViewImageColumn3.HeaderText = "#"
        Me.DataGridViewImageColumn3.Image = My.Resources.Resources.lixeira16Preto
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Width = 40
        Me.DataGridViewImageColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn4.HeaderText = "#"
        Me.DataGridViewImageColumn4.Image = My.Resources.Resources.pencil_on_a_notes_paper_16
        Me.DataGridViewImageColumn4.Name = "DataGridViewImageColumn4"
        Me.DataGridViewImageColumn4.ReadOnly = True
        Me.DataGridViewImageColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewImageColumn5.DataPropertyName = "deletarEmail"
        Me.DataGridViewImageColumn5.HeaderText = "#"
        Me.DataGridViewImageColumn5.Image = My.Resources.Resources.pencil_on_a_notes_paper_16
        Me.DataGridViewImageColumn5.Name = "DataGridViewImageColumn5"
        Me.DataGridViewImageColumn5.ReadOnly = True
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78178
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1131, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 698)
        Me.Label1.TabIndex = 78179
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1135, 28)
        Me.SolarPanel1.TabIndex = 77947
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(784, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1135, 42)
        Me.SolarBarraMenu.TabIndex = 77946
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Cadastro de Pessoas"
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1078, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        Me.PictureBox1.Image = My.Resources.Resources.pessoaBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1135, 768)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnEditar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.tabControl1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPessoas"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Pessoas"
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl1.ResumeLayout(False)
        Me.TabRelacao.ResumeLayout(False)
        Me.TabRelacao.PerformLayout()
        Me.PN1.ResumeLayout(False)
        Me.PN1.PerformLayout()
        Me.MetroPanel2.ResumeLayout(False)
        Me.MetroPanel2.PerformLayout()
        Me.MetroPanel8.ResumeLayout(False)
        Me.MetroPanel8.PerformLayout()
        Me.MetroPanel7.ResumeLayout(False)
        Me.MetroPanel6.ResumeLayout(False)
        Me.MetroPanel5.ResumeLayout(False)
        Me.MetroPanel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCadastro.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.tabDados.ResumeLayout(False)
        Me.tabBasica.ResumeLayout(False)
        Me.tabBasica.PerformLayout()
        CType(Me.picFotoX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox6.ResumeLayout(False)
        Me.NsGroupBox6.PerformLayout()
        CType(Me.dgEmails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox5.ResumeLayout(False)
        Me.NsGroupBox5.PerformLayout()
        CType(Me.dgTelefones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.tabOutras.ResumeLayout(False)
        Me.tabControlCad.ResumeLayout(False)
        Me.tabComum.ResumeLayout(False)
        Me.tabComum.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.NsGroupBox3.ResumeLayout(False)
        CType(Me.dgAlteracao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox4.PerformLayout()
        CType(Me.dgAnexos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCliOutros.ResumeLayout(False)
        Me.tabOutrasCli.ResumeLayout(False)
        Me.tabAutoContato.ResumeLayout(False)
        Me.tabAutoContato.PerformLayout()
        Me.txbAvalistaOutras.ResumeLayout(False)
        Me.txbAvalistaOutras.PerformLayout()
        Me.txbEndereços.ResumeLayout(False)
        Me.txbEndereços.PerformLayout()
        CType(Me.gridLocal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVeiculos.ResumeLayout(False)
        Me.tabVeiculos.PerformLayout()
        CType(Me.gridVeiculosCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFunOutros.ResumeLayout(False)
        Me.tabFunOutros.PerformLayout()
        Me.tabFornOutros.ResumeLayout(False)
        Me.tabFornOutros.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
