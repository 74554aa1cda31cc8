Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        '
        'txtvICMSSTT
        '
        Me.txtvICMSSTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvICMSSTT.Location = New System.Drawing.Point(707, 18)
        Me.txtvICMSSTT.MaxLength = 888888
        Me.txtvICMSSTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtvICMSSTT.MEUDecimais = 2
        Me.txtvICMSSTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvICMSSTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMSSTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMSSTT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvICMSSTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvICMSSTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvICMSSTT.Name = "txtvICMSSTT"
        Me.txtvICMSSTT.PassaFoco = Nothing
        Me.txtvICMSSTT.Size = New System.Drawing.Size(82, 25)
        Me.txtvICMSSTT.SizeHeight = 25
        Me.txtvICMSSTT.TabIndex = 78379
        Me.txtvICMSSTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMSSTT, "Valor Total do ICMS - ST da NF")
        Me.txtvICMSSTT.UF = Nothing
        Me.txtvICMSSTT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMSSTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvICMSSTT.WaterMarkText = "0,00"
        '
        'txtvFreteT2
        '
        Me.txtvFreteT2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvFreteT2.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvFreteT2.ArrowPersonalized = False
        Me.txtvFreteT2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvFreteT2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtvFreteT2.BorderColor = System.Drawing.Color.Red
        Me.txtvFreteT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvFreteT2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvFreteT2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtvFreteT2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvFreteT2.ForeColor = System.Drawing.Color.Black
        Me.txtvFreteT2.Location = New System.Drawing.Point(795, 18)
        Me.txtvFreteT2.MaxLength = 888888
        Me.txtvFreteT2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtvFreteT2.MEUDecimais = 2
        Me.txtvFreteT2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvFreteT2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvFreteT2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvFreteT2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvFreteT2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvFreteT2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvFreteT2.Name = "txtvFreteT2"
        Me.txtvFreteT2.PassaFoco = Nothing
        Me.txtvFreteT2.Size = New System.Drawing.Size(82, 25)
        Me.txtvFreteT2.SizeHeight = 25
        Me.txtvFreteT2.TabIndex = 78390
        Me.txtvFreteT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvFreteT2, "Valor Total da Soma do Frete da NF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Frete que NÃO COMPÕE O TOTAL DA NOTA.")
        Me.txtvFreteT2.UF = Nothing
        Me.txtvFreteT2.Visible = False
        Me.txtvFreteT2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvFreteT2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvFreteT2.WaterMarkText = "0,00"
        '
        'Label58
        '
        Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.SteelBlue
        Me.Label58.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(795, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(82, 14)
        Me.Label58.TabIndex = 78389
        Me.Label58.Text = "Total Frete"
        Me.Label58.Visible = False
        '
        'txtvSegT
        '
        Me.txtvSegT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvSegT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvSegT.ArrowPersonalized = False
        Me.txtvSegT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvSegT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvSegT.BorderColor = System.Drawing.Color.Red
        Me.txtvSegT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvSegT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvSegT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvSegT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvSegT.Location = New System.Drawing.Point(956, 595)
        Me.txtvSegT.MaxLength = 888888
        Me.txtvSegT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtvSegT.MEUDecimais = 2
        Me.txtvSegT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvSegT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvSegT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvSegT.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvSegT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvSegT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvSegT.Name = "txtvSegT"
        Me.txtvSegT.PassaFoco = Nothing
        Me.txtvSegT.Size = New System.Drawing.Size(82, 25)
        Me.txtvSegT.SizeHeight = 25
        Me.txtvSegT.TabIndex = 78366
        Me.txtvSegT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvSegT, "Valor Total do Seguro da NF")
        Me.txtvSegT.UF = Nothing
        Me.txtvSegT.Visible = False
        Me.txtvSegT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvSegT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvSegT.WaterMarkText = "0,00"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(25, 210)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(346, 14)
        Me.Label60.TabIndex = 787
        Me.Label60.Text = "Informe o Número do Documento Referenciado e Clique no botão de +"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label59.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label59.Location = New System.Drawing.Point(25, 314)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(217, 26)
        Me.Label59.TabIndex = 78392
        Me.Label59.Text = "Produtos da Entrada"
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.SteelBlue
        Me.Label57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(815, 210)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(77, 14)
        Me.Label57.TabIndex = 78388
        Me.Label57.Text = "CEST"
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.BackColor = System.Drawing.Color.SteelBlue
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(734, 210)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(77, 14)
        Me.Label56.TabIndex = 78386
        Me.Label56.Text = "NCM"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(431, 314)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(87, 16)
        Me.Label49.TabIndex = 78361
        Me.Label49.Text = "Nota Fiscal"
        '
        'txtVTotal
        '
        Me.txtVTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotal.ArrowPersonalized = False
        Me.txtVTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtVTotal.BackColor = System.Drawing.Color.Red
        Me.txtVTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtVTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtVTotal.ForeColor = System.Drawing.Color.White
        Me.txtVTotal.Location = New System.Drawing.Point(524, 313)
        Me.txtVTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtVTotal.MEUDecimais = 2
        Me.txtVTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtVTotal.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtVTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.PassaFoco = Nothing
        Me.txtVTotal.Size = New System.Drawing.Size(106, 27)
        Me.txtVTotal.SizeHeight = 25
        Me.txtVTotal.TabIndex = 78360
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Valor Total da Nota Fiscal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Duplo clique neste campo Ajudará" &
        " a Atribuir um Desconto Total RATEADO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para os produtos de sua Operação.")
        Me.txtVTotal.UF = Nothing
        Me.txtVTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtVTotal.WaterMarkText = "0,00"
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(846, 105)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(68, 19)
        Me.Label48.TabIndex = 78359
        Me.Label48.Text = "Frete 2R$"
        Me.Label48.Visible = False
        '
        'txtvFrete2
        '
        Me.txtvFrete2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvFrete2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvFrete2.ArrowPersonalized = False
        Me.txtvFrete2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvFrete2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvFrete2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtvFrete2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvFrete2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvFrete2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvFrete2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvFrete2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvFrete2.Location = New System.Drawing.Point(850, 128)
        Me.txtvFrete2.MaxLength = 888888
        Me.txtvFrete2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvFrete2.MEUDecimais = 2
        Me.txtvFrete2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvFrete2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvFrete2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvFrete2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvFrete2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvFrete2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvFrete2.Name = "txtvFrete2"
        Me.txtvFrete2.PassaFoco = Me.txtvOutro
        Me.txtvFrete2.Size = New System.Drawing.Size(69, 25)
        Me.txtvFrete2.SizeHeight = 25
        Me.txtvFrete2.TabIndex = 17
        Me.txtvFrete2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvFrete2, resources.GetString("txtvFrete2.ToolTip"))
        Me.txtvFrete2.UF = Nothing
        Me.txtvFrete2.Visible = False
        Me.txtvFrete2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvFrete2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvFrete2.WaterMarkText = "0,00"
        '
        'txtvOutro
        '
        Me.txtvOutro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvOutro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvOutro.ArrowPersonalized = False
        Me.txtvOutro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvOutro.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvOutro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtvOutro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvOutro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvOutro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvOutro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvOutro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvOutro.Location = New System.Drawing.Point(926, 128)
        Me.txtvOutro.MaxLength = 888888
        Me.txtvOutro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvOutro.MEUDecimais = 2
        Me.txtvOutro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvOutro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvOutro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvOutro.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvOutro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvOutro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentual
        Me.txtvOutro.Name = "txtvOutro"
        Me.txtvOutro.PassaFoco = Me.txtCST
        Me.txtvOutro.Size = New System.Drawing.Size(69, 25)
        Me.txtvOutro.SizeHeight = 25
        Me.txtvOutro.TabIndex = 18
        Me.txtvOutro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvOutro, resources.GetString("txtvOutro.ToolTip"))
        Me.txtvOutro.UF = Nothing
        Me.txtvOutro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvOutro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvOutro.WaterMarkText = "0,00"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(691, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 19)
        Me.Label37.TabIndex = 78355
        Me.Label37.Text = "R$ BC.IPI"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(830, 155)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 19)
        Me.Label38.TabIndex = 78354
        Me.Label38.Text = "Valor IPI"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(771, 155)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 19)
        Me.Label39.TabIndex = 78353
        Me.Label39.Text = "% IPI"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(473, 155)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(38, 19)
        Me.Label40.TabIndex = 78352
        Me.Label40.Text = "% ST"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(533, 155)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 19)
        Me.Label41.TabIndex = 78351
        Me.Label41.Text = "Valor ST"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(389, 155)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(63, 19)
        Me.Label42.TabIndex = 78350
        Me.Label42.Text = "R$ BC.ST"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(173, 155)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(82, 19)
        Me.Label43.TabIndex = 78349
        Me.Label43.Text = "R$ BC.ICMS"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(310, 155)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(77, 19)
        Me.Label44.TabIndex = 78348
        Me.Label44.Text = "Valor ICMS"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(251, 155)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 19)
        Me.Label45.TabIndex = 78347
        Me.Label45.Text = "% ICMS"
        '
        'dasdsa
        '
        Me.dasdsa.AutoSize = True
        Me.dasdsa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dasdsa.ForeColor = System.Drawing.Color.Navy
        Me.dasdsa.Location = New System.Drawing.Point(100, 155)
        Me.dasdsa.Name = "dasdsa"
        Me.dasdsa.Size = New System.Drawing.Size(77, 19)
        Me.dasdsa.TabIndex = 78346
        Me.dasdsa.Text = "% BC.ICMS"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(20, 155)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 19)
        Me.Label46.TabIndex = 78345
        Me.Label46.Text = "CST"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(54, 155)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 19)
        Me.Label47.TabIndex = 78344
        Me.Label47.Text = "CFOP"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(925, 105)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 19)
        Me.Label34.TabIndex = 78330
        Me.Label34.Text = "Outros R$"
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(771, 105)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(68, 19)
        Me.Label35.TabIndex = 78329
        Me.Label35.Text = "Frete 1R$"
        '
        'txtvFrete
        '
        Me.txtvFrete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvFrete.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvFrete.ArrowPersonalized = False
        Me.txtvFrete.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvFrete.BackColor = System.Drawing.Color.Gold
        Me.txtvFrete.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtvFrete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvFrete.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvFrete.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvFrete.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvFrete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvFrete.Location = New System.Drawing.Point(775, 128)
        Me.txtvFrete.MaxLength = 888888
        Me.txtvFrete.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvFrete.MEUDecimais = 2
        Me.txtvFrete.MEUFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtvFrete.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvFrete.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvFrete.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvFrete.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvFrete.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentual
        Me.txtvFrete.Name = "txtvFrete"
        Me.txtvFrete.PassaFoco = Me.txtvOutro
        Me.txtvFrete.Size = New System.Drawing.Size(69, 25)
        Me.txtvFrete.SizeHeight = 25
        Me.txtvFrete.TabIndex = 16
        Me.txtvFrete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvFrete, resources.GetString("txtvFrete.ToolTip"))
        Me.txtvFrete.UF = Nothing
        Me.txtvFrete.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvFrete.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvFrete.WaterMarkText = "0,00"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(694, 105)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 19)
        Me.Label30.TabIndex = 78326
        Me.Label30.Text = "Desc. R$"
        '
        'txtvDesc
        '
        Me.txtvDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvDesc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvDesc.ArrowPersonalized = False
        Me.txtvDesc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDesc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtvDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDesc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvDesc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvDesc.Location = New System.Drawing.Point(698, 128)
        Me.txtvDesc.MaxLength = 888888
        Me.txtvDesc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvDesc.MEUDecimais = 2
        Me.txtvDesc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDesc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDesc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvDesc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvDesc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtvDesc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentual
        Me.txtvDesc.Name = "txtvDesc"
        Me.txtvDesc.PassaFoco = Me.txtvFrete
        Me.txtvDesc.Size = New System.Drawing.Size(71, 25)
        Me.txtvDesc.SizeHeight = 25
        Me.txtvDesc.TabIndex = 1
        Me.txtvDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvDesc, resources.GetString("txtvDesc.ToolTip"))
        Me.txtvDesc.UF = Nothing
        Me.txtvDesc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDesc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvDesc.WaterMarkText = "0,00"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(599, 105)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 19)
        Me.Label29.TabIndex = 78324
        Me.Label29.Text = "Valor Unitário"
        '
        'txtvUnCOM
        '
        Me.txtvUnCOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvUnCOM.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvUnCOM.ArrowPersonalized = False
        Me.txtvUnCOM.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtvUnCOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvUnCOM.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtvUnCOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvUnCOM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvUnCOM.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvUnCOM.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtvUnCOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtvUnCOM.Location = New System.Drawing.Point(594, 128)
        Me.txtvUnCOM.MaxLength = 888888
        Me.txtvUnCOM.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtvUnCOM.MEUDecimais = 10
        Me.txtvUnCOM.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvUnCOM.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvUnCOM.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvUnCOM.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtvUnCOM.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtvUnCOM.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtvUnCOM.Name = "txtvUnCOM"
        Me.txtvUnCOM.PassaFoco = Me.txtvDesc
        Me.txtvUnCOM.Size = New System.Drawing.Size(98, 25)
        Me.txtvUnCOM.SizeHeight = 25
        Me.txtvUnCOM.TabIndex = 13
        Me.txtvUnCOM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtvUnCOM, "Informar o valor unitário de comercialização do produto já formatado com ponto dec" &
        "imal")
        Me.txtvUnCOM.UF = Nothing
        Me.txtvUnCOM.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvUnCOM.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtvUnCOM.WaterMarkText = "0,0000000000"
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(510, 105)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 19)
        Me.Label28.TabIndex = 78322
        Me.Label28.Text = "Quantidade"
        '
        'txtQuant
        '
        Me.txtQuant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQuant.ArrowPersonalized = False
        Me.txtQuant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtQuant.BackColor = System.Drawing.Color.SkyBlue
        Me.txtQuant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQuant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQuant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtQuant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQuant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQuant.Location = New System.Drawing.Point(514, 128)
        Me.txtQuant.MaxLength = 888888
        Me.txtQuant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtQuant.MEUDecimais = 4
        Me.txtQuant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQuant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQuant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtQuant.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtQuant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtQuant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtQuant.Name = "txtQuant"
        Me.txtQuant.PassaFoco = Me.txtvUnCOM
        Me.txtQuant.Size = New System.Drawing.Size(74, 25)
        Me.txtQuant.SizeHeight = 25
        Me.txtQuant.TabIndex = 12
        Me.txtQuant.Text = "0,0000"
        Me.txtQuant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtQuant, "Quantidade de comercialização do produto ")
        Me.txtQuant.UF = Nothing
        Me.txtQuant.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtQuant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtQuant.WaterMarkText = "Quantidade"
        '
        'txtUN2
        '
        Me.txtUN2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUN2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUN2.ArrowPersonalized = False
        Me.txtUN2.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.txtUN2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtUN2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUN2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUN2.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.txtUN2.FormattingEnabled = True
        Me.txtUN2.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtUN2.ItemHeight = 17
        Me.txtUN2.Items.AddRange(New Object() {"PC", "UN", "CX", "KG", "MT", "SC", "BD", "CT", "EL", "FD", "GL", "JG", "KM", "LT", "BR", "TB", "CJ", "CE", "TN", "ML", "GR", "M3", "PT", "CM", "M2", "FR", "DS", "MIL", "BO", "ST", "HR"})
        Me.txtUN2.Location = New System.Drawing.Point(402, 128)
        Me.txtUN2.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.txtUN2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUN2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUN2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUN2.MEUWatermark = "Opcional"
        Me.txtUN2.Name = "txtUN2"
        Me.txtUN2.PassaFoco = Me.txtQEmb
        Me.txtUN2.Size = New System.Drawing.Size(55, 25)
        Me.txtUN2.SizeHeight = 25
        Me.txtUN2.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtUN2, "Unidade de Medida para Compra")
        Me.txtUN2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtUN2.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.txtUN2.WaterMarkText = "Opcional"
        '
        'txtQEmb
        '
        Me.txtQEmb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQEmb.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtQEmb.ArrowPersonalized = False
        Me.txtQEmb.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtQEmb.BackColor = System.Drawing.Color.SkyBlue
        Me.txtQEmb.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQEmb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQEmb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQEmb.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQEmb.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtQEmb.Location = New System.Drawing.Point(463, 128)
        Me.txtQEmb.MaxLength = 88888
        Me.txtQEmb.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtQEmb.MEUDecimais = 2
        Me.txtQEmb.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtQEmb.MEULostFocusColor = System.Drawing.Color.White
        Me.txtQEmb.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtQEmb.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtQEmb.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtQEmb.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtQEmb.Name = "txtQEmb"
        Me.txtQEmb.PassaFoco = Me.txtQuant
        Me.txtQEmb.Size = New System.Drawing.Size(45, 25)
        Me.txtQEmb.SizeHeight = 25
        Me.txtQEmb.TabIndex = 11
        Me.txtQEmb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtQEmb, "Quantidade por Embalagem")
        Me.txtQEmb.UF = Nothing
        Me.txtQEmb.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtQEmb.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtQEmb.WaterMarkText = "1,00"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(211, 105)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(141, 19)
        Me.Label27.TabIndex = 78315
        Me.Label27.Text = "Descrição do Produto"
        '
        'txtNProd
        '
        Me.txtNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNProd.ArrowPersonalized = False
        Me.txtNProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNProd.Location = New System.Drawing.Point(214, 128)
        Me.txtNProd.MaxLength = 888888
        Me.txtNProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtNProd.MEUDecimais = 2
        Me.txtNProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNProd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.PrimeiraMaiuscula
        Me.txtNProd.Name = "txtNProd"
        Me.txtNProd.PassaFoco = Me.txtUN2
        Me.txtNProd.Size = New System.Drawing.Size(134, 25)
        Me.txtNProd.SizeHeight = 25
        Me.txtNProd.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtNProd, "Descrição / Nome do Produto")
        Me.txtNProd.UF = Nothing
        Me.txtNProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtNProd.WaterMarkText = "Nome do Produto"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(82, 105)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 19)
        Me.Label25.TabIndex = 78311
        Me.Label25.Text = "Referência"
        '
        'txtRef
        '
        Me.txtRef.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRef.ArrowPersonalized = False
        Me.txtRef.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtRef.BackColor = System.Drawing.SystemColors.Window
        Me.txtRef.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRef.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRef.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRef.Location = New System.Drawing.Point(85, 127)
        Me.txtRef.MaxLength = 888888
        Me.txtRef.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueia
        Me.txtRef.MEUDecimais = 2
        Me.txtRef.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRef.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRef.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRef.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRef.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRef.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Percentual
        Me.txtRef.Name = "txtRef"
        Me.txtRef.PassaFoco = Nothing
        Me.txtRef.Size = New System.Drawing.Size(92, 25)
        Me.txtRef.SizeHeight = 25
        Me.txtRef.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtRef, "Referência / Código de Barras" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo " &
        "e pressione ENTER para abrir a caixa de PESQUISA.")
        Me.txtRef.UF = Nothing
        Me.txtRef.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRef.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtRef.WaterMarkText = "Referência"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(21, 104)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 19)
        Me.Label26.TabIndex = 78310
        Me.Label26.Text = "Produto"
        '
        'txtCProd
        '
        Me.txtCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCProd.ArrowPersonalized = False
        Me.txtCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCProd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCProd.Location = New System.Drawing.Point(24, 127)
        Me.txtCProd.MaxLength = 888888
        Me.txtCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCProd.MEUDecimais = 2
        Me.txtCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.NumerosSemVirgula
        Me.txtCProd.Name = "txtCProd"
        Me.txtCProd.PassaFoco = Nothing
        Me.txtCProd.Size = New System.Drawing.Size(55, 25)
        Me.txtCProd.SizeHeight = 25
        Me.txtCProd.TabIndex = 7
        Me.txtCProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCProd, "Código interno do Produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e" &
        " pressione ENTER para abrir a caixa de PESQUISA.")
        Me.txtCProd.UF = Nothing
        Me.txtCProd.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCProd.WaterMarkText = "Código"
        '
        'txtTprod
        '
        Me.txtTprod.ArrowColor = System.Drawing.Color.AliceBlue
        Me.txtTprod.ArrowPersonalized = False
        Me.txtTprod.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtTprod.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTprod.BorderColor = System.Drawing.Color.Empty
        Me.txtTprod.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtTprod.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTprod.ForeColor = System.Drawing.Color.White
        Me.txtTprod.Location = New System.Drawing.Point(319, 313)
        Me.txtTprod.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtTprod.MEUDecimais = 2
        Me.txtTprod.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTprod.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTprod.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTprod.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTprod.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTprod.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtTprod.Name = "txtTprod"
        Me.txtTprod.PassaFoco = Nothing
        Me.txtTprod.Size = New System.Drawing.Size(106, 27)
        Me.txtTprod.SizeHeight = 25
        Me.txtTprod.TabIndex = 78301
        Me.txtTprod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTprod.UF = ""
        Me.txtTprod.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTprod.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
        Me.txtTprod.WaterMarkText = "0,00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(250, 314)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 16)
        Me.Label21.TabIndex = 78300
        Me.Label21.Text = "Produtos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(633, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.TabIndex = 78297
        Me.Label20.Text = "Fornecedor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(287, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 16)
        Me.Label17.TabIndex = 78295
        Me.Label17.Text = "Operação Interna"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Red
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(25, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(259, 20)
        Me.Label16.TabIndex = 78293
        Me.Label16.Text = "Tipo de Documento"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"55-NF-e (Nota Fiscal Eletrônica)", "57-CT-e (Conhecimento de Transporte)", "01-NF (Modelos 1 ou 1-A)", "04-PR (Produtor Rural)", "1B-AV (Avulsa)", "02-VC (Venda a Consumidor)", "06-EN (Energia Elétrica)", "07-ST (Serviço de Transporte)", "08-TRC (Rodoviário de Cargas)", "09-" &
                "TAC (Aquaviário de Cargas)", "10-CA (Conhecimento Aéreo)", "11-TFC (Ferroviário de Cargas)", "13-BRP (Passagem Rodoviário)", "14-BPA (Passagem Aquaviário)", "15-BNP (Nota de Bagagem)", "16-BFP (Passagem Ferroviário)", "17-DT (Despacho de Transporte)", "18-RMD (Resumo de Movimento Di" &
                "ário)", "20-OCC (Ordem de Coleta de Cargas)", "21-NSC (Serviço de Comunicação)", "22-NTS (Serviço de Telecomunicações)", "23-GNR (Tributos Estaduais - GNR)", "24-ACT (Carregamento e Transporte)", "25-MC (Manifesto de Carga)", "26-CTM (Multimodal de Cargas)", "27-NFF (Transporte " &
                "Ferroviário)"})
        Me.cboTipo.Location = New System.Drawing.Point(25, 61)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Me.cboCOi
        Me.cboTipo.Size = New System.Drawing.Size(259, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 4
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(815, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 16)
        Me.Label15.TabIndex = 78290
        Me.Label15.Text = "Emissão"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(614, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 16)
        Me.Label14.TabIndex = 78288
        Me.Label14.Text = "Movimento"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(495, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 16)

    End Sub

End Class
