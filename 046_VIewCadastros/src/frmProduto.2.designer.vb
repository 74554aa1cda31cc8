Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÂO: o procedimento abaixo é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduto))
        Me.cboCOFINS.Items.AddRange(New Object() {"01 Operação Tributável com Alíquota Básica", "02 Operação Tributável com Alíquota Diferenciada", "03 Operação Tributável com Alíquota por Unidade de Medida de Produto", "04 Operação Tributável Monofásica - Revenda a Alíquota Zero", "05 Operação Tributável por Substituição Tributária", "06 Operação Tributável a Alíquota Zero", "07 Operação Isenta da Contribuição", "08 Operação sem Incidência da Contribuição", "09 Operação com Suspensão da Contribuição", "49 Outras Operações de Saída", "50 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "51 Operação com Direito a Crédito – Vinculada Exclusivamente a Receita Não Tributada no Mercado Interno", "52 Operação com Direito a Crédito - Vinculada Exclusivamente a Receita de Exportação", "53 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "54 Operação com Direito a Crédito - Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "55 Operação com Direito a Crédito - Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "56 Operação com Direito a Crédito - Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "60 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Tributada no Mercado Interno", "61 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita Não-Tributada no Mercado Interno", "62 Crédito Presumido - Operação de Aquisição Vinculada Exclusivamente a Receita de Exportação", "63 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno", "64 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas no Mercado Interno e de Exportação", "65 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Não-Tributadas no Mercado Interno e de Exportação", "66 Crédito Presumido - Operação de Aquisição Vinculada a Receitas Tributadas e Não-Tributadas no Mercado Interno, e de Exportação", "67 Crédito Presumido - Outras Operações", "70 Operação de Aquisição sem Direito a Crédito", "71 Operação de Aquisição com Isenção", "72 Operação de Aquisição com Suspensão", "73 Operação de Aquisição a Alíquota Zero", "74 Operação de Aquisição sem Incidência da Contribuição", "75 Operação de Aquisição por Substituição Tributária", "98 Outras Operações de Entrada", "99 Outras Operações"})
        Me.cboCOFINS.Location = New System.Drawing.Point(510, 299)
        Me.cboCOFINS.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboCOFINS.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOFINS.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOFINS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCOFINS.MEUWatermark = "Opcional"
        Me.cboCOFINS.Name = "cboCOFINS"
        Me.cboCOFINS.PassaFoco = Me.txtComiAP
        Me.cboCOFINS.Size = New System.Drawing.Size(326, 25)
        Me.cboCOFINS.SizeHeight = 25
        Me.cboCOFINS.TabIndex = 78035
        Me.cboCOFINS.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCOFINS.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nenhum
        Me.cboCOFINS.WaterMarkText = "Opcional"
        '
        'txtComiAP
        '
        Me.txtComiAP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtComiAP.ArrowPersonalized = False
        Me.txtComiAP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtComiAP.BackColor = System.Drawing.SystemColors.Window
        Me.txtComiAP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtComiAP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComiAP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtComiAP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtComiAP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtComiAP.Location = New System.Drawing.Point(138, 362)
        Me.txtComiAP.MaxLength = 88888
        Me.txtComiAP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtComiAP.MEUDecimais = 2
        Me.txtComiAP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtComiAP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtComiAP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtComiAP.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtComiAP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtComiAP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtComiAP.Name = "txtComiAP"
        Me.txtComiAP.PassaFoco = Me.txtBarr
        Me.txtComiAP.Size = New System.Drawing.Size(77, 25)
        Me.txtComiAP.SizeHeight = 25
        Me.txtComiAP.TabIndex = 78040
        Me.txtComiAP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtComiAP, "Informe o Percentual de Comissão que deverá ser pago por este Produto.")
        Me.txtComiAP.UF = Nothing
        Me.txtComiAP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtComiAP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtComiAP.WaterMarkText = "Opcional"
        '
        'txtBarr
        '
        Me.txtBarr.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBarr.ArrowPersonalized = False
        Me.txtBarr.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtBarr.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarr.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBarr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarr.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBarr.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtBarr.Location = New System.Drawing.Point(230, 391)
        Me.txtBarr.MaxLength = 88888
        Me.txtBarr.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBarr.MEUDecimais = 2
        Me.txtBarr.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBarr.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBarr.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBarr.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBarr.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBarr.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_numeros
        Me.txtBarr.Name = "txtBarr"
        Me.txtBarr.PassaFoco = Me.txtBarras2
        Me.txtBarr.Size = New System.Drawing.Size(165, 25)
        Me.txtBarr.SizeHeight = 25
        Me.txtBarr.TabIndex = 78055
        Me.txtBarr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBarr, resources.GetString("txtBarr.ToolTip"))
        Me.txtBarr.UF = Nothing
        Me.txtBarr.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBarr.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtBarr.WaterMarkText = "Opcional"
        '
        'txtBarras2
        '
        Me.txtBarras2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBarras2.ArrowPersonalized = False
        Me.txtBarras2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtBarras2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBarras2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBarras2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarras2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarras2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBarras2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtBarras2.Location = New System.Drawing.Point(408, 391)
        Me.txtBarras2.MaxLength = 88888
        Me.txtBarras2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBarras2.MEUDecimais = 2
        Me.txtBarras2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBarras2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBarras2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBarras2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBarras2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBarras2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_numeros
        Me.txtBarras2.Name = "txtBarras2"
        Me.txtBarras2.PassaFoco = Me.txtObs
        Me.txtBarras2.Size = New System.Drawing.Size(165, 25)
        Me.txtBarras2.SizeHeight = 25
        Me.txtBarras2.TabIndex = 78057
        Me.txtBarras2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBarras2, resources.GetString("txtBarras2.ToolTip"))
        Me.txtBarras2.UF = Nothing
        Me.txtBarras2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBarras2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtBarras2.WaterMarkText = "Opcional"
        '
        'txtObs
        '
        Me.txtObs.AcceptsReturn = True
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtObs.Location = New System.Drawing.Point(20, 455)
        Me.txtObs.MaxLength = 88888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Textos_e_Outros
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(366, 74)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 78059
        Me.ToolTip1.SetToolTip(Me.txtObs, resources.GetString("txtObs.ToolTip"))
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtObs.WaterMarkText = "Observação / Aplciação de uso do Produto."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lstSimilar, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lstAgrupados, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox8, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 299)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.020042!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 91.95846!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.021499!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1148, 62)
        Me.TableLayoutPanel1.TabIndex = 78325
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label24.Location = New System.Drawing.Point(85, 61)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(493, 1)
        Me.Label24.TabIndex = 78346
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label23.Location = New System.Drawing.Point(3, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 1)
        Me.Label23.TabIndex = 78345
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label22.Location = New System.Drawing.Point(652, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(493, 1)
        Me.Label22.TabIndex = 78344
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(584, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 1)
        Me.Label20.TabIndex = 78343
        '
        'lstSimilar
        '
        Me.lstSimilar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstSimilar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSimilar.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSimilar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstSimilar.FormattingEnabled = True
        Me.lstSimilar.ItemHeight = 18
        Me.lstSimilar.Location = New System.Drawing.Point(85, 5)
        Me.lstSimilar.Name = "lstSimilar"
        Me.lstSimilar.Size = New System.Drawing.Size(493, 51)
        Me.lstSimilar.TabIndex = 78329
        Me.ToolTip1.SetToolTip(Me.lstSimilar, "Produtos Similares")
        '
        'lstAgrupados
        '
        Me.lstAgrupados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAgrupados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstAgrupados.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAgrupados.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstAgrupados.FormattingEnabled = True
        Me.lstAgrupados.ItemHeight = 18
        Me.lstAgrupados.Location = New System.Drawing.Point(652, 5)
        Me.lstAgrupados.Name = "lstAgrupados"
        Me.lstAgrupados.Size = New System.Drawing.Size(493, 51)
        Me.lstAgrupados.TabIndex = 78332
        Me.ToolTip1.SetToolTip(Me.lstAgrupados, "Produtos Agrupados")
        '
        'PictureBox7
        '
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox7.Image = My.Resources.Resources.similares128Preto
        Me.PictureBox7.Location = New System.Drawing.Point(3, 5)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(76, 51)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 78333
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Se tiver algum resultado à direita, trata-se de produtos SIMILARES ao produto sel" & _
        "ecionado acima.")
        '
        'PictureBox8
        '
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox8.Image = My.Resources.Resources.agrupados128Preto
        Me.PictureBox8.Location = New System.Drawing.Point(584, 5)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(62, 51)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 78334
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = "p"
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Se tiver algum resultado à direita, trata-se de produtos AGRUPADOS ao produto sel" & _
        "ecionado acima.")
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label25.Location = New System.Drawing.Point(85, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(493, 1)
        Me.Label25.TabIndex = 78340
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label21.Location = New System.Drawing.Point(3, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 1)
        Me.Label21.TabIndex = 78336
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label26.Location = New System.Drawing.Point(584, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 1)
        Me.Label26.TabIndex = 78341
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label27.Location = New System.Drawing.Point(652, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(493, 1)
        Me.Label27.TabIndex = 78342
        '
        'txtUltReajuste
        '
        Me.txtUltReajuste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUltReajuste.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUltReajuste.ArrowPersonalized = False
        Me.txtUltReajuste.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtUltReajuste.BackColor = System.Drawing.SystemColors.Highlight
        Me.txtUltReajuste.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUltReajuste.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUltReajuste.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUltReajuste.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUltReajuste.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtUltReajuste.ForeColor = System.Drawing.Color.White
        Me.txtUltReajuste.Location = New System.Drawing.Point(588, 564)
        Me.txtUltReajuste.MaxLength = 8
        Me.txtUltReajuste.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtUltReajuste.MEUDecimais = 8
        Me.txtUltReajuste.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUltReajuste.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUltReajuste.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUltReajuste.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUltReajuste.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUltReajuste.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtUltReajuste.Name = "txtUltReajuste"
        Me.txtUltReajuste.PassaFoco = Nothing
        Me.txtUltReajuste.Size = New System.Drawing.Size(87, 25)
        Me.txtUltReajuste.SizeHeight = 25
        Me.txtUltReajuste.TabIndex = 78324
        Me.txtUltReajuste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUltReajuste.UF = Nothing
        Me.txtUltReajuste.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUltReajuste.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtUltReajuste.WaterMarkText = ""
        '
        'SolarLabel68
        '
        Me.SolarLabel68.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel68.AutoSize = True
        Me.SolarLabel68.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel68.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel68.ForeColor = System.Drawing.SystemColors.Highlight
        Me.SolarLabel68.Location = New System.Drawing.Point(475, 566)
        Me.SolarLabel68.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel68.Name = "SolarLabel68"
        Me.SolarLabel68.Size = New System.Drawing.Size(105, 19)
        Me.SolarLabel68.TabIndex = 78323
        Me.SolarLabel68.Text = "Ultimo Reajuste"
        '
        'SolarLabel67
        '
        Me.SolarLabel67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel67.AutoSize = True
        Me.SolarLabel67.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel67.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel67.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel67.Location = New System.Drawing.Point(884, 361)
        Me.SolarLabel67.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel67.Name = "SolarLabel67"
        Me.SolarLabel67.Size = New System.Drawing.Size(225, 19)
        Me.SolarLabel67.TabIndex = 78322
        Me.SolarLabel67.Text = "Observação / Aplicação do Produto"
        '
        'txtObs_
        '
        Me.txtObs_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs_.ArrowPersonalized = False
        Me.txtObs_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtObs_.BackColor = System.Drawing.Color.Red
        Me.txtObs_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObs_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtObs_.ForeColor = System.Drawing.Color.White
        Me.txtObs_.Location = New System.Drawing.Point(888, 383)
        Me.txtObs_.MaxLength = 8
        Me.txtObs_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtObs_.MEUDecimais = 2
        Me.txtObs_.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObs_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObs_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtObs_.Name = "txtObs_"
        Me.txtObs_.PassaFoco = Nothing
        Me.txtObs_.Size = New System.Drawing.Size(260, 25)
        Me.txtObs_.SizeHeight = 25
        Me.txtObs_.TabIndex = 78321
        Me.txtObs_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObs_.UF = Nothing
        Me.txtObs_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtObs_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtObs_.WaterMarkText = ""
        '
        'txtFabrica_
        '
        Me.txtFabrica_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFabrica_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFabrica_.ArrowPersonalized = False
        Me.txtFabrica_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtFabrica_.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabrica_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFabrica_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabrica_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFabrica_.Enabled = False
        Me.txtFabrica_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFabrica_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtFabrica_.ForeColor = System.Drawing.Color.Black
        Me.txtFabrica_.Location = New System.Drawing.Point(917, 564)
        Me.txtFabrica_.MaxLength = 8
        Me.txtFabrica_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtFabrica_.MEUDecimais = 8
        Me.txtFabrica_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFabrica_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFabrica_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFabrica_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFabrica_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFabrica_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtFabrica_.Name = "txtFabrica_"
        Me.txtFabrica_.PassaFoco = Nothing
        Me.txtFabrica_.Size = New System.Drawing.Size(112, 25)
        Me.txtFabrica_.SizeHeight = 25
        Me.txtFabrica_.TabIndex = 78320
        Me.txtFabrica_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFabrica_.UF = Nothing
        Me.txtFabrica_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFabrica_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFabrica_.WaterMarkText = ""
        '
        'SolarLabel65
        '
        Me.SolarLabel65.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel65.AutoSize = True
        Me.SolarLabel65.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel65.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel65.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel65.Location = New System.Drawing.Point(913, 545)
        Me.SolarLabel65.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel65.Name = "SolarLabel65"
        Me.SolarLabel65.Size = New System.Drawing.Size(112, 19)
        Me.SolarLabel65.TabIndex = 78319
        Me.SolarLabel65.Text = "Valor de Compra"
        '
        'SolarLabel66
        '
        Me.SolarLabel66.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel66.AutoSize = True
        Me.SolarLabel66.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel66.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel66.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel66.Location = New System.Drawing.Point(1031, 545)
        Me.SolarLabel66.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel66.Name = "SolarLabel66"
        Me.SolarLabel66.Size = New System.Drawing.Size(65, 19)
        Me.SolarLabel66.TabIndex = 78317
        Me.SolarLabel66.Text = "Custo R$"
        '
        'txtCMC_
        '
        Me.txtCMC_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCMC_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCMC_.ArrowPersonalized = False
        Me.txtCMC_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtCMC_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCMC_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCMC_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMC_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMC_.Enabled = False
        Me.txtCMC_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCMC_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtCMC_.ForeColor = System.Drawing.Color.Black
        Me.txtCMC_.Location = New System.Drawing.Point(1035, 564)
        Me.txtCMC_.MaxLength = 8
        Me.txtCMC_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCMC_.MEUDecimais = 8
        Me.txtCMC_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCMC_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCMC_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCMC_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCMC_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCMC_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtCMC_.Name = "txtCMC_"
        Me.txtCMC_.PassaFoco = Nothing
        Me.txtCMC_.Size = New System.Drawing.Size(112, 25)
        Me.txtCMC_.SizeHeight = 25
        Me.txtCMC_.TabIndex = 78318
        Me.txtCMC_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCMC_.UF = Nothing
        Me.txtCMC_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCMC_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCMC_.WaterMarkText = ""
        '
        'txtUVen_
        '
        Me.txtUVen_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUVen_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUVen_.ArrowPersonalized = False
        Me.txtUVen_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtUVen_.BackColor = System.Drawing.SystemColors.Window
        Me.txtUVen_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUVen_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUVen_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUVen_.Enabled = False
        Me.txtUVen_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUVen_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtUVen_.ForeColor = System.Drawing.Color.Black
        Me.txtUVen_.Location = New System.Drawing.Point(681, 564)
        Me.txtUVen_.MaxLength = 8
        Me.txtUVen_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtUVen_.MEUDecimais = 8
        Me.txtUVen_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUVen_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUVen_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUVen_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUVen_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUVen_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtUVen_.Name = "txtUVen_"
        Me.txtUVen_.PassaFoco = Nothing
        Me.txtUVen_.Size = New System.Drawing.Size(112, 25)
        Me.txtUVen_.SizeHeight = 25
        Me.txtUVen_.TabIndex = 78316
        Me.txtUVen_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUVen_.UF = Nothing
        Me.txtUVen_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUVen_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtUVen_.WaterMarkText = ""
        '
        'SolarLabel63
        '
        Me.SolarLabel63.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel63.AutoSize = True
        Me.SolarLabel63.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel63.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel63.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel63.Location = New System.Drawing.Point(677, 545)
        Me.SolarLabel63.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel63.Name = "SolarLabel63"
        Me.SolarLabel63.Size = New System.Drawing.Size(95, 19)
        Me.SolarLabel63.TabIndex = 78315
        Me.SolarLabel63.Text = "Ulti. Venda R$"
        '
        'txtUCompra_
        '
        Me.txtUCompra_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUCompra_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUCompra_.ArrowPersonalized = False
        Me.txtUCompra_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtUCompra_.BackColor = System.Drawing.SystemColors.Window
        Me.txtUCompra_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUCompra_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUCompra_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUCompra_.Enabled = False
        Me.txtUCompra_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUCompra_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtUCompra_.ForeColor = System.Drawing.Color.Black
        Me.txtUCompra_.Location = New System.Drawing.Point(799, 564)
        Me.txtUCompra_.MaxLength = 8
        Me.txtUCompra_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtUCompra_.MEUDecimais = 8
        Me.txtUCompra_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUCompra_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUCompra_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUCompra_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtUCompra_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUCompra_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtUCompra_.Name = "txtUCompra_"
        Me.txtUCompra_.PassaFoco = Nothing
        Me.txtUCompra_.Size = New System.Drawing.Size(112, 25)
        Me.txtUCompra_.SizeHeight = 25
        Me.txtUCompra_.TabIndex = 78314
        Me.txtUCompra_.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUCompra_.UF = Nothing
        Me.txtUCompra_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUCompra_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtUCompra_.WaterMarkText = ""
        '
        'SolarLabel64
        '
        Me.SolarLabel64.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel64.AutoSize = True
        Me.SolarLabel64.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel64.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel64.ForeColor = System.Drawing.Color.Red
        Me.SolarLabel64.Location = New System.Drawing.Point(795, 545)
        Me.SolarLabel64.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel64.Name = "SolarLabel64"
        Me.SolarLabel64.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel64.TabIndex = 78313
        Me.SolarLabel64.Text = "Ulti. Compra R$"
        '
        'SolarLabel56
        '
        Me.SolarLabel56.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel56.AutoSize = True
        Me.SolarLabel56.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel56.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel56.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel56.Location = New System.Drawing.Point(358, 545)
        Me.SolarLabel56.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel56.Name = "SolarLabel56"
        Me.SolarLabel56.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel56.TabIndex = 78066
        Me.SolarLabel56.Text = "Reservado"
        '
        'txtReserva
        '
        Me.txtReserva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReserva.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtReserva.ArrowPersonalized = False
        Me.txtReserva.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtReserva.BackColor = System.Drawing.SystemColors.Window
        Me.txtReserva.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtReserva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReserva.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReserva.Enabled = False
        Me.txtReserva.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtReserva.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtReserva.Location = New System.Drawing.Point(362, 564)
        Me.txtReserva.MaxLength = 8
        Me.txtReserva.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtReserva.MEUDecimais = 2
        Me.txtReserva.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtReserva.MEULostFocusColor = System.Drawing.Color.White
        Me.txtReserva.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtReserva.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtReserva.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtReserva.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtReserva.Name = "txtReserva"
        Me.txtReserva.PassaFoco = Nothing
        Me.txtReserva.Size = New System.Drawing.Size(112, 25)
        Me.txtReserva.SizeHeight = 25
        Me.txtReserva.TabIndex = 78065
        Me.txtReserva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtReserva.UF = Nothing
        Me.txtReserva.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtReserva.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtReserva.WaterMarkText = ""
        '
        'SolarLabel43
        '
        Me.SolarLabel43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel43.AutoSize = True
        Me.SolarLabel43.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel43.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel43.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel43.Location = New System.Drawing.Point(240, 545)
        Me.SolarLabel43.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel43.Name = "SolarLabel43"
        Me.SolarLabel43.Size = New System.Drawing.Size(64, 19)
        Me.SolarLabel43.TabIndex = 78064
        Me.SolarLabel43.Text = "Depósito"
        '
        'txtDeposito
        '
        Me.txtDeposito.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDeposito.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDeposito.ArrowPersonalized = False
        Me.txtDeposito.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtDeposito.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeposito.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDeposito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeposito.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeposito.Enabled = False
        Me.txtDeposito.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDeposito.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtDeposito.Location = New System.Drawing.Point(244, 564)
        Me.txtDeposito.MaxLength = 8
        Me.txtDeposito.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDeposito.MEUDecimais = 2
        Me.txtDeposito.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDeposito.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDeposito.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDeposito.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtDeposito.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDeposito.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtDeposito.Name = "txtDeposito"
        Me.txtDeposito.PassaFoco = Nothing
        Me.txtDeposito.Size = New System.Drawing.Size(112, 25)
        Me.txtDeposito.SizeHeight = 25
        Me.txtDeposito.TabIndex = 78063
        Me.txtDeposito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDeposito.UF = Nothing
        Me.txtDeposito.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDeposito.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtDeposito.WaterMarkText = ""
        '
        'SolarLabel44
        '
        Me.SolarLabel44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel44.AutoSize = True
        Me.SolarLabel44.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel44.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel44.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel44.Location = New System.Drawing.Point(122, 545)
        Me.SolarLabel44.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel44.Name = "SolarLabel44"
        Me.SolarLabel44.Size = New System.Drawing.Size(82, 19)
        Me.SolarLabel44.TabIndex = 78062
        Me.SolarLabel44.Text = "Consignado"
        '
        'txtEmprestado
        '
        Me.txtEmprestado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEmprestado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEmprestado.ArrowPersonalized = False
        Me.txtEmprestado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtEmprestado.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmprestado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEmprestado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmprestado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmprestado.Enabled = False
        Me.txtEmprestado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmprestado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtEmprestado.Location = New System.Drawing.Point(9, 564)
        Me.txtEmprestado.MaxLength = 8
        Me.txtEmprestado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtEmprestado.MEUDecimais = 2
        Me.txtEmprestado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEmprestado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEmprestado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEmprestado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEmprestado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEmprestado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtEmprestado.Name = "txtEmprestado"
        Me.txtEmprestado.PassaFoco = Nothing
        Me.txtEmprestado.Size = New System.Drawing.Size(112, 25)
        Me.txtEmprestado.SizeHeight = 25
        Me.txtEmprestado.TabIndex = 78061
        Me.txtEmprestado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEmprestado.UF = Nothing
        Me.txtEmprestado.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEmprestado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtEmprestado.WaterMarkText = ""
        '
        'SolarLabel45
        '
        Me.SolarLabel45.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel45.AutoSize = True
        Me.SolarLabel45.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel45.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tamanho_10
        Me.SolarLabel45.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel45.Location = New System.Drawing.Point(5, 545)
        Me.SolarLabel45.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel45.Name = "SolarLabel45"
        Me.SolarLabel45.Size = New System.Drawing.Size(82, 19)
        Me.SolarLabel45.TabIndex = 78060
        Me.SolarLabel45.Text = "Emprestado"
        '
        'txtConsignado
        '
        Me.txtConsignado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtConsignado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtConsignado.ArrowPersonalized = False
        Me.txtConsignado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_1
        Me.txtConsignado.BackColor = System.Drawing.SystemColors.Window
        Me.txtConsignado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtConsignado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConsignado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConsignado.Enabled = False
        Me.txtConsignado.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConsignado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tamanho_10
        Me.txtConsignado.Location = New System.Drawing.Point(126, 564)
        Me.txtConsignado.MaxLength = 8
        Me.txtConsignado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtConsignado.MEUDecimais = 2
        Me.txtConsignado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtConsignado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtConsignado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtConsignado.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtConsignado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtConsignado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeros_ponto
        Me.txtConsignado.Name = "txtConsignado"
        Me.txtConsignado.PassaFoco = Nothing
        Me.txtConsignado.Size = New System.Drawing.Size(112, 25)
        Me.txtConsignado.SizeHeight = 25
        Me.txtConsignado.TabIndex = 78059
        Me.txtConsignado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    End Sub

End Class
