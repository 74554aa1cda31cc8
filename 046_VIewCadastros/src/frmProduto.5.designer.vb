Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'SolarLabel33
        '
        Me.SolarLabel33.AutoSize = True
        Me.SolarLabel33.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel33.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel33.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel33.Location = New System.Drawing.Point(558, 155)
        Me.SolarLabel33.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel33.Name = "SolarLabel33"
        Me.SolarLabel33.Size = New System.Drawing.Size(65, 19)
        Me.SolarLabel33.TabIndex = 78015
        Me.SolarLabel33.Text = "Máximo :"
        '
        'txtEmin
        '
        Me.txtEmin.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmin.ArrowPersonalized = False
        Me.txtEmin.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtEmin.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmin.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmin.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmin.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEmin.Location = New System.Drawing.Point(496, 153)
        Me.txtEmin.MaxLength = 88888
        Me.txtEmin.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtEmin.MEUDecimais = 2
        Me.txtEmin.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmin.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmin.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmin.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEmin.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEmin.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Inteiro
        Me.txtEmin.Name = "txtEmin"
        Me.txtEmin.PassaFoco = Me.txtEmax
        Me.txtEmin.Size = New System.Drawing.Size(60, 25)
        Me.txtEmin.SizeHeight = 25
        Me.txtEmin.TabIndex = 78012
        Me.txtEmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEmin, "Estoque Mínimo")
        Me.txtEmin.UF = Nothing
        Me.txtEmin.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEmin.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtEmin.WaterMarkText = "Opcional"
        '
        'SolarLabel32
        '
        Me.SolarLabel32.AutoSize = True
        Me.SolarLabel32.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel32.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel32.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel32.Location = New System.Drawing.Point(434, 155)
        Me.SolarLabel32.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel32.Name = "SolarLabel32"
        Me.SolarLabel32.Size = New System.Drawing.Size(63, 19)
        Me.SolarLabel32.TabIndex = 78013
        Me.SolarLabel32.Text = "Mínimo :"
        '
        'btnVerListaXML
        '
        Me.btnVerListaXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerListaXML.AutoSize = True
        Me.btnVerListaXML.BackColor = System.Drawing.Color.LightGray
        Me.btnVerListaXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnVerListaXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerListaXML.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnVerListaXML.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnVerListaXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerListaXML.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerListaXML.ForeColor = System.Drawing.Color.Black
        Me.btnVerListaXML.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnVerListaXML.Location = New System.Drawing.Point(948, 6)
        Me.btnVerListaXML.Name = "btnVerListaXML"
        Me.btnVerListaXML.Size = New System.Drawing.Size(25, 25)
        Me.btnVerListaXML.TabIndex = 78011
        Me.btnVerListaXML.UseVisualStyleBackColor = False
        '
        'btnRemover
        '
        Me.btnRemover.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemover.AutoSize = True
        Me.btnRemover.BackColor = System.Drawing.Color.LightGray
        Me.btnRemover.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRemover.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemover.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRemover.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRemover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemover.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemover.ForeColor = System.Drawing.Color.Black
        Me.btnRemover.Image = My.Resources.Resources.lixeira16Preto
        Me.btnRemover.Location = New System.Drawing.Point(917, 6)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(25, 25)
        Me.btnRemover.TabIndex = 78010
        Me.btnRemover.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.Text1.ArrowPersonalized = False
        Me.Text1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Text1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Text1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.Text1.Location = New System.Drawing.Point(368, 153)
        Me.Text1.MaxLength = 88888
        Me.Text1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.Text1.MEUDecimais = 2
        Me.Text1.MEUFocusColor = System.Drawing.Color.Gold
        Me.Text1.MEULostFocusColor = System.Drawing.Color.White
        Me.Text1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.Text1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.Text1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.Text1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Inteiro
        Me.Text1.Name = "Text1"
        Me.Text1.PassaFoco = Me.txtEmin
        Me.Text1.Size = New System.Drawing.Size(60, 25)
        Me.Text1.SizeHeight = 25
        Me.Text1.TabIndex = 78008
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Text1, "Multiplicador da unidade de medida UN2")
        Me.Text1.UF = Nothing
        Me.Text1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.Text1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.Text1.WaterMarkText = "Opcional"
        '
        'SolarLabel31
        '
        Me.SolarLabel31.AutoSize = True
        Me.SolarLabel31.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel31.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel31.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel31.Location = New System.Drawing.Point(345, 155)
        Me.SolarLabel31.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel31.Name = "SolarLabel31"
        Me.SolarLabel31.Size = New System.Drawing.Size(17, 19)
        Me.SolarLabel31.TabIndex = 78009
        Me.SolarLabel31.Text = "X"
        '
        'txtQEmb
        '
        Me.txtQEmb.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQEmb.ArrowPersonalized = False
        Me.txtQEmb.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtQEmb.BackColor = System.Drawing.SystemColors.Window
        Me.txtQEmb.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQEmb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQEmb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQEmb.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQEmb.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQEmb.Location = New System.Drawing.Point(280, 153)
        Me.txtQEmb.MaxLength = 88888
        Me.txtQEmb.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtQEmb.MEUDecimais = 2
        Me.txtQEmb.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQEmb.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQEmb.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtQEmb.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtQEmb.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtQEmb.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Inteiro
        Me.txtQEmb.Name = "txtQEmb"
        Me.txtQEmb.PassaFoco = Me.Text1
        Me.txtQEmb.Size = New System.Drawing.Size(60, 25)
        Me.txtQEmb.SizeHeight = 25
        Me.txtQEmb.TabIndex = 78006
        Me.txtQEmb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtQEmb, "Quantidade por Embalagem")
        Me.txtQEmb.UF = Nothing
        Me.txtQEmb.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtQEmb.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtQEmb.WaterMarkText = "Opcional"
        '
        'SolarLabel30
        '
        Me.SolarLabel30.AutoSize = True
        Me.SolarLabel30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel30.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel30.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel30.Location = New System.Drawing.Point(218, 155)
        Me.SolarLabel30.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel30.Name = "SolarLabel30"
        Me.SolarLabel30.Size = New System.Drawing.Size(60, 19)
        Me.SolarLabel30.TabIndex = 78007
        Me.SolarLabel30.Text = "Q.Emb. :"
        '
        'txtUN2
        '
        Me.txtUN2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUN2.ArrowPersonalized = False
        Me.txtUN2.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Defaul
        Me.txtUN2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtUN2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUN2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUN2.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.txtUN2.FormattingEnabled = True
        Me.txtUN2.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtUN2.ItemHeight = 17
        Me.txtUN2.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "KT", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR", "BB"})
        Me.txtUN2.Location = New System.Drawing.Point(157, 153)
        Me.txtUN2.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Direita
        Me.txtUN2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUN2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUN2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUN2.MEUWatermark = "Opcional"
        Me.txtUN2.Name = "txtUN2"
        Me.txtUN2.PassaFoco = Me.txtQEmb
        Me.txtUN2.Size = New System.Drawing.Size(55, 25)
        Me.txtUN2.SizeHeight = 25
        Me.txtUN2.TabIndex = 78005
        Me.ToolTip1.SetToolTip(Me.txtUN2, "Unidade de Medida para Compra")
        Me.txtUN2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUN2.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.txtUN2.WaterMarkText = "Opcional"
        '
        'SolarLabel29
        '
        Me.SolarLabel29.AutoSize = True
        Me.SolarLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel29.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel29.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel29.Location = New System.Drawing.Point(115, 155)
        Me.SolarLabel29.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel29.Name = "SolarLabel29"
        Me.SolarLabel29.Size = New System.Drawing.Size(44, 19)
        Me.SolarLabel29.TabIndex = 78004
        Me.SolarLabel29.Text = "UN2 :"
        '
        'txtUN1
        '
        Me.txtUN1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUN1.ArrowPersonalized = False
        Me.txtUN1.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Defaul
        Me.txtUN1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtUN1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUN1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUN1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUN1.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.txtUN1.FormattingEnabled = True
        Me.txtUN1.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtUN1.ItemHeight = 17
        Me.txtUN1.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "KT", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR", "BB"})
        Me.txtUN1.Location = New System.Drawing.Point(58, 153)
        Me.txtUN1.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Direita
        Me.txtUN1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUN1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUN1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUN1.MEUWatermark = "Opcional"
        Me.txtUN1.Name = "txtUN1"
        Me.txtUN1.PassaFoco = Me.txtUN2
        Me.txtUN1.Size = New System.Drawing.Size(55, 25)
        Me.txtUN1.SizeHeight = 25
        Me.txtUN1.TabIndex = 78003
        Me.ToolTip1.SetToolTip(Me.txtUN1, "Unidade de Medida para Venda")
        Me.txtUN1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUN1.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.txtUN1.WaterMarkText = "Opcional"
        '
        'SolarLabel28
        '
        Me.SolarLabel28.AutoSize = True
        Me.SolarLabel28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel28.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel28.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel28.Location = New System.Drawing.Point(16, 155)
        Me.SolarLabel28.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel28.Name = "SolarLabel28"
        Me.SolarLabel28.Size = New System.Drawing.Size(44, 19)
        Me.SolarLabel28.TabIndex = 78002
        Me.SolarLabel28.Text = "UN1 :"
        '
        'SolarLabel27
        '
        Me.SolarLabel27.AutoSize = True
        Me.SolarLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel27.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel27.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SolarLabel27.Location = New System.Drawing.Point(16, 131)
        Me.SolarLabel27.Name = "SolarLabel27"
        Me.SolarLabel27.Size = New System.Drawing.Size(152, 19)
        Me.SolarLabel27.TabIndex = 78001
        Me.SolarLabel27.Text = "Relacionados à Compra"
        '
        'txtProdXML
        '
        Me.txtProdXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProdXML.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtProdXML.ArrowPersonalized = False
        Me.txtProdXML.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Defaul
        Me.txtProdXML.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtProdXML.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtProdXML.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtProdXML.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProdXML.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.txtProdXML.FormattingEnabled = True
        Me.txtProdXML.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtProdXML.ItemHeight = 17
        Me.txtProdXML.Location = New System.Drawing.Point(755, 6)
        Me.txtProdXML.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Direita
        Me.txtProdXML.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtProdXML.MEULostFocusColor = System.Drawing.Color.White
        Me.txtProdXML.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtProdXML.MEUWatermark = "Opcional"
        Me.txtProdXML.Name = "txtProdXML"
        Me.txtProdXML.PassaFoco = Nothing
        Me.txtProdXML.Size = New System.Drawing.Size(156, 25)
        Me.txtProdXML.SizeHeight = 25
        Me.txtProdXML.TabIndex = 77998
        Me.ToolTip1.SetToolTip(Me.txtProdXML, "Vínculos com outros códigos de fornecedores para o mesmo produto.")
        Me.txtProdXML.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtProdXML.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Opcional
        Me.txtProdXML.WaterMarkText = "Opcional"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel14.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel14.Location = New System.Drawing.Point(651, 9)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(98, 19)
        Me.MetroLabel14.TabIndex = 77999
        Me.MetroLabel14.Text = "Produto XML :"
        '
        'txtLocal
        '
        Me.txtLocal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal.ArrowPersonalized = False
        Me.txtLocal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtLocal.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtLocal.Location = New System.Drawing.Point(936, 96)
        Me.txtLocal.MaxLength = 88888
        Me.txtLocal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtLocal.MEUDecimais = 2
        Me.txtLocal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtLocal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLocal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLocal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Texto
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.PassaFoco = Me.txtUN1
        Me.txtLocal.Size = New System.Drawing.Size(199, 25)
        Me.txtLocal.SizeHeight = 25
        Me.txtLocal.TabIndex = 77996
        Me.txtLocal.UF = Nothing
        Me.txtLocal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtLocal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtLocal.WaterMarkText = "Opcional"
        '
        'SolarLabel26
        '
        Me.SolarLabel26.AutoSize = True
        Me.SolarLabel26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel26.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel26.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel26.Location = New System.Drawing.Point(889, 98)
        Me.SolarLabel26.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel26.Name = "SolarLabel26"
        Me.SolarLabel26.Size = New System.Drawing.Size(47, 19)
        Me.SolarLabel26.TabIndex = 77997
        Me.SolarLabel26.Text = "Local :"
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(20, 96)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77995
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'txtCSec
        '
        Me.txtCSec.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSec.ArrowPersonalized = False
        Me.txtCSec.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCSec.BackColor = System.Drawing.Color.Snow
        Me.txtCSec.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSec.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSec.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCSec.Location = New System.Drawing.Point(678, 96)
        Me.txtCSec.MaxLength = 88888
        Me.txtCSec.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtCSec.MEUDecimais = 2
        Me.txtCSec.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSec.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSec.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCSec.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCSec.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSec.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.OnlyText
        Me.txtCSec.Name = "txtCSec"
        Me.txtCSec.PassaFoco = Me.txtLocal
        Me.txtCSec.Size = New System.Drawing.Size(204, 25)
        Me.txtCSec.SizeHeight = 25
        Me.txtCSec.TabIndex = 77978
        Me.txtCSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSec, "Defina em qual Seção que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : 2 PORTAS...")
        Me.txtCSec.UF = Nothing
        Me.txtCSec.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSec.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCSec.WaterMarkText = "Obrigatório"
        '
        'SolarLabel25
        '
        Me.SolarLabel25.AutoSize = True
        Me.SolarLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel25.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel25.Location = New System.Drawing.Point(616, 98)
        Me.SolarLabel25.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel25.Name = "SolarLabel25"
        Me.SolarLabel25.Size = New System.Drawing.Size(51, 19)
        Me.SolarLabel25.TabIndex = 77979
        Me.SolarLabel25.Text = "Seção :"
        '
        'txtCSub
        '
        Me.txtCSub.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSub.ArrowPersonalized = False
        Me.txtCSub.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCSub.BackColor = System.Drawing.Color.Snow
        Me.txtCSub.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSub.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSub.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCSub.Location = New System.Drawing.Point(408, 96)
        Me.txtCSub.MaxLength = 88888
        Me.txtCSub.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtCSub.MEUDecimais = 2
        Me.txtCSub.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSub.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSub.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCSub.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCSub.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSub.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.OnlyText
        Me.txtCSub.Name = "txtCSub"
        Me.txtCSub.PassaFoco = Me.txtCSec
        Me.txtCSub.Size = New System.Drawing.Size(200, 25)
        Me.txtCSub.SizeHeight = 25
        Me.txtCSub.TabIndex = 77976
        Me.txtCSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSub, "Defina em qual SubGrupo que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : MOVAL ...")
        Me.txtCSub.UF = Nothing
        Me.txtCSub.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSub.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCSub.WaterMarkText = "Obrigatório"
        '
        'SolarLabel24
        '
        Me.SolarLabel24.AutoSize = True
        Me.SolarLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel24.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel24.Location = New System.Drawing.Point(320, 98)
        Me.SolarLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel24.Name = "SolarLabel24"
        Me.SolarLabel24.Size = New System.Drawing.Size(78, 19)
        Me.SolarLabel24.TabIndex = 77977
        Me.SolarLabel24.Text = "SubGrupo :"
        '
        'txtCGru
        '
        Me.txtCGru.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCGru.ArrowPersonalized = False
        Me.txtCGru.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCGru.BackColor = System.Drawing.Color.Snow
        Me.txtCGru.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCGru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGru.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCGru.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGru.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCGru.Location = New System.Drawing.Point(118, 96)
        Me.txtCGru.MaxLength = 88888
        Me.txtCGru.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtCGru.MEUDecimais = 2
        Me.txtCGru.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCGru.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCGru.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCGru.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCGru.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCGru.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.OnlyText
        Me.txtCGru.Name = "txtCGru"
        Me.txtCGru.PassaFoco = Me.txtCSub
        Me.txtCGru.Size = New System.Drawing.Size(199, 25)
        Me.txtCGru.SizeHeight = 25
        Me.txtCGru.TabIndex = 77974
        Me.txtCGru.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCGru, "Defina em qual Grupo que se encontra seu produto/Serviço . " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : GUARDA ROUPAS...")
        Me.txtCGru.UF = Nothing
        Me.txtCGru.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCGru.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCGru.WaterMarkText = "Obrigatório"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(51, 98)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(55, 19)
        Me.MetroLabel12.TabIndex = 77975
        Me.MetroLabel12.Text = "Grupo :"
        '
        'SolarLabel23
        '
        Me.SolarLabel23.AutoSize = True
        Me.SolarLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel23.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel23.Location = New System.Drawing.Point(16, 67)
        Me.SolarLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel23.Name = "SolarLabel23"
        Me.SolarLabel23.Size = New System.Drawing.Size(74, 19)
        Me.SolarLabel23.TabIndex = 77872
        Me.SolarLabel23.Text = "Descrição :"
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtNProd.BackColor = System.Drawing.Color.Snow
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNProd.Location = New System.Drawing.Point(106, 65)
        Me.txtNProd.MaxLength = 88888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Texto
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Me.txtCGru
        Me.txtNProd.Size = New System.Drawing.Size(1029, 25)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 77871
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtNProd.WaterMarkText = "Obrigatório"
        '
        'SolarLabel22
        '
        Me.SolarLabel22.AutoSize = True
        Me.SolarLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel22.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel22.Location = New System.Drawing.Point(293, 36)
        Me.SolarLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel22.Name = "SolarLabel22"
        Me.SolarLabel22.Size = New System.Drawing.Size(64, 19)
        Me.SolarLabel22.TabIndex = 77870
        Me.SolarLabel22.Text = "Original :"
        '
        'txtNOrig
        '
        Me.txtNOrig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNOrig.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNOrig.ArrowPersonalized = False
        Me.txtNOrig.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtNOrig.BackColor = System.Drawing.Color.Snow
        Me.txtNOrig.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNOrig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNOrig.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNOrig.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNOrig.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNOrig.Location = New System.Drawing.Point(368, 34)
        Me.txtNOrig.MaxLength = 88888
        Me.txtNOrig.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtNOrig.MEUDecimais = 2
        Me.txtNOrig.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNOrig.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNOrig.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNOrig.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNOrig.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNOrig.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Texto
        Me.txtNOrig.Name = "txtNOrig"
        Me.txtNOrig.PassaFoco = Me.txtNProd
        Me.txtNOrig.Size = New System.Drawing.Size(553, 25)
        Me.txtNOrig.SizeHeight = 25
        Me.txtNOrig.TabIndex = 77869
        Me.txtNOrig.UF = Nothing
        Me.txtNOrig.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNOrig.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtNOrig.WaterMarkText = "Obrigatório"
        '
        'SolarLabel21
        '
        Me.SolarLabel21.AutoSize = True
        Me.SolarLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel21.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel21.Location = New System.Drawing.Point(16, 36)
        Me.SolarLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel21.Name = "SolarLabel21"
        Me.SolarLabel21.Size = New System.Drawing.Size(78, 19)
        Me.SolarLabel21.TabIndex = 77868
        Me.SolarLabel21.Text = "Referência :"
        '
        'txtRef
        '
        Me.txtRef.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef.ArrowPersonalized = False
        Me.txtRef.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtRef.BackColor = System.Drawing.Color.Snow
        Me.txtRef.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRef.Location = New System.Drawing.Point(106, 34)
        Me.txtRef.MaxLength = 88888
        Me.txtRef.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Direita
        Me.txtRef.MEUDecimais = 2
        Me.txtRef.MEUFocusColor = System.Drawing.Color.White
        Me.txtRef.MEULostFocusColor = System.Drawing.SystemColors.Window
        Me.txtRef.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtRef.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRef.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRef.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numero_Texto
        Me.txtRef.Name = "txtRef"
        Me.txtRef.PassaFoco = Me.txtNOrig
        Me.txtRef.Size = New System.Drawing.Size(182, 25)
        Me.txtRef.SizeHeight = 25
        Me.txtRef.TabIndex = 77867
        Me.txtRef.UF = Nothing
        Me.txtRef.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRef.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtRef.WaterMarkText = "Obrigatório"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.MetroLabel7.Location = New System.Drawing.Point(16, 12)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(109, 19)
        Me.MetroLabel7.TabIndex = 77865
        Me.MetroLabel7.Text = "Dados Principais"
        '
        'lblCprod
        '
        Me.lblCprod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCprod.AutoSize = True
        Me.lblCprod.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCprod.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCprod.ForeColor = System.Drawing.Color.Red
        Me.lblCprod.Location = New System.Drawing.Point(981, 9)
        Me.lblCprod.Name = "lblCprod"
        Me.lblCprod.Size = New System.Drawing.Size(154, 19)
        Me.lblCprod.TabIndex = 77864
        Me.lblCprod.Text = "Produto Código :00000"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape17, Me.LineShape14, Me.LineShape13, Me.LineShape6, Me.LineShape5, Me.LineShape4})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1148, 589)
        Me.ShapeContainer2.TabIndex = 78073
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape17
        '
        Me.LineShape17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape17.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 633
        Me.LineShape17.X2 = 633
        Me.LineShape17.Y1 = 333
        Me.LineShape17.Y2 = 582
        '
        'LineShape14
        '
        Me.LineShape14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape14.BorderColor = System.Drawing.Color.Silver
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 636
        Me.LineShape14.X2 = 636
        Me.LineShape14.Y1 = 328
        Me.LineShape14.Y2 = 596
        '
        'LineShape13
        '
        Me.LineShape13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape13.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = -12
        Me.LineShape13.X2 = 628
        Me.LineShape13.Y1 = 422
        Me.LineShape13.Y2 = 422
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -12
        Me.LineShape6.X2 = 1160
        Me.LineShape6.Y1 = 329
        Me.LineShape6.Y2 = 329
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = -12
        Me.LineShape5.X2 = 1160
        Me.LineShape5.Y1 = 217
        Me.LineShape5.Y2 = 217
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -12
        Me.LineShape4.X2 = 1160
        Me.LineShape4.Y1 = 129
        Me.LineShape4.Y2 = 129
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Red
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label12.Location = New System.Drawing.Point(632, 239)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 25)
        Me.Label12.TabIndex = 78309
        Me.ToolTip1.SetToolTip(Me.Label12, "Campo de preenchimento Obrigatório")
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Red
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label11.Location = New System.Drawing.Point(158, 239)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(4, 25)
        Me.Label11.TabIndex = 78308
        Me.ToolTip1.SetToolTip(Me.Label11, "Campo de preenchimento Obrigatório")
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Red
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label10.Location = New System.Drawing.Point(398, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(4, 25)
        Me.Label10.TabIndex = 78307
        Me.ToolTip1.SetToolTip(Me.Label10, "Campo de preenchimento Obrigatório")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Red
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label9.Location = New System.Drawing.Point(668, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(4, 25)
        Me.Label9.TabIndex = 78306
        Me.ToolTip1.SetToolTip(Me.Label9, "Campo de preenchimento Obrigatório")
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Red
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label8.Location = New System.Drawing.Point(109, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(4, 25)
        Me.Label8.TabIndex = 78305
        Me.ToolTip1.SetToolTip(Me.Label8, "Campo de preenchimento Obrigatório")
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Red
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label7.Location = New System.Drawing.Point(96, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(4, 25)
        Me.Label7.TabIndex = 78304
        Me.ToolTip1.SetToolTip(Me.Label7, "Campo de preenchimento Obrigatório")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(358, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 25)
        Me.Label6.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label6, "Campo de preenchimento Obrigatório")
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Red
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label55.Location = New System.Drawing.Point(96, 34)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(4, 25)
        Me.Label55.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label55, "Campo de preenchimento Obrigatório")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Chart4)
        Me.TabPage1.Controls.Add(Me.gridIVP)
        Me.TabPage1.Controls.Add(Me.gridES)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.ShapeContainer3)
        Me.TabPage1.Controls.Add(Me.lblAnalise2)
        Me.TabPage1.Controls.Add(Me.lblAnalise1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 37)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1154, 595)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Analise do Produto"
        Me.TabPage1.UseVisualStyleBackColor = True
    End Sub

End Class
