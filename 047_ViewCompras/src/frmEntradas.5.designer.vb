Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        Me.txtCFOP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCFOP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtCFOP.WaterMarkText = "CFOP"
        Me.txtPBCICms.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPBCICms.ArrowPersonalized = False
        Me.txtPBCICms.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtPBCICms.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPBCICms.BorderColor = System.Drawing.Color.Teal
        Me.txtPBCICms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBCICms.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPBCICms.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPBCICms.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPBCICms.Location = New System.Drawing.Point(104, 177)
        Me.txtPBCICms.MaxLength = 888888
        Me.txtPBCICms.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtPBCICms.MEUDecimais = 2
        Me.txtPBCICms.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPBCICms.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPBCICms.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPBCICms.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPBCICms.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPBCICms.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtPBCICms.Name = "txtPBCICms"
        Me.txtPBCICms.PassaFoco = Me.txtvBC
        Me.txtPBCICms.Size = New System.Drawing.Size(67, 25)
        Me.txtPBCICms.SizeHeight = 25
        Me.txtPBCICms.TabIndex = 21
        Me.txtPBCICms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPBCICms, resources.GetString("txtPBCICms.ToolTip"))
        Me.txtPBCICms.UF = Nothing
        Me.txtPBCICms.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPBCICms.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtPBCICms.WaterMarkText = "0,00"
        Me.txtvBC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvBC.ArrowPersonalized = False
        Me.txtvBC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvBC.BackColor = System.Drawing.Color.Wheat
        Me.txtvBC.BorderColor = System.Drawing.Color.Teal
        Me.txtvBC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBC.Location = New System.Drawing.Point(177, 177)
        Me.txtvBC.MaxLength = 888888
        Me.txtvBC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtvBC.MEUDecimais = 2
        Me.txtvBC.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBC.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvBC.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvBC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtvBC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvBC.Name = "txtvBC"
        Me.txtvBC.PassaFoco = Me.txtpICMS
        Me.txtvBC.Size = New System.Drawing.Size(71, 25)
        Me.txtvBC.SizeHeight = 25
        Me.txtvBC.TabIndex = 22
        Me.txtvBC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBC, resources.GetString("txtvBC.ToolTip"))
        Me.txtvBC.UF = Nothing
        Me.txtvBC.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvBC.WaterMarkText = "0,00"
        Me.txtpICMS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpICMS.ArrowPersonalized = False
        Me.txtpICMS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtpICMS.BackColor = System.Drawing.Color.Khaki
        Me.txtpICMS.BorderColor = System.Drawing.Color.Teal
        Me.txtpICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpICMS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpICMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpICMS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtpICMS.Location = New System.Drawing.Point(255, 177)
        Me.txtpICMS.MaxLength = 888888
        Me.txtpICMS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtpICMS.MEUDecimais = 2
        Me.txtpICMS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpICMS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpICMS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtpICMS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtpICMS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtpICMS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtpICMS.Name = "txtpICMS"
        Me.txtpICMS.PassaFoco = Me.txtvICMS
        Me.txtpICMS.Size = New System.Drawing.Size(53, 25)
        Me.txtpICMS.SizeHeight = 25
        Me.txtpICMS.TabIndex = 23
        Me.txtpICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpICMS, resources.GetString("txtpICMS.ToolTip"))
        Me.txtpICMS.UF = Nothing
        Me.txtpICMS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpICMS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtpICMS.WaterMarkText = "0,00"
        Me.txtvICMS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvICMS.ArrowPersonalized = False
        Me.txtvICMS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvICMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvICMS.BorderColor = System.Drawing.Color.Teal
        Me.txtvICMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMS.Location = New System.Drawing.Point(314, 177)
        Me.txtvICMS.MaxLength = 888888
        Me.txtvICMS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtvICMS.MEUDecimais = 2
        Me.txtvICMS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvICMS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtvICMS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvICMS.Name = "txtvICMS"
        Me.txtvICMS.PassaFoco = Me.txtvBCST
        Me.txtvICMS.Size = New System.Drawing.Size(73, 25)
        Me.txtvICMS.SizeHeight = 25
        Me.txtvICMS.TabIndex = 24
        Me.txtvICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMS, resources.GetString("txtvICMS.ToolTip"))
        Me.txtvICMS.UF = Nothing
        Me.txtvICMS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvICMS.WaterMarkText = "0,00"
        Me.txtvBCST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvBCST.ArrowPersonalized = False
        Me.txtvBCST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvBCST.BackColor = System.Drawing.Color.Wheat
        Me.txtvBCST.BorderColor = System.Drawing.Color.Maroon
        Me.txtvBCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvBCST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBCST.Location = New System.Drawing.Point(393, 177)
        Me.txtvBCST.MaxLength = 888888
        Me.txtvBCST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtvBCST.MEUDecimais = 2
        Me.txtvBCST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvBCST.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvBCST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtvBCST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvBCST.Name = "txtvBCST"
        Me.txtvBCST.PassaFoco = Me.txtpICMSST
        Me.txtvBCST.Size = New System.Drawing.Size(78, 25)
        Me.txtvBCST.SizeHeight = 25
        Me.txtvBCST.TabIndex = 25
        Me.txtvBCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCST, "Informar o Valor da BC do ICMS ST, apenas no caso de ser realmente necessário.")
        Me.txtvBCST.UF = Nothing
        Me.txtvBCST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvBCST.WaterMarkText = "0,00"
        Me.txtpICMSST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtpICMSST.ArrowPersonalized = False
        Me.txtpICMSST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtpICMSST.BackColor = System.Drawing.Color.Khaki
        Me.txtpICMSST.BorderColor = System.Drawing.Color.Maroon
        Me.txtpICMSST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpICMSST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtpICMSST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpICMSST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtpICMSST.Location = New System.Drawing.Point(477, 177)
        Me.txtpICMSST.MaxLength = 888888
        Me.txtpICMSST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtpICMSST.MEUDecimais = 2
        Me.txtpICMSST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtpICMSST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtpICMSST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtpICMSST.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtpICMSST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtpICMSST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtpICMSST.Name = "txtpICMSST"
        Me.txtpICMSST.PassaFoco = Me.txtvICMSST
        Me.txtpICMSST.Size = New System.Drawing.Size(53, 25)
        Me.txtpICMSST.SizeHeight = 25
        Me.txtpICMSST.TabIndex = 26
        Me.txtpICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtpICMSST, "% Alíquota do ICMS S.T")
        Me.txtpICMSST.UF = Nothing
        Me.txtpICMSST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtpICMSST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtpICMSST.WaterMarkText = "0,00"
        Me.txtvICMSST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvICMSST.ArrowPersonalized = False
        Me.txtvICMSST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvICMSST.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvICMSST.BorderColor = System.Drawing.Color.Maroon
        Me.txtvICMSST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvICMSST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSST.Location = New System.Drawing.Point(537, 177)
        Me.txtvICMSST.MaxLength = 888888
        Me.txtvICMSST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtvICMSST.MEUDecimais = 2
        Me.txtvICMSST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMSST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMSST.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvICMSST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtvICMSST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4099
        Me.txtvICMSST.Name = "txtvICMSST"
        Me.txtvICMSST.PassaFoco = Me.txtvBC_IPI
        Me.txtvICMSST.Size = New System.Drawing.Size(73, 25)
        Me.txtvICMSST.SizeHeight = 25
        Me.txtvICMSST.TabIndex = 27
        Me.txtvICMSST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSST, resources.GetString("txtvICMSST.ToolTip"))
        Me.txtvICMSST.UF = Nothing
        Me.txtvICMSST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvICMSST.WaterMarkText = "0,00"
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label65.ForeColor = System.Drawing.Color.Navy
        Me.Label65.Location = New System.Drawing.Point(350, 105)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 19)
        Me.Label65.TabIndex = 78415
        Me.Label65.Text = "P.C"
        '
        'cboPIS
        '
        Me.cboPIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPIS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPIS.ArrowPersonalized = False
        Me.cboPIS.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.SetaNormal
        Me.cboPIS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboPIS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPIS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPIS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPIS.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboPIS.FormattingEnabled = True
        Me.cboPIS.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPIS.ItemHeight = 17
        Me.cboPIS.Items.AddRange(New Object() {"", "01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboPIS.Location = New System.Drawing.Point(354, 128)
        Me.cboPIS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Letras
        Me.cboPIS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPIS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPIS.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboPIS.MEUWatermark = "Opcional"
        Me.cboPIS.Name = "cboPIS"
        Me.cboPIS.PassaFoco = Nothing
        Me.cboPIS.Size = New System.Drawing.Size(42, 25)
        Me.cboPIS.SizeHeight = 25
        Me.cboPIS.TabIndex = 78414
        Me.cboPIS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPIS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NoFoco
        Me.cboPIS.WaterMarkText = "Opcional"
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(1044, 596)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 14)
        Me.Label23.TabIndex = 78364
        Me.Label23.Text = "Total Seguro"
        Me.Label23.Visible = False
        '
        'chkFinanceiro
        '
        Me.chkFinanceiro.AutoSize = True
        Me.chkFinanceiro.Checked = True
        Me.chkFinanceiro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFinanceiro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFinanceiro.ForeColor = System.Drawing.Color.Red
        Me.chkFinanceiro.Location = New System.Drawing.Point(448, 42)
        Me.chkFinanceiro.Name = "chkFinanceiro"
        Me.chkFinanceiro.Size = New System.Drawing.Size(131, 19)
        Me.chkFinanceiro.TabIndex = 78413
        Me.chkFinanceiro.Text = "Movimentar Contas"
        Me.ToolTip1.SetToolTip(Me.chkFinanceiro, "Se Desmarcado, mesmo que a operação interna esteja configurada para gerar Financei" & _
        "ro, não será movimentado financeiro em caso de uma nova entrada e também em caso" & _
        " de edição.")
        Me.chkFinanceiro.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 11
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label69, 10, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvICMSSTT2, 10, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvDescT, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvFreteT, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvOutroT, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label54, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvBCT, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvICMST, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label53, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvBC_IPIT, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label50, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label55, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvIPIT, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvBCSTT, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label52, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label51, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvICMSSTT, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtvFreteT2, 9, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label58, 9, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(22, 260)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(974, 47)
        Me.TableLayoutPanel1.TabIndex = 78405
        '
        'Label69
        '
        Me.Label69.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.SteelBlue
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Location = New System.Drawing.Point(883, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(88, 14)
        Me.Label69.TabIndex = 78420
        Me.Label69.Text = "Valor ICMS - ST"
        Me.Label69.Visible = False
        '
        'txtvICMSSTT2
        '
        Me.txtvICMSSTT2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvICMSSTT2.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvICMSSTT2.ArrowPersonalized = False
        Me.txtvICMSSTT2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvICMSSTT2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtvICMSSTT2.BorderColor = System.Drawing.Color.Red
        Me.txtvICMSSTT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSSTT2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSSTT2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvICMSSTT2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSSTT2.ForeColor = System.Drawing.Color.Black
        Me.txtvICMSSTT2.Location = New System.Drawing.Point(883, 18)
        Me.txtvICMSSTT2.MaxLength = 888888
        Me.txtvICMSSTT2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvICMSSTT2.MEUDecimais = 2
        Me.txtvICMSSTT2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMSSTT2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSSTT2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMSSTT2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMSSTT2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMSSTT2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvICMSSTT2.Name = "txtvICMSSTT2"
        Me.txtvICMSSTT2.PassaFoco = Nothing
        Me.txtvICMSSTT2.Size = New System.Drawing.Size(88, 25)
        Me.txtvICMSSTT2.SizeHeight = 25
        Me.txtvICMSSTT2.TabIndex = 78420
        Me.txtvICMSSTT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSSTT2, "Valor Total da Soma do ST da NF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ST que NÃO COMPÕE O TOTAL DA" & _
        " NOTA.")
        Me.txtvICMSSTT2.UF = Nothing
        Me.txtvICMSSTT2.Visible = False
        Me.txtvICMSSTT2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSSTT2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvICMSSTT2.WaterMarkText = "0,00"
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 14)
        Me.Label24.TabIndex = 78363
        Me.Label24.Text = "Descontos"
        '
        'txtvDescT
        '
        Me.txtvDescT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvDescT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvDescT.ArrowPersonalized = False
        Me.txtvDescT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvDescT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDescT.BorderColor = System.Drawing.Color.Red
        Me.txtvDescT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDescT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDescT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvDescT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvDescT.ForeColor = System.Drawing.Color.Red
        Me.txtvDescT.Location = New System.Drawing.Point(3, 18)
        Me.txtvDescT.MaxLength = 888888
        Me.txtvDescT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvDescT.MEUDecimais = 2
        Me.txtvDescT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDescT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDescT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvDescT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvDescT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvDescT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvDescT.Name = "txtvDescT"
        Me.txtvDescT.PassaFoco = Nothing
        Me.txtvDescT.Size = New System.Drawing.Size(82, 25)
        Me.txtvDescT.SizeHeight = 25
        Me.txtvDescT.TabIndex = 78365
        Me.txtvDescT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvDescT, "Valor Total dos Descontos da NF")
        Me.txtvDescT.UF = Nothing
        Me.txtvDescT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDescT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvDescT.WaterMarkText = "0,00"
        '
        'txtvFreteT
        '
        Me.txtvFreteT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvFreteT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvFreteT.ArrowPersonalized = False
        Me.txtvFreteT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvFreteT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvFreteT.BorderColor = System.Drawing.Color.Red
        Me.txtvFreteT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvFreteT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvFreteT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvFreteT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvFreteT.Location = New System.Drawing.Point(91, 18)
        Me.txtvFreteT.MaxLength = 888888
        Me.txtvFreteT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvFreteT.MEUDecimais = 2
        Me.txtvFreteT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvFreteT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvFreteT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvFreteT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvFreteT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvFreteT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvFreteT.Name = "txtvFreteT"
        Me.txtvFreteT.PassaFoco = Nothing
        Me.txtvFreteT.Size = New System.Drawing.Size(82, 25)
        Me.txtvFreteT.SizeHeight = 25
        Me.txtvFreteT.TabIndex = 78369
        Me.txtvFreteT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvFreteT, "Valor Total da Soma do Frete da NF")
        Me.txtvFreteT.UF = Nothing
        Me.txtvFreteT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvFreteT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvFreteT.WaterMarkText = "0,00"
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(91, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 14)
        Me.Label22.TabIndex = 78367
        Me.Label22.Text = "Total Frete"
        '
        'txtvOutroT
        '
        Me.txtvOutroT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvOutroT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvOutroT.ArrowPersonalized = False
        Me.txtvOutroT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvOutroT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvOutroT.BorderColor = System.Drawing.Color.Red
        Me.txtvOutroT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvOutroT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvOutroT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvOutroT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvOutroT.Location = New System.Drawing.Point(179, 18)
        Me.txtvOutroT.MaxLength = 888888
        Me.txtvOutroT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvOutroT.MEUDecimais = 2
        Me.txtvOutroT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvOutroT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvOutroT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvOutroT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvOutroT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvOutroT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvOutroT.Name = "txtvOutroT"
        Me.txtvOutroT.PassaFoco = Nothing
        Me.txtvOutroT.Size = New System.Drawing.Size(82, 25)
        Me.txtvOutroT.SizeHeight = 25
        Me.txtvOutroT.TabIndex = 78370
        Me.txtvOutroT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvOutroT, "Valor Total de Outras  da NF")
        Me.txtvOutroT.UF = Nothing
        Me.txtvOutroT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvOutroT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvOutroT.WaterMarkText = "0,00"
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(179, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 14)
        Me.Label36.TabIndex = 78368
        Me.Label36.Text = "Total Outras"
        '
        'Label54
        '
        Me.Label54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.SteelBlue
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(267, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 14)
        Me.Label54.TabIndex = 78372
        Me.Label54.Text = "B.C.ICMS"
        '
        'txtvBCT
        '
        Me.txtvBCT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBCT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBCT.ArrowPersonalized = False
        Me.txtvBCT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvBCT.BackColor = System.Drawing.Color.PowderBlue
        Me.txtvBCT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvBCT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCT.Location = New System.Drawing.Point(267, 18)
        Me.txtvBCT.MaxLength = 888888
        Me.txtvBCT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvBCT.MEUDecimais = 2
        Me.txtvBCT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvBCT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBCT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBCT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvBCT.Name = "txtvBCT"
        Me.txtvBCT.PassaFoco = Nothing
        Me.txtvBCT.Size = New System.Drawing.Size(82, 25)
        Me.txtvBCT.SizeHeight = 25
        Me.txtvBCT.TabIndex = 78373
        Me.txtvBCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCT, "Valor da Base de Cálculo de ICMS da NF")
        Me.txtvBCT.UF = Nothing
        Me.txtvBCT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvBCT.WaterMarkText = "0,00"
        '
        'txtvICMST
        '
        Me.txtvICMST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvICMST.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvICMST.ArrowPersonalized = False
        Me.txtvICMST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvICMST.BackColor = System.Drawing.Color.PowderBlue
        Me.txtvICMST.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvICMST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMST.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvICMST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMST.Location = New System.Drawing.Point(355, 18)
        Me.txtvICMST.MaxLength = 888888
        Me.txtvICMST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvICMST.MEUDecimais = 2
        Me.txtvICMST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMST.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvICMST.Name = "txtvICMST"
        Me.txtvICMST.PassaFoco = Nothing
        Me.txtvICMST.Size = New System.Drawing.Size(82, 25)
        Me.txtvICMST.SizeHeight = 25
        Me.txtvICMST.TabIndex = 78375
        Me.txtvICMST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMST, "Valor Total do ICMS da NF")
        Me.txtvICMST.UF = Nothing
        Me.txtvICMST.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvICMST.WaterMarkText = "0,00"
        '
        'Label53
        '
        Me.Label53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.SteelBlue
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(355, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(82, 14)
        Me.Label53.TabIndex = 78374
        Me.Label53.Text = "Valor ICMS"
        '
        'txtvBC_IPIT
        '
        Me.txtvBC_IPIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBC_IPIT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBC_IPIT.ArrowPersonalized = False
        Me.txtvBC_IPIT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvBC_IPIT.BackColor = System.Drawing.Color.SpringGreen
        Me.txtvBC_IPIT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBC_IPIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBC_IPIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBC_IPIT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvBC_IPIT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBC_IPIT.Location = New System.Drawing.Point(443, 18)
        Me.txtvBC_IPIT.MaxLength = 888888
        Me.txtvBC_IPIT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvBC_IPIT.MEUDecimais = 2
        Me.txtvBC_IPIT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBC_IPIT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBC_IPIT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvBC_IPIT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBC_IPIT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBC_IPIT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvBC_IPIT.Name = "txtvBC_IPIT"
        Me.txtvBC_IPIT.PassaFoco = Nothing
        Me.txtvBC_IPIT.Size = New System.Drawing.Size(82, 25)
        Me.txtvBC_IPIT.SizeHeight = 25
        Me.txtvBC_IPIT.TabIndex = 78381
        Me.txtvBC_IPIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBC_IPIT, "Valor da Base de Cálculo de IPI para NF")
        Me.txtvBC_IPIT.UF = Nothing
        Me.txtvBC_IPIT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBC_IPIT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvBC_IPIT.WaterMarkText = "0,00"
        '
        'Label50
        '
        Me.Label50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.SteelBlue
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(443, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(82, 14)
        Me.Label50.TabIndex = 78380
        Me.Label50.Text = "B.C do IPI"
        '
        'Label55
        '
        Me.Label55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.SteelBlue
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(531, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(82, 14)
        Me.Label55.TabIndex = 78383
        Me.Label55.Text = "Valor do IPI"
        '
        'txtvIPIT
        '
        Me.txtvIPIT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvIPIT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvIPIT.ArrowPersonalized = False
        Me.txtvIPIT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvIPIT.BackColor = System.Drawing.Color.SpringGreen
        Me.txtvIPIT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvIPIT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvIPIT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvIPIT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvIPIT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvIPIT.Location = New System.Drawing.Point(531, 18)
        Me.txtvIPIT.MaxLength = 888888
        Me.txtvIPIT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvIPIT.MEUDecimais = 2
        Me.txtvIPIT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvIPIT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvIPIT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvIPIT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvIPIT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvIPIT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvIPIT.Name = "txtvIPIT"
        Me.txtvIPIT.PassaFoco = Nothing
        Me.txtvIPIT.Size = New System.Drawing.Size(82, 25)
        Me.txtvIPIT.SizeHeight = 25
        Me.txtvIPIT.TabIndex = 78382
        Me.txtvIPIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvIPIT, "Valor Total do IPI da NF")
        Me.txtvIPIT.UF = Nothing
        Me.txtvIPIT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvIPIT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvIPIT.WaterMarkText = "0,00"
        '
        'txtvBCSTT
        '
        Me.txtvBCSTT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvBCSTT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvBCSTT.ArrowPersonalized = False
        Me.txtvBCSTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvBCSTT.BackColor = System.Drawing.Color.YellowGreen
        Me.txtvBCSTT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvBCSTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvBCSTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvBCSTT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvBCSTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvBCSTT.Location = New System.Drawing.Point(619, 18)
        Me.txtvBCSTT.MaxLength = 888888
        Me.txtvBCSTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nulo
        Me.txtvBCSTT.MEUDecimais = 2
        Me.txtvBCSTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvBCSTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvBCSTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvBCSTT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvBCSTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvBCSTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.moeda4097
        Me.txtvBCSTT.Name = "txtvBCSTT"
        Me.txtvBCSTT.PassaFoco = Nothing
        Me.txtvBCSTT.Size = New System.Drawing.Size(82, 25)
        Me.txtvBCSTT.SizeHeight = 25
        Me.txtvBCSTT.TabIndex = 78377
        Me.txtvBCSTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvBCSTT, "Valor da Base de Cálculo de ICMS - ST da NF")
        Me.txtvBCSTT.UF = Nothing
        Me.txtvBCSTT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvBCSTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Crescente
        Me.txtvBCSTT.WaterMarkText = "0,00"
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.SteelBlue
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(619, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(82, 14)
        Me.Label52.TabIndex = 78376
        Me.Label52.Text = "B.C.ICMS - ST"
        '
        'Label51
        '
        Me.Label51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.SteelBlue
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(707, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(82, 14)
        Me.Label51.TabIndex = 78378
        Me.Label51.Text = "Valor ICMS - ST"
        '
        'txtvICMSSTT
        '
        Me.txtvICMSSTT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvICMSSTT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvICMSSTT.ArrowPersonalized = False
        Me.txtvICMSSTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.SetaNormal
        Me.txtvICMSSTT.BackColor = System.Drawing.Color.YellowGreen
        Me.txtvICMSSTT.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvICMSSTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvICMSSTT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvICMSSTT.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
    End Sub


End Class
