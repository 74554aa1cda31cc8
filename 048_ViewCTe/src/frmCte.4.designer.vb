Partial Class frmCte
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCte))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtvICMS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvICMS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtvICMS.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvICMS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtvICMS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numérico
        Me.txtvICMS.Name = "txtvICMS"
        Me.txtvICMS.PassaFoco = Me.txtvBCST
        Me.txtvICMS.Size = New System.Drawing.Size(73, 25)
        Me.txtvICMS.SizeHeight = 25
        Me.txtvICMS.TabIndex = 78137
        Me.txtvICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvICMS, resources.GetString("txtvICMS.ToolTip"))
        Me.txtvICMS.UF = Nothing
        Me.txtvICMS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvICMS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtvICMS.WaterMarkText = "0,00"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(149, 176)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 19)
        Me.Label39.TabIndex = 78143
        Me.Label39.Text = "Valor ICMS"
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(90, 176)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(57, 19)
        Me.Label40.TabIndex = 78142
        Me.Label40.Text = "% ICMS"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(296, 133)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(190, 13)
        Me.Label34.TabIndex = 78133
        Me.Label34.Text = "C.F.O.P (Código Fiscal da Operação)"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(7, 133)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(179, 13)
        Me.Label33.TabIndex = 78132
        Me.Label33.Text = "Situação Tributária para Operação"
        '
        'txtCST
        '
        Me.txtCST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCST.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCST.ArrowPersonalized = False
        Me.txtCST.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtCST.BackColor = System.Drawing.Color.Snow
        Me.txtCST.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCST.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCST.Location = New System.Drawing.Point(18, 149)
        Me.txtCST.MaxLength = 3
        Me.txtCST.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtCST.MEUDecimais = 2
        Me.txtCST.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCST.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCST.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCST.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCST.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCST.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.ValorXML
        Me.txtCST.Name = "txtCST"
        Me.txtCST.PassaFoco = Me.txtCFOP
        Me.txtCST.Size = New System.Drawing.Size(275, 25)
        Me.txtCST.SizeHeight = 25
        Me.txtCST.TabIndex = 78127
        Me.txtCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCST, resources.GetString("txtCST.ToolTip"))
        Me.txtCST.UF = Nothing
        Me.txtCST.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCST.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtCST.WaterMarkText = "Obrigatório (Situação Tributária)"
        '
        'txtxObs
        '
        Me.txtxObs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtxObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtxObs.ArrowPersonalized = False
        Me.txtxObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtxObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtxObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtxObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtxObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtxObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtxObs.Location = New System.Drawing.Point(10, 24)
        Me.txtxObs.MaxLength = 888888
        Me.txtxObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtxObs.MEUDecimais = 2
        Me.txtxObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtxObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtxObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtxObs.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtxObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtxObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Endereço
        Me.txtxObs.Multiline = True
        Me.txtxObs.Name = "txtxObs"
        Me.txtxObs.PassaFoco = Me.txtCST
        Me.txtxObs.Size = New System.Drawing.Size(609, 99)
        Me.txtxObs.SizeHeight = 25
        Me.txtxObs.TabIndex = 78126
        Me.ToolTip1.SetToolTip(Me.txtxObs, resources.GetString("txtxObs.ToolTip"))
        Me.txtxObs.UF = Nothing
        Me.txtxObs.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtxObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtxObs.WaterMarkText = "Observações do Documento."
        '
        'NsGroupBox6
        '
        Me.NsGroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox6.Controls.Add(Me.dgDocumentos)
        Me.NsGroupBox6.Controls.Add(Me.Label49)
        Me.NsGroupBox6.Controls.Add(Me.PictureBox10)
        Me.NsGroupBox6.Controls.Add(Me.Label31)
        Me.NsGroupBox6.Controls.Add(Me.cboTpDocRef)
        Me.NsGroupBox6.Controls.Add(Me.lblInfDoc)
        Me.NsGroupBox6.Controls.Add(Me.SolarUIButtonRodape7)
        Me.NsGroupBox6.Controls.Add(Me.Label30)
        Me.NsGroupBox6.Controls.Add(Me.txtDocumento)
        Me.NsGroupBox6.Controls.Add(Me.Label29)
        Me.NsGroupBox6.Controls.Add(Me.cbotpDoc)
        Me.NsGroupBox6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox6.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox6.Location = New System.Drawing.Point(3, 404)
        Me.NsGroupBox6.Name = "NsGroupBox6"
        Me.NsGroupBox6.Size = New System.Drawing.Size(581, 210)
        Me.NsGroupBox6.TabIndex = 78114
        Me.NsGroupBox6.TabStop = False
        Me.NsGroupBox6.Text = "2-) Documentos da Carga "
        '
        'dgDocumentos
        '
        Me.dgDocumentos.AllowUserToAddRows = False
        Me.dgDocumentos.AllowUserToDeleteRows = False
        Me.dgDocumentos.AllowUserToResizeRows = False
        Me.dgDocumentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dgDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDocumentos.ColumnHeadersHeight = 31
        Me.dgDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RemoveDocumento, Me.documento, Me.TpDoc, Me.Modelo})
        Me.dgDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDocumentos.EnableHeadersVisualStyles = False
        Me.dgDocumentos.GridColor = System.Drawing.Color.White
        Me.dgDocumentos.Location = New System.Drawing.Point(6, 92)
        Me.dgDocumentos.MultiSelect = False
        Me.dgDocumentos.Name = "dgDocumentos"
        Me.dgDocumentos.ReadOnly = True
        Me.dgDocumentos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocumentos.Size = New System.Drawing.Size(569, 113)
        Me.dgDocumentos.TabIndex = 78130
        Me.ToolTip1.SetToolTip(Me.dgDocumentos, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'RemoveDocumento
        '
        Me.RemoveDocumento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RemoveDocumento.DataPropertyName = "RemoveDocumento"
        Me.RemoveDocumento.HeaderText = "#"
        Me.RemoveDocumento.Image = CType(resources.GetObject("RemoveDocumento.Image"), System.Drawing.Image)
        Me.RemoveDocumento.Name = "RemoveDocumento"
        Me.RemoveDocumento.ReadOnly = True
        Me.RemoveDocumento.Width = 22
        '
        'documento
        '
        Me.documento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.documento.DataPropertyName = "documento"
        Me.documento.HeaderText = "Documento"
        Me.documento.Name = "documento"
        Me.documento.ReadOnly = True
        '
        'TpDoc
        '
        Me.TpDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TpDoc.DataPropertyName = "TpDoc"
        Me.TpDoc.HeaderText = "Tipo"
        Me.TpDoc.Name = "TpDoc"
        Me.TpDoc.ReadOnly = True
        Me.TpDoc.Width = 90
        '
        'Modelo
        '
        Me.Modelo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Modelo.DataPropertyName = "Modelo"
        Me.Modelo.HeaderText = "Modelo"
        Me.Modelo.Name = "Modelo"
        Me.Modelo.ReadOnly = True
        Me.Modelo.Width = 70
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Red
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label49.Location = New System.Drawing.Point(37, 58)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(4, 26)
        Me.Label49.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label49, "Campo de preenchimento Obrigatório")
        '
        'PictureBox10
        '
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(295, 28)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(31, 28)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 78135
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(440, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 13)
        Me.Label31.TabIndex = 78133
        Me.Label31.Text = "Tipo"
        '
        'lblInfDoc
        '
        Me.lblInfDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfDoc.Font = New System.Drawing.Font("Segoe UI Semibold", 19.25!)
        Me.lblInfDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInfDoc.Location = New System.Drawing.Point(90, 162)
        Me.lblInfDoc.Name = "lblInfDoc"
        Me.lblInfDoc.Size = New System.Drawing.Size(385, 0)
        Me.lblInfDoc.TabIndex = 78132
        Me.lblInfDoc.Text = "Sem Documento Informado"
        Me.lblInfDoc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblInfDoc, "A informação documentos vinculados ao CT-e é condicionada à escolha do Tipo do CT" &
        "-e")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(3, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(195, 13)
        Me.Label30.TabIndex = 78129
        Me.Label30.Text = "Identificação numeral do Documento"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(329, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 13)
        Me.Label29.TabIndex = 78126
        Me.Label29.Text = "Documento"
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox4.Controls.Add(Me.Label54)
        Me.NsGroupBox4.Controls.Add(Me.txtPlaca)
        Me.NsGroupBox4.Controls.Add(Me.picCalc1)
        Me.NsGroupBox4.Controls.Add(Me.Label46)
        Me.NsGroupBox4.Controls.Add(Me.Label27)
        Me.NsGroupBox4.Controls.Add(Me.cboUC)
        Me.NsGroupBox4.Controls.Add(Me.txtBase)
        Me.NsGroupBox4.Controls.Add(Me.Label26)
        Me.NsGroupBox4.Controls.Add(Me.txtvTPrest)
        Me.NsGroupBox4.Controls.Add(Me.Label25)
        Me.NsGroupBox4.Controls.Add(Me.NsGroupBox5)
        Me.NsGroupBox4.Controls.Add(Me.btnSplit1)
        Me.NsGroupBox4.Controls.Add(Me.pnPP)
        Me.NsGroupBox4.Controls.Add(Me.pnOCC)
        Me.NsGroupBox4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(586, 103)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(630, 284)
        Me.NsGroupBox4.TabIndex = 78113
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "3-) Dados da Carga e Valores (Informar dados da Carga e Valores da Prestação de Se" &
    "rviço.)"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(316, 239)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(72, 13)
        Me.Label54.TabIndex = 78312
        Me.Label54.Text = "Placa Veículo"
        '
        'txtPlaca
        '
        Me.txtPlaca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPlaca.ArrowPersonalized = False
        Me.txtPlaca.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtPlaca.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPlaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPlaca.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtPlaca.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtPlaca.Location = New System.Drawing.Point(319, 254)
        Me.txtPlaca.MaxLength = 8
        Me.txtPlaca.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtPlaca.MEUDecimais = 4
        Me.txtPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPlaca.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPlaca.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtPlaca.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtPlaca.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Endereço
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.PassaFoco = Me.txtxObs
        Me.txtPlaca.Size = New System.Drawing.Size(91, 27)
        Me.txtPlaca.SizeHeight = 25
        Me.txtPlaca.TabIndex = 78311
        Me.txtPlaca.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPlaca, "Placa do Veículo de Transporte " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este dado é OPCIONAL para o caso d" &
        "e necessitar ter um controle em paralelo pela placa do veículo." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EX: " &
        "KKK1234 (sem espaços nem caracteres)")
        Me.txtPlaca.UF = Nothing
        Me.txtPlaca.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPlaca.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtPlaca.WaterMarkText = "PLACA"
        '
        'picCalc1
        '
        Me.picCalc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc1.Image = My.Resources.Resources.calculadora32Vermelho
        Me.picCalc1.Location = New System.Drawing.Point(416, 243)
        Me.picCalc1.Name = "picCalc1"
        Me.picCalc1.Size = New System.Drawing.Size(43, 36)
        Me.picCalc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc1.TabIndex = 78310
        Me.picCalc1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc1, "Calculadora")
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.BackColor = System.Drawing.Color.Red
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label46.Location = New System.Drawing.Point(465, 252)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(4, 26)
        Me.Label46.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label46, "Campo de preenchimento Obrigatório")
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(104, 238)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 78135
        Me.Label27.Text = "Calcular sobre"
        '
        'cboUC
        '
        Me.cboUC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboUC.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUC.ArrowPersonalized = False
        Me.cboUC.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Border
        Me.cboUC.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboUC.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboUC.FormattingEnabled = True
        Me.cboUC.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUC.Items.AddRange(New Object() {"CARGA", "QUILO"})
        Me.cboUC.Location = New System.Drawing.Point(107, 253)
        Me.cboUC.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Lista
        Me.cboUC.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUC.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUC.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboUC.MEUWatermark = "Opcional"
        Me.cboUC.Name = "cboUC"
        Me.cboUC.PassaFoco = Me.txtxObs
        Me.cboUC.Size = New System.Drawing.Size(113, 28)
        Me.cboUC.SizeHeight = 27
        Me.cboUC.TabIndex = 78135
        Me.ToolTip1.SetToolTip(Me.cboUC, "informar o tipo de medida (Exemplos: PESO BRUTO, PESO DECLARADO, PESO CUBADO, PESO" &
        " AFORADO, PESO AFERIDO, PESO BASE DE CÁLCULO, LITRAGEM, CAIXAS e etc).")
        Me.cboUC.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUC.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.[False]
        Me.cboUC.WaterMarkText = "Opcional"
        '
        'txtBase
        '
        Me.txtBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBase.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBase.ArrowPersonalized = False
        Me.txtBase.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtBase.BackColor = System.Drawing.SystemColors.Window
        Me.txtBase.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBase.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtBase.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtBase.Location = New System.Drawing.Point(10, 254)
        Me.txtBase.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtBase.MEUDecimais = 4
        Me.txtBase.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBase.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBase.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtBase.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtBase.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtBase.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numérico
        Me.txtBase.Name = "txtBase"
        Me.txtBase.PassaFoco = Me.cboUC
        Me.txtBase.Size = New System.Drawing.Size(91, 27)
        Me.txtBase.SizeHeight = 25
        Me.txtBase.TabIndex = 78134
        Me.txtBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBase, "O Valo deste campo serve de base para o cálculo do valo da prestação" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e é uilizado com base n" &
        "a unidade informada para cálculo")
        Me.txtBase.UF = Nothing
        Me.txtBase.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtBase.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtBase.WaterMarkText = "Base"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(7, 238)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 78133
        Me.Label26.Text = "Valor Cálculo"
        '
        'txtvTPrest
        '
        Me.txtvTPrest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvTPrest.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvTPrest.ArrowPersonalized = False
        Me.txtvTPrest.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtvTPrest.BackColor = System.Drawing.Color.Snow
        Me.txtvTPrest.BorderColor = System.Drawing.Color.Red
        Me.txtvTPrest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvTPrest.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtvTPrest.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtvTPrest.Location = New System.Drawing.Point(476, 254)
        Me.txtvTPrest.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtvTPrest.MEUDecimais = 2
        Me.txtvTPrest.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvTPrest.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvTPrest.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtvTPrest.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtvTPrest.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtvTPrest.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numérico
        Me.txtvTPrest.Name = "txtvTPrest"
        Me.txtvTPrest.PassaFoco = Nothing
        Me.txtvTPrest.Size = New System.Drawing.Size(144, 27)
        Me.txtvTPrest.SizeHeight = 25
        Me.txtvTPrest.TabIndex = 78136
        Me.txtvTPrest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvTPrest, "informar o valor total da prestação de serviço (15 posições, sendo 13 inteiras e 2" &
        " decimais podendo conter zeros quando o CT-e for complemento de ICMS).")
        Me.txtvTPrest.UF = Nothing
        Me.txtvTPrest.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtvTPrest.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtvTPrest.WaterMarkText = "Obrigatório"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(519, 238)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(101, 13)
        Me.Label25.TabIndex = 78131
        Me.Label25.Text = "Valor da Prestação"
        '
        'NsGroupBox5
        '
        Me.NsGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox5.Controls.Add(Me.Label52)
        Me.NsGroupBox5.Controls.Add(Me.Label50)
        Me.NsGroupBox5.Controls.Add(Me.lblInfq)
        Me.NsGroupBox5.Controls.Add(Me.SolarUIButtonRodape6)
        Me.NsGroupBox5.Controls.Add(Me.gridInfQ)
        Me.NsGroupBox5.Controls.Add(Me.txtqCarga)
        Me.NsGroupBox5.Controls.Add(Me.Label22)
        Me.NsGroupBox5.Controls.Add(Me.cboTpMed)
        Me.NsGroupBox5.Controls.Add(Me.Label21)
        Me.NsGroupBox5.Controls.Add(Me.cbocUnid)
        Me.NsGroupBox5.Controls.Add(Me.Label23)
        Me.NsGroupBox5.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox5.Location = New System.Drawing.Point(4, 86)
        Me.NsGroupBox5.Name = "NsGroupBox5"
        Me.NsGroupBox5.Size = New System.Drawing.Size(621, 150)
        Me.NsGroupBox5.TabIndex = 78130
        Me.NsGroupBox5.TabStop = False
        Me.NsGroupBox5.Text = "Informação da Carga"
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.Red
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label52.Location = New System.Drawing.Point(6, 76)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(4, 69)
        Me.Label52.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label52, "Campo de preenchimento Obrigatório")
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.BackColor = System.Drawing.Color.Red
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label50.Location = New System.Drawing.Point(501, 46)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(4, 26)
        Me.Label50.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label50, "Campo de preenchimento Obrigatório")
        '
        'lblInfq
        '
        Me.lblInfq.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfq.Font = New System.Drawing.Font("Segoe UI Semibold", 19.25!)
        Me.lblInfq.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblInfq.Location = New System.Drawing.Point(52, 107)
        Me.lblInfq.Name = "lblInfq"
        Me.lblInfq.Size = New System.Drawing.Size(522, 39)
        Me.lblInfq.TabIndex = 78131
        Me.lblInfq.Text = "Sem Carga Informada"
        Me.lblInfq.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblInfq, "A informação da carga é Obrigatória para Emissão de um CT-e")
        '
        'SolarUIButtonRodape6
        '
        Me.SolarUIButtonRodape6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape6.AutoSize = True
        Me.SolarUIButtonRodape6.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape6.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape6.Image = CType(resources.GetObject("SolarUIButtonRodape6.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape6.Location = New System.Drawing.Point(590, 3)
        Me.SolarUIButtonRodape6.Name = "SolarUIButtonRodape6"
        Me.SolarUIButtonRodape6.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape6.TabIndex = 78128
        Me.SolarUIButtonRodape6.UseVisualStyleBackColor = False
        '
        'gridInfQ
        '
        Me.gridInfQ.AllowUserToAddRows = False
        Me.gridInfQ.AllowUserToDeleteRows = False
        Me.gridInfQ.AllowUserToResizeRows = False
        Me.gridInfQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridInfQ.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridInfQ.BackgroundColor = System.Drawing.Color.White
        Me.gridInfQ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridInfQ.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInfQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gridInfQ.ColumnHeadersHeight = 31
        Me.gridInfQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RemoveCarga, Me.cUnid, Me.tpMed, Me.qCarga})
        Me.gridInfQ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.gridInfQ.EnableHeadersVisualStyles = False
        Me.gridInfQ.GridColor = System.Drawing.Color.White
        Me.gridInfQ.Location = New System.Drawing.Point(16, 75)
        Me.gridInfQ.MultiSelect = False
        Me.gridInfQ.Name = "gridInfQ"
        Me.gridInfQ.ReadOnly = True
        Me.gridInfQ.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridInfQ.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.gridInfQ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridInfQ.Size = New System.Drawing.Size(602, 71)
        Me.gridInfQ.TabIndex = 78127
        Me.ToolTip1.SetToolTip(Me.gridInfQ, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'RemoveCarga
        '
        Me.RemoveCarga.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RemoveCarga.DataPropertyName = "RemoveCarga"
        Me.RemoveCarga.HeaderText = "#"
        Me.RemoveCarga.Image = CType(resources.GetObject("RemoveCarga.Image"), System.Drawing.Image)
        Me.RemoveCarga.Name = "RemoveCarga"
        Me.RemoveCarga.ReadOnly = True
        Me.RemoveCarga.Width = 22
        '
        'cUnid
        '
        Me.cUnid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cUnid.DataPropertyName = "cUnid"
        Me.cUnid.HeaderText = "Unidade"
        Me.cUnid.Name = "cUnid"
        Me.cUnid.ReadOnly = True
        '
        'tpMed
        '
        Me.tpMed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.tpMed.DataPropertyName = "tpMed"
        Me.tpMed.HeaderText = "Tipo"
        Me.tpMed.Name = "tpMed"
        Me.tpMed.ReadOnly = True
        '
        'qCarga
        '
        Me.qCarga.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.qCarga.DataPropertyName = "qCarga"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "n4"
        Me.qCarga.DefaultCellStyle = DataGridViewCellStyle10
        Me.qCarga.HeaderText = "Quantidade"
        Me.qCarga.Name = "qCarga"
        Me.qCarga.ReadOnly = True
        '
        'txtqCarga
        '
        Me.txtqCarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtqCarga.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtqCarga.ArrowPersonalized = False
        Me.txtqCarga.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtqCarga.BackColor = System.Drawing.SystemColors.Window
        Me.txtqCarga.BorderColor = System.Drawing.Color.Red
        Me.txtqCarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtqCarga.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtqCarga.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtqCarga.Location = New System.Drawing.Point(511, 46)
        Me.txtqCarga.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtqCarga.MEUDecimais = 4
        Me.txtqCarga.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtqCarga.MEULostFocusColor = System.Drawing.Color.White
        Me.txtqCarga.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtqCarga.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtqCarga.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtqCarga.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numérico
        Me.txtqCarga.Name = "txtqCarga"
        Me.txtqCarga.PassaFoco = Me.txtBase
        Me.txtqCarga.Size = New System.Drawing.Size(104, 27)
        Me.txtqCarga.SizeHeight = 25
        Me.txtqCarga.TabIndex = 78126
        Me.txtqCarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtqCarga, "informar a quantidade (15 posições, sendo 11 inteiras e 4 decimais).")
        Me.txtqCarga.UF = Nothing
        Me.txtqCarga.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtqCarga.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtqCarga.WaterMarkText = "Quantidade"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(128, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 13)
        Me.Label22.TabIndex = 78114
        Me.Label22.Text = "Tipo de Medida"
        '
        'cboTpMed
        '
        Me.cboTpMed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTpMed.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTpMed.ArrowPersonalized = False
        Me.cboTpMed.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Border
        Me.cboTpMed.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTpMed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTpMed.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboTpMed.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboTpMed.FormattingEnabled = True
        Me.cboTpMed.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTpMed.Items.AddRange(New Object() {"PESO BRUTO", "PESO DECLARADO", "PESO CUBADO", "PESO AFORADO", "PESO AFERIDO", "PESO BASE DE CÁLCULO", "LITRAGEM", "CAIXAS "})
        Me.cboTpMed.Location = New System.Drawing.Point(131, 45)
        Me.cboTpMed.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Lista
        Me.cboTpMed.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTpMed.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTpMed.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboTpMed.MEUWatermark = "Opcional"
        Me.cboTpMed.Name = "cboTpMed"
        Me.cboTpMed.PassaFoco = Me.txtqCarga
        Me.cboTpMed.Size = New System.Drawing.Size(364, 28)
        Me.cboTpMed.SizeHeight = 27
        Me.cboTpMed.TabIndex = 78125
        Me.ToolTip1.SetToolTip(Me.cboTpMed, "informar o tipo de medida (Exemplos: PESO BRUTO, PESO DECLARADO, PESO CUBADO, PESO" &
        " AFORADO, PESO AFERIDO, PESO BASE DE CÁLCULO, LITRAGEM, CAIXAS e etc).")
        Me.cboTpMed.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTpMed.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.[False]
        Me.cboTpMed.WaterMarkText = "Opcional"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(3, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(107, 13)
        Me.Label21.TabIndex = 78112
        Me.Label21.Text = "Código da Unidade"
        '
        'cbocUnid
        '
        Me.cbocUnid.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbocUnid.ArrowPersonalized = False
        Me.cbocUnid.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Border
        Me.cbocUnid.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbocUnid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocUnid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cbocUnid.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cbocUnid.FormattingEnabled = True
        Me.cbocUnid.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbocUnid.Items.AddRange(New Object() {"00 - M3", "01 - KG", "02 - TON", "03 - UNIDADE", "04 - LITROS", "05 - MMBTU"})
        Me.cbocUnid.Location = New System.Drawing.Point(6, 45)
        Me.cbocUnid.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Lista
        Me.cbocUnid.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbocUnid.MEULostFocusColor = System.Drawing.Color.White
        Me.cbocUnid.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cbocUnid.MEUWatermark = "Opcional"
        Me.cbocUnid.Name = "cbocUnid"
        Me.cbocUnid.PassaFoco = Me.cboTpMed
        Me.cbocUnid.Size = New System.Drawing.Size(119, 28)
        Me.cbocUnid.SizeHeight = 27
        Me.cbocUnid.TabIndex = 78124
        Me.ToolTip1.SetToolTip(Me.cbocUnid, "Código da Unidade de Medida")
        Me.cbocUnid.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbocUnid.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.[False]
        Me.cbocUnid.WaterMarkText = "Opcional"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(549, 29)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 78115
        Me.Label23.Text = "Quantidade"
        '
        'btnSplit1
        '
        Me.btnSplit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSplit1.AutoSize = True
        Me.btnSplit1.BackColor = System.Drawing.Color.LightGray
        Me.btnSplit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSplit1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSplit1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnSplit1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnSplit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSplit1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSplit1.ForeColor = System.Drawing.Color.Black
        Me.btnSplit1.Image = CType(resources.GetObject("btnSplit1.Image"), System.Drawing.Image)
        Me.btnSplit1.Location = New System.Drawing.Point(600, 55)
        Me.btnSplit1.Name = "btnSplit1"
        Me.btnSplit1.Size = New System.Drawing.Size(25, 25)
        Me.btnSplit1.TabIndex = 78129
        Me.btnSplit1.Tag = "f"
        Me.ToolTip1.SetToolTip(Me.btnSplit1, "Ver Mais")
        Me.btnSplit1.UseVisualStyleBackColor = False
        '
        'pnPP
        '
        Me.pnPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnPP.BackColor = System.Drawing.Color.White
        Me.pnPP.Controls.Add(Me.Label45)
        Me.pnPP.Controls.Add(Me.txtvCarga)
        Me.pnPP.Controls.Add(Me.Label24)
        Me.pnPP.Controls.Add(Me.txtProdutoP)
        Me.pnPP.Controls.Add(Me.Label19)
        Me.pnPP.Location = New System.Drawing.Point(4, 36)
        Me.pnPP.Name = "pnPP"
        Me.pnPP.Size = New System.Drawing.Size(594, 49)
        Me.pnPP.TabIndex = 78128
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Red
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label45.Location = New System.Drawing.Point(4, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(4, 26)
        Me.Label45.TabIndex = 78302
        Me.ToolTip1.SetToolTip(Me.Label45, "Campo de preenchimento Obrigatório")
        '
        'txtvCarga
        '
        Me.txtvCarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtvCarga.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtvCarga.ArrowPersonalized = False
        Me.txtvCarga.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtvCarga.BackColor = System.Drawing.Color.Snow
        Me.txtvCarga.BorderColor = System.Drawing.Color.Red
        Me.txtvCarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvCarga.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtvCarga.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtvCarga.Location = New System.Drawing.Point(471, 17)
        Me.txtvCarga.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtvCarga.MEUDecimais = 4
        Me.txtvCarga.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvCarga.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvCarga.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtvCarga.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtvCarga.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtvCarga.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numérico
        Me.txtvCarga.Name = "txtvCarga"
        Me.txtvCarga.PassaFoco = Me.cbocUnid
        Me.txtvCarga.Size = New System.Drawing.Size(119, 27)
        Me.txtvCarga.SizeHeight = 25
        Me.txtvCarga.TabIndex = 78128
        Me.txtvCarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvCarga, "informar o valor total da carga (15 posições, sendo 13 inteiras e 2 decimais).")
        Me.txtvCarga.UF = Nothing
        Me.txtvCarga.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtvCarga.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtvCarga.WaterMarkText = "Obrigatório"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(509, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 78127
        Me.Label24.Text = "Valor da Carga"
        '
        'txtProdutoP
        '
        Me.txtProdutoP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProdutoP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtProdutoP.ArrowPersonalized = False
        Me.txtProdutoP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Border
        Me.txtProdutoP.BackColor = System.Drawing.Color.Snow
        Me.txtProdutoP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtProdutoP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdutoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdutoP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProdutoP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtProdutoP.Location = New System.Drawing.Point(14, 19)
        Me.txtProdutoP.MaxLength = 60
        Me.txtProdutoP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
        Me.txtProdutoP.MEUDecimais = 2
        Me.txtProdutoP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtProdutoP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtProdutoP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtProdutoP.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtProdutoP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtProdutoP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Endereço
        Me.txtProdutoP.Name = "txtProdutoP"
        Me.txtProdutoP.PassaFoco = Me.txtvCarga
        Me.txtProdutoP.Size = New System.Drawing.Size(451, 25)
        Me.txtProdutoP.SizeHeight = 25
        Me.txtProdutoP.TabIndex = 78122
        Me.ToolTip1.SetToolTip(Me.txtProdutoP, "Informe a Descrição do Produto Predominante que será transportado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e" &
        " no campo da direita coloque o valor da soma das notas transportadas")
        Me.txtProdutoP.UF = Nothing
        Me.txtProdutoP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtProdutoP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.[True]
        Me.txtProdutoP.WaterMarkText = "DIGITE AQUI O PRODUTO PREDOMINANTE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Navy
    End Sub
End Class
