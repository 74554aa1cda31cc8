Partial Class frmMDFe
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDFe))
        Me.txtinfCpl.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtinfCpl.BackColor = System.Drawing.SystemColors.Window
        Me.txtinfCpl.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtinfCpl.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinfCpl.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtinfCpl.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtinfCpl.Location = New System.Drawing.Point(7, 3)
        Me.txtinfCpl.MaxLength = 888888
        Me.txtinfCpl.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtinfCpl.MEUDecimais = 2
        Me.txtinfCpl.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtinfCpl.MEULostFocusColor = System.Drawing.Color.White
        Me.txtinfCpl.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtinfCpl.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtinfCpl.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtinfCpl.MEUTipodeCampo = CType(8, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtinfCpl.Multiline = True
        Me.txtinfCpl.Name = "txtinfCpl"
        Me.txtinfCpl.PassaFoco = Me.txtinfAdFisco
        Me.txtinfCpl.Size = New System.Drawing.Size(265, 98)
        Me.txtinfCpl.SizeHeight = 25
        Me.txtinfCpl.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtinfCpl, "informar as Informações complementares de interesse do Contribuinte")
        Me.txtinfCpl.UF = Nothing
        Me.txtinfCpl.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtinfCpl.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtinfCpl.WaterMarkText = "Interesse do Contribuinte."
        '
        'lblNNFe
        '
        Me.lblNNFe.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblNNFe.Location = New System.Drawing.Point(345, 57)
        Me.lblNNFe.Name = "lblNNFe"
        Me.lblNNFe.Size = New System.Drawing.Size(124, 26)
        Me.lblNNFe.TabIndex = 78155
        Me.lblNNFe.Text = "Nº de NF-e's : 0"
        Me.lblNNFe.Visible = False
        '
        'lblNCTes
        '
        Me.lblNCTes.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblNCTes.Location = New System.Drawing.Point(345, 38)
        Me.lblNCTes.Name = "lblNCTes"
        Me.lblNCTes.Size = New System.Drawing.Size(124, 26)
        Me.lblNCTes.TabIndex = 78154
        Me.lblNCTes.Text = "Nº CT-e's : 0"
        Me.lblNCTes.Visible = False
        '
        'SolarUIButtonRodape5
        '
        Me.SolarUIButtonRodape5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape5.AutoSize = True
        Me.SolarUIButtonRodape5.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape5.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape5.Image = Global.View.MDFe.My.Resources.Resources.zoom_tool
        Me.SolarUIButtonRodape5.Location = New System.Drawing.Point(541, 76)
        Me.SolarUIButtonRodape5.Name = "SolarUIButtonRodape5"
        Me.SolarUIButtonRodape5.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape5.TabIndex = 78185
        Me.SolarUIButtonRodape5.Tag = "A"
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape5, "Ampliar Imagem ")
        Me.SolarUIButtonRodape5.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(278, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(288, 98)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Apenas para Orientação quanto às CIDADES e SUAS DIVISAS")
        '
        'txtqCarga
        '
        Me.txtqCarga.ArrowColor = System.Drawing.Color.Red
        Me.txtqCarga.ArrowPersonalized = False
        Me.txtqCarga.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtqCarga.BackColor = System.Drawing.SystemColors.Window
        Me.txtqCarga.BorderColor = System.Drawing.Color.Red
        Me.txtqCarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtqCarga.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtqCarga.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtqCarga.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtqCarga.Location = New System.Drawing.Point(234, 578)
        Me.txtqCarga.MaxLength = 88888
        Me.txtqCarga.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtqCarga.MEUDecimais = 2
        Me.txtqCarga.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtqCarga.MEULostFocusColor = System.Drawing.Color.White
        Me.txtqCarga.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtqCarga.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtqCarga.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtqCarga.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtqCarga.Name = "txtqCarga"
        Me.txtqCarga.PassaFoco = Me.txtinfAdFisco
        Me.txtqCarga.Size = New System.Drawing.Size(104, 27)
        Me.txtqCarga.SizeHeight = 25
        Me.txtqCarga.TabIndex = 78156
        Me.txtqCarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtqCarga, "informar o Peso Bruto Total da Carga / Mercadoria Transportada da carga (15 posiç" & _
                "ões, sendo 11 inteiras e 4 decimais).")
        Me.txtqCarga.UF = Nothing
        Me.txtqCarga.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtqCarga.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtqCarga.WaterMarkText = "Opcional"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(231, 562)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 13)
        Me.Label29.TabIndex = 78157
        Me.Label29.Text = "Peso Bruto"
        '
        'txtvCarga
        '
        Me.txtvCarga.ArrowColor = System.Drawing.Color.Red
        Me.txtvCarga.ArrowPersonalized = False
        Me.txtvCarga.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtvCarga.BackColor = System.Drawing.SystemColors.Window
        Me.txtvCarga.BorderColor = System.Drawing.Color.Red
        Me.txtvCarga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvCarga.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvCarga.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtvCarga.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtvCarga.Location = New System.Drawing.Point(124, 578)
        Me.txtvCarga.MaxLength = 88888
        Me.txtvCarga.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtvCarga.MEUDecimais = 2
        Me.txtvCarga.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvCarga.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvCarga.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtvCarga.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtvCarga.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtvCarga.MEUTipodeCampo = CType(5, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtvCarga.Name = "txtvCarga"
        Me.txtvCarga.PassaFoco = Me.txtqCarga
        Me.txtvCarga.Size = New System.Drawing.Size(104, 27)
        Me.txtvCarga.SizeHeight = 25
        Me.txtvCarga.TabIndex = 78152
        Me.txtvCarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvCarga, "informar o Valor Total da carga (15 posições, sendo 13 inteiras e 2 decimais).")
        Me.txtvCarga.UF = Nothing
        Me.txtvCarga.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvCarga.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtvCarga.WaterMarkText = "Opcional"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(121, 562)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 13)
        Me.Label28.TabIndex = 78153
        Me.Label28.Text = "Valor Total/Carga"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(10, 561)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 13)
        Me.Label27.TabIndex = 78146
        Me.Label27.Text = "Unidade de Medida"
        '
        'cbocUnid
        '
        Me.cbocUnid.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbocUnid.ArrowPersonalized = False
        Me.cbocUnid.ArrowStyle = CType(Solar.Core.SolarComboBox_.enumArrowStyle.Off, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cbocUnid.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbocUnid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocUnid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cbocUnid.FontSize = CType(3, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cbocUnid.FormattingEnabled = True
        Me.cbocUnid.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbocUnid.Items.AddRange(New Object() {"01 – KG", "02 - TON"})
        Me.cbocUnid.Location = New System.Drawing.Point(13, 578)
        Me.cbocUnid.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cbocUnid.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbocUnid.MEULostFocusColor = System.Drawing.Color.White
        Me.cbocUnid.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cbocUnid.MEUWatermark = "Opcional"
        Me.cbocUnid.Name = "cbocUnid"
        Me.cbocUnid.PassaFoco = Me.txtcapKG
        Me.cbocUnid.Size = New System.Drawing.Size(105, 28)
        Me.cbocUnid.SizeHeight = 27
        Me.cbocUnid.TabIndex = 78145
        Me.ToolTip1.SetToolTip(Me.cbocUnid, "informar o Código da unidade de medida do Peso Bruto da Carga / Mercadoria Transp" & _
                "ortada. 01 – KG; 02 - TON;")
        Me.cbocUnid.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbocUnid.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cbocUnid.WaterMarkText = "Opcional"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(5, 317)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label38)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtCprop)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboUFPlaca)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtplaca)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SolarUIButtonRodape1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbotpRodado)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboTpCarroceria)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cbotpProp)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label20)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboPropriedade)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label19)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtcapKG)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtRNTRC_Prop)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label18)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtcapM3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label14)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txttara)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label15)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtcInt)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtRENAVAM)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label16)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ShapeContainer3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.NsLabel5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.NsLabel6)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SolarUIButtonRodape7)
        Me.SplitContainer2.Panel2.Controls.Add(Me.SolarUIButtonRodape6)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtCpf_CnpjCS)
        Me.SplitContainer2.Panel2.Controls.Add(Me.SolarUIButtonRodape3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtnApol)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtinfSeg_CNPJ)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label25)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label24)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtCNPJ_CPF_Seguro)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label23)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cborespSeg)
        Me.SplitContainer2.Panel2.Controls.Add(Me.txtCMoto)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label21)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label22)
        Me.SplitContainer2.Panel2.Controls.Add(Me.SolarUIButtonRodape2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ShapeContainer2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.NsLabel7)
        Me.SplitContainer2.Panel2.Controls.Add(Me.NsLabel8)
        Me.SplitContainer2.Size = New System.Drawing.Size(1206, 212)
        Me.SplitContainer2.SplitterDistance = 648
        Me.SplitContainer2.TabIndex = 78132
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(467, 135)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(146, 22)
        Me.Label38.TabIndex = 78171
        Me.Label38.Text = "Regras passe o mouse"
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        '
        'cboUFPlaca
        '
        Me.cboUFPlaca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboUFPlaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboUFPlaca.ArrowPersonalized = False
        Me.cboUFPlaca.ArrowStyle = CType(Solar.Core.SolarComboBox_.enumArrowStyle.Off, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboUFPlaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboUFPlaca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUFPlaca.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboUFPlaca.FontSize = CType(3, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboUFPlaca.FormattingEnabled = True
        Me.cboUFPlaca.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboUFPlaca.Items.AddRange(New Object() {"", "AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.cboUFPlaca.Location = New System.Drawing.Point(10, 45)
        Me.cboUFPlaca.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboUFPlaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboUFPlaca.MEULostFocusColor = System.Drawing.Color.White
        Me.cboUFPlaca.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboUFPlaca.MEUWatermark = "Opcional"
        Me.cboUFPlaca.Name = "cboUFPlaca"
        Me.cboUFPlaca.PassaFoco = Me.txtplaca
        Me.cboUFPlaca.Size = New System.Drawing.Size(56, 28)
        Me.cboUFPlaca.SizeHeight = 27
        Me.cboUFPlaca.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboUFPlaca, "UF Placa do Veículo Tração")
        Me.cboUFPlaca.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboUFPlaca.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboUFPlaca.WaterMarkText = "Opcional"
        '
        'txtplaca
        '
        Me.txtplaca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtplaca.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtplaca.ArrowPersonalized = False
        Me.txtplaca.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtplaca.BackColor = System.Drawing.SystemColors.Window
        Me.txtplaca.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtplaca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtplaca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtplaca.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtplaca.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtplaca.Location = New System.Drawing.Point(72, 45)
        Me.txtplaca.MaxLength = 7
        Me.txtplaca.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtplaca.MEUDecimais = 2
        Me.txtplaca.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtplaca.MEULostFocusColor = System.Drawing.Color.White
        Me.txtplaca.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtplaca.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.txtplaca.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtplaca.MEUTipodeCampo = CType(8, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtplaca.Name = "txtplaca"
        Me.txtplaca.PassaFoco = Me.cbotpRodado
        Me.txtplaca.Size = New System.Drawing.Size(83, 27)
        Me.txtplaca.SizeHeight = 25
        Me.txtplaca.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtplaca, resources.GetString("txtplaca.ToolTip"))
        Me.txtplaca.UF = Nothing
        Me.txtplaca.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtplaca.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtplaca.WaterMarkText = "Placa"
        '
        'cbotpRodado
        '
        Me.cbotpRodado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbotpRodado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotpRodado.ArrowPersonalized = False
        Me.cbotpRodado.ArrowStyle = CType(Solar.Core.SolarComboBox_.enumArrowStyle.Off, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cbotpRodado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotpRodado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotpRodado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cbotpRodado.FontSize = CType(3, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cbotpRodado.FormattingEnabled = True
        Me.cbotpRodado.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotpRodado.Items.AddRange(New Object() {"", "01 - Truck", "02 - Toco", "03 - Cavalo Mecânico", "04 - VAN", "05 - Utilitário", "06 - Outros"})
        Me.cbotpRodado.Location = New System.Drawing.Point(161, 45)
        Me.cbotpRodado.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cbotpRodado.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotpRodado.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotpRodado.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cbotpRodado.MEUWatermark = "Opcional"
        Me.cbotpRodado.Name = "cbotpRodado"
        Me.cbotpRodado.PassaFoco = Me.cboTpCarroceria
        Me.cbotpRodado.Size = New System.Drawing.Size(174, 28)
        Me.cbotpRodado.SizeHeight = 27
        Me.cbotpRodado.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbotpRodado, "Tipo do Rodado")
        Me.cbotpRodado.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotpRodado.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cbotpRodado.WaterMarkText = "Opcional"
        '
        'cboTpCarroceria
        '
        Me.cboTpCarroceria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTpCarroceria.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTpCarroceria.ArrowPersonalized = False
        Me.cboTpCarroceria.ArrowStyle = CType(Solar.Core.SolarComboBox_.enumArrowStyle.Off, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboTpCarroceria.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTpCarroceria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTpCarroceria.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboTpCarroceria.FontSize = CType(3, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboTpCarroceria.FormattingEnabled = True
        Me.cboTpCarroceria.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTpCarroceria.Items.AddRange(New Object() {"", "00 - Não aplicável", "01 - Aberta", "02 - Fechada/Baú", "03 - Granelera", "04 - Porta Container", "05 - Sider"})
        Me.cboTpCarroceria.Location = New System.Drawing.Point(341, 45)
        Me.cboTpCarroceria.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboTpCarroceria.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTpCarroceria.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTpCarroceria.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboTpCarroceria.MEUWatermark = "Opcional"
        Me.cboTpCarroceria.Name = "cboTpCarroceria"
        Me.cboTpCarroceria.PassaFoco = Me.txtcapKG
        Me.cboTpCarroceria.Size = New System.Drawing.Size(203, 28)
        Me.cboTpCarroceria.SizeHeight = 27
        Me.cboTpCarroceria.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboTpCarroceria, "Tipo de Carroceria")
        Me.cboTpCarroceria.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTpCarroceria.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboTpCarroceria.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 78139
        Me.Label2.Text = "UF"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = Global.View.MDFe.My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(340, 141)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape1.TabIndex = 78169
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "Novo Cadastro")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(69, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 78141
        Me.Label3.Text = "Placa"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(158, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 13)
        Me.Label7.TabIndex = 78142
        Me.Label7.Text = "Tipo do Rodado"
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(338, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 78144
        Me.Label8.Text = "Tipo de Carroceria"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(546, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 78146
        Me.Label12.Text = "Propriedade"
        Me.Label12.Visible = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(467, 157)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 13)
        Me.Label20.TabIndex = 78163
        Me.Label20.Text = "Tipo do transportador"
        '
        'cboPropriedade
        '
        Me.cboPropriedade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPropriedade.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPropriedade.ArrowPersonalized = False
        Me.cboPropriedade.ArrowStyle = CType(Solar.Core.SolarComboBox_.enumArrowStyle.Off, Solar.Core.SolarComboBox_.enumArrowStyle)
        Me.cboPropriedade.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPropriedade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropriedade.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboPropriedade.FontSize = CType(3, Solar.Core.SolarComboBox_.MetroTextBoxSize)
        Me.cboPropriedade.FormattingEnabled = True
        Me.cboPropriedade.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPropriedade.Items.AddRange(New Object() {"", "Próprio", "Terceiro"})
        Me.cboPropriedade.Location = New System.Drawing.Point(549, 45)
        Me.cboPropriedade.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarComboBox_.BloqueiaDigitacao)
        Me.cboPropriedade.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPropriedade.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPropriedade.MEUPassaFoco = CType(0, Solar.Core.SimNao)
        Me.cboPropriedade.MEUWatermark = "Opcional"
        Me.cboPropriedade.Name = "cboPropriedade"
        Me.cboPropriedade.PassaFoco = Me.txtcapKG
        Me.cboPropriedade.Size = New System.Drawing.Size(86, 28)
        Me.cboPropriedade.SizeHeight = 27
        Me.cboPropriedade.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cboPropriedade, "Tipo de Carroceria")
        Me.cboPropriedade.Visible = False
        Me.cboPropriedade.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPropriedade.WaterMarkOption = CType(0, Solar.Core.SolarComboBox_.WaterMarkOP)
        Me.cboPropriedade.WaterMarkText = "Opcional"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(368, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 13)
        Me.Label19.TabIndex = 78162
        Me.Label19.Text = "RNTRC"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(7, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 78149
        Me.Label13.Text = "Cap. (KG)"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(7, 157)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(121, 13)
        Me.Label18.TabIndex = 78160
        Me.Label18.Text = "Dados do Proprietário"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(96, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 78151
        Me.Label14.Text = "Cap. (M3)"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(385, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 78157
        Me.Label17.Text = "Código Interno"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(185, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 78153
        Me.Label15.Text = "Tara"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(274, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 78155
        Me.Label16.Text = "Renavam"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape7, Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(646, 210)
        Me.ShapeContainer3.TabIndex = 78170
        Me.ShapeContainer3.TabStop = False
        '
        'NsLabel5
        '
        Me.NsLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel5.ForeColor = System.Drawing.Color.Navy
        Me.NsLabel5.Location = New System.Drawing.Point(4, 8)
        Me.NsLabel5.Name = "NsLabel5"
        Me.NsLabel5.Size = New System.Drawing.Size(219, 19)
        Me.NsLabel5.TabIndex = 1
        Me.NsLabel5.Text = "*Veículo Tração"
        '
        'NsLabel6
        '
        Me.NsLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel6.ForeColor = System.Drawing.Color.Navy
        Me.NsLabel6.Location = New System.Drawing.Point(10, 128)
        Me.NsLabel6.Name = "NsLabel6"
        Me.NsLabel6.Size = New System.Drawing.Size(219, 26)
        Me.NsLabel6.TabIndex = 78158
        Me.NsLabel6.Text = "*Proprietário do Veículo"
        '
        'SolarUIButtonRodape7
        '
        Me.SolarUIButtonRodape7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape7.AutoSize = True
        Me.SolarUIButtonRodape7.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape7.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape7.Image = Global.View.MDFe.My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape7.Location = New System.Drawing.Point(521, 54)
        Me.SolarUIButtonRodape7.Name = "SolarUIButtonRodape7"
        Me.SolarUIButtonRodape7.Size = New System.Drawing.Size(24, 27)
        Me.SolarUIButtonRodape7.TabIndex = 111128
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape7, "Novo Cadastro")
        Me.SolarUIButtonRodape7.UseVisualStyleBackColor = False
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
        Me.SolarUIButtonRodape6.Image = Global.View.MDFe.My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape6.Location = New System.Drawing.Point(491, 54)
        Me.SolarUIButtonRodape6.Name = "SolarUIButtonRodape6"
        Me.SolarUIButtonRodape6.Size = New System.Drawing.Size(24, 27)
        Me.SolarUIButtonRodape6.TabIndex = 111127
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape6, "Novo Cadastro")
        Me.SolarUIButtonRodape6.UseVisualStyleBackColor = False
        '
        'txtCpf_CnpjCS
        '
        Me.txtCpf_CnpjCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCpf_CnpjCS.FormattingEnabled = True
        Me.txtCpf_CnpjCS.Location = New System.Drawing.Point(307, 54)
        Me.txtCpf_CnpjCS.Name = "txtCpf_CnpjCS"
        Me.txtCpf_CnpjCS.Size = New System.Drawing.Size(178, 28)
        Me.txtCpf_CnpjCS.TabIndex = 111126
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = Global.View.MDFe.My.Resources.Resources.add_to_queue_button_16
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(277, 144)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape3.TabIndex = 78183
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "Novo Cadastro")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'txtnApol
        '
        Me.txtnApol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtnApol.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtnApol.ArrowPersonalized = False
        Me.txtnApol.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtnApol.BackColor = System.Drawing.SystemColors.Window
        Me.txtnApol.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtnApol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnApol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnApol.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtnApol.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtnApol.Location = New System.Drawing.Point(308, 175)
        Me.txtnApol.MaxLength = 20
        Me.txtnApol.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtnApol.MEUDecimais = 2
        Me.txtnApol.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtnApol.MEULostFocusColor = System.Drawing.Color.White
        Me.txtnApol.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtnApol.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtnApol.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtnApol.MEUTipodeCampo = CType(4, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtnApol.Name = "txtnApol"
        Me.txtnApol.PassaFoco = Nothing
        Me.txtnApol.Size = New System.Drawing.Size(237, 27)
        Me.txtnApol.SizeHeight = 25
        Me.txtnApol.TabIndex = 78181
        Me.txtnApol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtnApol, "informar o número da Apólice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Obrigatório pela lei 11.442/07 (RCTRC).")
        Me.txtnApol.UF = Nothing
        Me.txtnApol.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtnApol.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtnApol.WaterMarkText = "número da Apólice"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(305, 158)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 78182
        Me.Label26.Text = "Apólice"
        '
        'txtinfSeg_CNPJ
        '
        Me.txtinfSeg_CNPJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtinfSeg_CNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtinfSeg_CNPJ.ArrowPersonalized = False
        Me.txtinfSeg_CNPJ.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtinfSeg_CNPJ.BackColor = System.Drawing.SystemColors.Window
        Me.txtinfSeg_CNPJ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtinfSeg_CNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtinfSeg_CNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtinfSeg_CNPJ.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtinfSeg_CNPJ.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtinfSeg_CNPJ.Location = New System.Drawing.Point(10, 174)
        Me.txtinfSeg_CNPJ.MaxLength = 888888
        Me.txtinfSeg_CNPJ.MEUBloqueiaDigitacao = CType(1, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtinfSeg_CNPJ.MEUDecimais = 2
        Me.txtinfSeg_CNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtinfSeg_CNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtinfSeg_CNPJ.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtinfSeg_CNPJ.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtinfSeg_CNPJ.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtinfSeg_CNPJ.MEUTipodeCampo = CType(4, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtinfSeg_CNPJ.Name = "txtinfSeg_CNPJ"
        Me.txtinfSeg_CNPJ.PassaFoco = Nothing
        Me.txtinfSeg_CNPJ.Size = New System.Drawing.Size(292, 27)
        Me.txtinfSeg_CNPJ.SizeHeight = 25
        Me.txtinfSeg_CNPJ.TabIndex = 78179
        Me.txtinfSeg_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtinfSeg_CNPJ, "Informar o número do CNPJ da Seguradora." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Obrigatório apenas se responsável" & _
                " pelo seguro for (2) responsável pela contratação do transporte - pessoa jurídic" & _
                "a.")
        Me.txtinfSeg_CNPJ.UF = Nothing
        Me.txtinfSeg_CNPJ.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtinfSeg_CNPJ.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtinfSeg_CNPJ.WaterMarkText = "Selecione a Seguradora"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(7, 157)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(123, 13)
        Me.Label25.TabIndex = 78180
        Me.Label25.Text = "*Dados da Seguradora"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(380, 97)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 78178
        Me.Label24.Text = "CPF/CNPJ "
        '
        'txtCNPJ_CPF_Seguro
        '
        Me.txtCNPJ_CPF_Seguro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCNPJ_CPF_Seguro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCNPJ_CPF_Seguro.ArrowPersonalized = False
        Me.txtCNPJ_CPF_Seguro.ArrowStyle = CType(Solar.Core.SolarTextBox_.enumArrowStyle.Off, Solar.Core.SolarTextBox_.enumArrowStyle)
        Me.txtCNPJ_CPF_Seguro.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNPJ_CPF_Seguro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCNPJ_CPF_Seguro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJ_CPF_Seguro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCNPJ_CPF_Seguro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCNPJ_CPF_Seguro.FontSize = CType(3, Solar.Core.SolarTextBox_.MetroTextBoxSize)
        Me.txtCNPJ_CPF_Seguro.Location = New System.Drawing.Point(383, 114)
        Me.txtCNPJ_CPF_Seguro.MaxLength = 14
        Me.txtCNPJ_CPF_Seguro.MEUBloqueiaDigitacao = CType(0, Solar.Core.SolarTextBox_.BloqueiaDigitacao)
        Me.txtCNPJ_CPF_Seguro.MEUDecimais = 2
        Me.txtCNPJ_CPF_Seguro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCNPJ_CPF_Seguro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCNPJ_CPF_Seguro.MEUObrigatorio = CType(1, Solar.Core.SolarTextBox_.Obrigatorio)
        Me.txtCNPJ_CPF_Seguro.MEUPassaFoco = CType(1, Solar.Core.SimNao)
        Me.txtCNPJ_CPF_Seguro.MEUPercentagem = CType(0, Solar.Core.SolarTextBox_.SimNao2)
        Me.txtCNPJ_CPF_Seguro.MEUTipodeCampo = CType(4, Solar.Core.SolarTextBox_.TipoCampo)
        Me.txtCNPJ_CPF_Seguro.Name = "txtCNPJ_CPF_Seguro"
        Me.txtCNPJ_CPF_Seguro.PassaFoco = Nothing
        Me.txtCNPJ_CPF_Seguro.Size = New System.Drawing.Size(162, 27)
        Me.txtCNPJ_CPF_Seguro.SizeHeight = 25
        Me.txtCNPJ_CPF_Seguro.TabIndex = 78177
        Me.txtCNPJ_CPF_Seguro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCNPJ_CPF_Seguro, "informar o CPF/CNPJ do responsável pelo Seguro")
        Me.txtCNPJ_CPF_Seguro.UF = Nothing
        Me.txtCNPJ_CPF_Seguro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCNPJ_CPF_Seguro.WaterMarkOption = CType(1, Solar.Core.SolarTextBox_.WaterMarkOP)
        Me.txtCNPJ_CPF_Seguro.WaterMarkText = "CPF/CNPJ Segurador"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)

    End Sub

End Class
