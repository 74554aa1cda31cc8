Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.ToolTip1.SetToolTip(Me.btnCentrodeCustos, "Cadastros de Centro de Custos")
        Me.btnCentrodeCustos.UseVisualStyleBackColor = False
        Me.btnCalcularPreco.AutoSize = True
        Me.btnCalcularPreco.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCalcularPreco.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCalcularPreco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalcularPreco.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCalcularPreco.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCalcularPreco.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCalcularPreco.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCalcularPreco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalcularPreco.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCalcularPreco.ForeColor = System.Drawing.Color.White
        Me.btnCalcularPreco.Image = My.Resources.Resources.calcular_preco_massa32Branco
        Me.btnCalcularPreco.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcularPreco.Location = New System.Drawing.Point(2, 2)
        Me.btnCalcularPreco.Name = "btnCalcularPreco"
        Me.btnCalcularPreco.Size = New System.Drawing.Size(223, 47)
        Me.btnCalcularPreco.TabIndex = 15
        Me.btnCalcularPreco.Text = "Reajustar Valores"
        Me.btnCalcularPreco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCalcularPreco, "Reajustar Valores de Compras / Produtos / Vendas")
        Me.btnCalcularPreco.UseVisualStyleBackColor = False
        '
        'btnPDV3
        '
        Me.btnPDV3.AutoSize = True
        Me.btnPDV3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPDV3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDV3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV3.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV3.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPDV3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDV3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPDV3.ForeColor = System.Drawing.Color.White
        Me.btnPDV3.Image = My.Resources.Resources.pdv_nao_fiscal_32_branco
        Me.btnPDV3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDV3.Location = New System.Drawing.Point(4, 262)
        Me.btnPDV3.Name = "btnPDV3"
        Me.btnPDV3.Size = New System.Drawing.Size(213, 47)
        Me.btnPDV3.TabIndex = 21
        Me.btnPDV3.Text = "PDV - Não Fiscal"
        Me.btnPDV3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPDV3, "Ponto de Vendas (Não Fiscal)")
        Me.btnPDV3.UseVisualStyleBackColor = False
        '
        'btnPDV2
        '
        Me.btnPDV2.AutoSize = True
        Me.btnPDV2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPDV2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDV2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV2.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV2.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPDV2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDV2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPDV2.ForeColor = System.Drawing.Color.White
        Me.btnPDV2.Image = My.Resources.Resources.pdvBranco32
        Me.btnPDV2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDV2.Location = New System.Drawing.Point(4, 209)
        Me.btnPDV2.Name = "btnPDV2"
        Me.btnPDV2.Size = New System.Drawing.Size(213, 47)
        Me.btnPDV2.TabIndex = 20
        Me.btnPDV2.Text = "PDV"
        Me.btnPDV2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPDV2, "Ponto de Vendas")
        Me.btnPDV2.UseVisualStyleBackColor = False
        '
        'btnMDfe
        '
        Me.btnMDfe.AutoSize = True
        Me.btnMDfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMDfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMDfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMDfe.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMDfe.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMDfe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMDfe.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnMDfe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMDfe.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnMDfe.ForeColor = System.Drawing.Color.White
        Me.btnMDfe.Image = My.Resources.Resources.MDfe32Branco
        Me.btnMDfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMDfe.Location = New System.Drawing.Point(5, 157)
        Me.btnMDfe.Name = "btnMDfe"
        Me.btnMDfe.Size = New System.Drawing.Size(213, 47)
        Me.btnMDfe.TabIndex = 19
        Me.btnMDfe.Text = "MDF-e Eletrônico"
        Me.btnMDfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMDfe, "MDF-e ( Manifesto Eletrônico de Documentos Fiscais )")
        Me.btnMDfe.UseVisualStyleBackColor = False
        '
        'btnCte
        '
        Me.btnCte.AutoSize = True
        Me.btnCte.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCte.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCte.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCte.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCte.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCte.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCte.ForeColor = System.Drawing.Color.White
        Me.btnCte.Image = My.Resources.Resources.CteBranco322
        Me.btnCte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCte.Location = New System.Drawing.Point(4, 104)
        Me.btnCte.Name = "btnCte"
        Me.btnCte.Size = New System.Drawing.Size(213, 47)
        Me.btnCte.TabIndex = 18
        Me.btnCte.Text = "CT-e de Transporte"
        Me.btnCte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCte, "CT-e - Emissão de Conhecimento de Transportes Eletrônicos")
        Me.btnCte.UseVisualStyleBackColor = False
        '
        'btnDownloadXML
        '
        Me.btnDownloadXML.AutoSize = True
        Me.btnDownloadXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnDownloadXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDownloadXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownloadXML.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnDownloadXML.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnDownloadXML.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnDownloadXML.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnDownloadXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadXML.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnDownloadXML.ForeColor = System.Drawing.Color.White
        Me.btnDownloadXML.Image = My.Resources.Resources.downloadXMLBranco232
        Me.btnDownloadXML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadXML.Location = New System.Drawing.Point(193, 217)
        Me.btnDownloadXML.Name = "btnDownloadXML"
        Me.btnDownloadXML.Size = New System.Drawing.Size(74, 47)
        Me.btnDownloadXML.TabIndex = 17
        Me.btnDownloadXML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDownloadXML, "Download de Notas Fiscais sem Certificado")
        Me.btnDownloadXML.UseVisualStyleBackColor = False
        Me.btnDownloadXML.Visible = False
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = My.Resources.Resources.nfseBranco32
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(5, 56)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(213, 47)
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Nota Fiscal de Serviços"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Emissão de Nota Fiscal de Serviços")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.NotaFiscalBranco32
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(4, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(213, 47)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Nota Fiscal"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Emissão de Nota Fiscal")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'picAtualizaDolar2
        '
        Me.picAtualizaDolar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picAtualizaDolar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAtualizaDolar2.Image = My.Resources.Resources.atualizar32Azul
        Me.picAtualizaDolar2.Location = New System.Drawing.Point(189, 39)
        Me.picAtualizaDolar2.Name = "picAtualizaDolar2"
        Me.picAtualizaDolar2.Size = New System.Drawing.Size(26, 19)
        Me.picAtualizaDolar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAtualizaDolar2.TabIndex = 27
        Me.picAtualizaDolar2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAtualizaDolar2, "Atualizar")
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = My.Resources.Resources.suporte1
        Me.PictureBox4.Location = New System.Drawing.Point(890, 375)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(151, 67)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 49
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Clique nesta Imagem para abrir um Ticket de Suporte ao Sistema.")
        '
        'PictureBox13
        '
        Me.PictureBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(926, 561)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(35, 22)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 78194
        Me.PictureBox13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox13, "Clique para saber mais...")
        '
        'PictureBox12
        '
        Me.PictureBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(1011, 633)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(28, 22)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabIndex = 78193
        Me.PictureBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox12, "Clique para saber mais...")
        Me.PictureBox12.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(964, 560)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(28, 23)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox11.TabIndex = 78192
        Me.PictureBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox11, "Clique para saber mais...")
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(988, 560)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(28, 22)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 78191
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Clique para saber mais...")
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(1008, 560)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(36, 22)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 78190
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Clique para saber mais...")
        '
        'Button17
        '
        Me.Button17.AutoSize = True
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button17.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button17.ForeColor = System.Drawing.Color.White
        Me.Button17.Image = My.Resources.Resources.contaspagas32Branco
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button17.Location = New System.Drawing.Point(4, 57)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(211, 47)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Contas Pagas"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button17, "Gerenciador de Contas a Pagar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aqui você poderá estornar contas e buscar contas pagas existentes.")
        Me.Button17.UseVisualStyleBackColor = False
        '
        'btnApagar
        '
        Me.btnApagar.AutoSize = True
        Me.btnApagar.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnApagar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnApagar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApagar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnApagar.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnApagar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnApagar.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnApagar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApagar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnApagar.ForeColor = System.Drawing.Color.White
        Me.btnApagar.Image = My.Resources.Resources.contasaPagar32Branco
        Me.btnApagar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApagar.Location = New System.Drawing.Point(4, 2)
        Me.btnApagar.Name = "btnApagar"
        Me.btnApagar.Size = New System.Drawing.Size(211, 47)
        Me.btnApagar.TabIndex = 15
        Me.btnApagar.Text = "Contas a Pagar"
        Me.btnApagar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnApagar, "Gerenciador de Contas a Pagar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aqui você poderá lançar novas contas e baixar contas existentes.")
        Me.btnApagar.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.AutoSize = True
        Me.Button36.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button36.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button36.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button36.ForeColor = System.Drawing.Color.White
        Me.Button36.Image = My.Resources.Resources.vincularNovoBranco32
        Me.Button36.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button36.Location = New System.Drawing.Point(4, 161)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(213, 47)
        Me.Button36.TabIndex = 30
        Me.Button36.Text = "Cadastrar Produtos XML"
        Me.Button36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button36, "Simulador de Preço de Venda")
        Me.Button36.UseVisualStyleBackColor = False
        '
        'btnImportarXML
        '
        Me.btnImportarXML.AutoSize = True
        Me.btnImportarXML.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnImportarXML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnImportarXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImportarXML.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnImportarXML.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnImportarXML.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnImportarXML.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnImportarXML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportarXML.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnImportarXML.ForeColor = System.Drawing.Color.White
        Me.btnImportarXML.Image = My.Resources.Resources.vincularNovoBranco32
        Me.btnImportarXML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportarXML.Location = New System.Drawing.Point(4, 268)
        Me.btnImportarXML.Name = "btnImportarXML"
        Me.btnImportarXML.Size = New System.Drawing.Size(213, 47)
        Me.btnImportarXML.TabIndex = 29
        Me.btnImportarXML.Text = "Cadastrar Produtos XML"
        Me.btnImportarXML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnImportarXML, "Simulador de Preço de Venda")
        Me.btnImportarXML.UseVisualStyleBackColor = False
        '
        'btnPrecoVenda
        '
        Me.btnPrecoVenda.AutoSize = True
        Me.btnPrecoVenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPrecoVenda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPrecoVenda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrecoVenda.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPrecoVenda.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPrecoVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPrecoVenda.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPrecoVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrecoVenda.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPrecoVenda.ForeColor = System.Drawing.Color.White
        Me.btnPrecoVenda.Image = My.Resources.Resources.calcPrecoVendaBranco32
        Me.btnPrecoVenda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrecoVenda.Location = New System.Drawing.Point(3, 215)
        Me.btnPrecoVenda.Name = "btnPrecoVenda"
        Me.btnPrecoVenda.Size = New System.Drawing.Size(213, 47)
        Me.btnPrecoVenda.TabIndex = 28
        Me.btnPrecoVenda.Text = "Simular Preço de Venda"
        Me.btnPrecoVenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrecoVenda, "Simulador de Preço de Venda")
        Me.btnPrecoVenda.UseVisualStyleBackColor = False
        '
        'btnCest
        '
        Me.btnCest.AutoSize = True
        Me.btnCest.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCest.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCest.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCest.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCest.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCest.ForeColor = System.Drawing.Color.White
        Me.btnCest.Image = My.Resources.Resources.cestBranco32
        Me.btnCest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCest.Location = New System.Drawing.Point(4, 162)
        Me.btnCest.Name = "btnCest"
        Me.btnCest.Size = New System.Drawing.Size(213, 47)
        Me.btnCest.TabIndex = 27
        Me.btnCest.Text = "Cadastro de C.E.S.T's"
        Me.btnCest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCest, "Cadastro de Isentos/Monofásicos")
        Me.btnCest.UseVisualStyleBackColor = False
        '
        'btnIsentos
        '
        Me.btnIsentos.AutoSize = True
        Me.btnIsentos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnIsentos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnIsentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIsentos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnIsentos.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnIsentos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnIsentos.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnIsentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIsentos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnIsentos.ForeColor = System.Drawing.Color.White
        Me.btnIsentos.Image = My.Resources.Resources.IsentosBranco32
        Me.btnIsentos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIsentos.Location = New System.Drawing.Point(3, 109)
        Me.btnIsentos.Name = "btnIsentos"
        Me.btnIsentos.Size = New System.Drawing.Size(213, 47)
        Me.btnIsentos.TabIndex = 26
        Me.btnIsentos.Text = "ISENTOS / MONOFÁSICOS"
        Me.btnIsentos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnIsentos, "Cadastro de Isentos/Monofásicos")
        Me.btnIsentos.UseVisualStyleBackColor = False
        '
        'btnNCM
        '
        Me.btnNCM.AutoSize = True
        Me.btnNCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnNCM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNCM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNCM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnNCM.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnNCM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnNCM.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnNCM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNCM.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnNCM.ForeColor = System.Drawing.Color.White
        Me.btnNCM.Image = My.Resources.Resources.NCMBranco32
        Me.btnNCM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNCM.Location = New System.Drawing.Point(4, 3)
        Me.btnNCM.Name = "btnNCM"
        Me.btnNCM.Size = New System.Drawing.Size(213, 47)
        Me.btnNCM.TabIndex = 25
        Me.btnNCM.Text = "Cadastro de NCM"
        Me.btnNCM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnNCM, "Manutenção de NCM")
        Me.btnNCM.UseVisualStyleBackColor = False
        '
        'btnGSS
        '
        Me.btnGSS.AutoSize = True
        Me.btnGSS.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnGSS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGSS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGSS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnGSS.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnGSS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnGSS.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnGSS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGSS.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnGSS.ForeColor = System.Drawing.Color.White
        Me.btnGSS.Image = My.Resources.Resources.gssBranco32
        Me.btnGSS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGSS.Location = New System.Drawing.Point(4, 56)
        Me.btnGSS.Name = "btnGSS"
        Me.btnGSS.Size = New System.Drawing.Size(213, 47)
        Me.btnGSS.TabIndex = 24
        Me.btnGSS.Text = "Grupo / SubGrupo / Seção"
        Me.btnGSS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGSS, "Cadastro de Grupo / SubGrupo e Seção de Produtos")
        Me.btnGSS.UseVisualStyleBackColor = False
        '
        'btnContasRecebidas
        '
        Me.btnContasRecebidas.AutoSize = True
        Me.btnContasRecebidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnContasRecebidas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnContasRecebidas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContasRecebidas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnContasRecebidas.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnContasRecebidas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnContasRecebidas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnContasRecebidas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContasRecebidas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnContasRecebidas.ForeColor = System.Drawing.Color.White
        Me.btnContasRecebidas.Image = My.Resources.Resources.contasrecebidas32Branco
        Me.btnContasRecebidas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnContasRecebidas.Location = New System.Drawing.Point(4, 240)
        Me.btnContasRecebidas.Name = "btnContasRecebidas"
        Me.btnContasRecebidas.Size = New System.Drawing.Size(212, 53)
        Me.btnContasRecebidas.TabIndex = 19
        Me.btnContasRecebidas.Text = "Contas Recebidas"
        Me.btnContasRecebidas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnContasRecebidas, "Gerenciador de Contas Recebidas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnContasRecebidas.UseVisualStyleBackColor = False
        '
        'btnAreceber
        '
        Me.btnAreceber.AutoSize = True
        Me.btnAreceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnAreceber.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAreceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAreceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnAreceber.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAreceber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAreceber.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnAreceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAreceber.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnAreceber.ForeColor = System.Drawing.Color.White
        Me.btnAreceber.Image = My.Resources.Resources.areceber32Branco
        Me.btnAreceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAreceber.Location = New System.Drawing.Point(4, 180)
        Me.btnAreceber.Name = "btnAreceber"
        Me.btnAreceber.Size = New System.Drawing.Size(212, 53)
        Me.btnAreceber.TabIndex = 18
        Me.btnAreceber.Text = "Contas a Receber"
        Me.btnAreceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAreceber, "Gerenciador de Contas a Receber" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aqui você poderá lançar novas contas e" &
        " baixar contas existentes.")
        Me.btnAreceber.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.remsssaBoletobranco32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(5, 121)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(212, 53)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "Remessa e Retorno"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Manutenção de Arquivos de Remessa e Retorno Bancário.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnBuscaAreceber
        '
        Me.btnBuscaAreceber.AutoSize = True
        Me.btnBuscaAreceber.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBuscaAreceber.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscaAreceber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscaAreceber.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBuscaAreceber.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscaAreceber.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBuscaAreceber.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnBuscaAreceber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscaAreceber.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnBuscaAreceber.ForeColor = System.Drawing.Color.White
        Me.btnBuscaAreceber.Image = My.Resources.Resources.buscaFinanceiroBranco32
        Me.btnBuscaAreceber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscaAreceber.Location = New System.Drawing.Point(5, 62)
        Me.btnBuscaAreceber.Name = "btnBuscaAreceber"
        Me.btnBuscaAreceber.Size = New System.Drawing.Size(212, 53)
        Me.btnBuscaAreceber.TabIndex = 16
        Me.btnBuscaAreceber.Text = "Buscar Contas a Receber"
        Me.btnBuscaAreceber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnBuscaAreceber, "Gerar Boleto Bancário Avulso")
        Me.btnBuscaAreceber.UseVisualStyleBackColor = False
        '
        'btnBoletoAvulso
        '
        Me.btnBoletoAvulso.AutoSize = True
        Me.btnBoletoAvulso.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBoletoAvulso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBoletoAvulso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBoletoAvulso.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBoletoAvulso.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBoletoAvulso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBoletoAvulso.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnBoletoAvulso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBoletoAvulso.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnBoletoAvulso.ForeColor = System.Drawing.Color.White
        Me.btnBoletoAvulso.Image = My.Resources.Resources.boletobranco16
        Me.btnBoletoAvulso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBoletoAvulso.Location = New System.Drawing.Point(4, 3)
        Me.btnBoletoAvulso.Name = "btnBoletoAvulso"
        Me.btnBoletoAvulso.Size = New System.Drawing.Size(212, 53)
        Me.btnBoletoAvulso.TabIndex = 15
        Me.btnBoletoAvulso.Text = "Boleto Bancário Avulso"
        Me.btnBoletoAvulso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnBoletoAvulso, "Gerar Boleto Bancário Avulso")
        Me.btnBoletoAvulso.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.AutoSize = True
        Me.Button35.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button35.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Button35.ForeColor = System.Drawing.Color.White
        Me.Button35.Image = My.Resources.Resources.RelatoriocomprasporCFOP32Branco
        Me.Button35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button35.Location = New System.Drawing.Point(2, 56)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(213, 47)
        Me.Button35.TabIndex = 16
        Me.Button35.Text = "Relatório de Compras "
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button35, "Relatórios de Compras")
        Me.Button35.UseVisualStyleBackColor = False
        '
        'btnComparativoEntraES
        '
        Me.btnComparativoEntraES.AutoSize = True
        Me.btnComparativoEntraES.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnComparativoEntraES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnComparativoEntraES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComparativoEntraES.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnComparativoEntraES.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnComparativoEntraES.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnComparativoEntraES.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnComparativoEntraES.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComparativoEntraES.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnComparativoEntraES.ForeColor = System.Drawing.Color.White
        Me.btnComparativoEntraES.Image = My.Resources.Resources.comparativoES32Branco
        Me.btnComparativoEntraES.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnComparativoEntraES.Location = New System.Drawing.Point(4, 3)
        Me.btnComparativoEntraES.Name = "btnComparativoEntraES"
        Me.btnComparativoEntraES.Size = New System.Drawing.Size(213, 47)
        Me.btnComparativoEntraES.TabIndex = 15
        Me.btnComparativoEntraES.Text = "Comparativo entre Entradas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e Saídas de Produtos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnComparativoEntraES.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnComparativoEntraES, "Comparativo entre Entradas e saídas de Produtos.")
        Me.btnComparativoEntraES.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.AutoSize = True
        Me.Button33.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button33.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button33.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button33.ForeColor = System.Drawing.Color.White
        Me.Button33.Image = My.Resources.Resources.relatoriodevendas
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button33.Location = New System.Drawing.Point(3, 57)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(213, 47)
        Me.Button33.TabIndex = 16
        Me.Button33.Text = "Relatório de Vendas "
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button33, "Relatório de Vendas (Saídas)")
        Me.Button33.UseVisualStyleBackColor = False
        '
        'btnRelVendasML
        '
        Me.btnRelVendasML.AutoSize = True
        Me.btnRelVendasML.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelVendasML.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelVendasML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelVendasML.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelVendasML.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelVendasML.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelVendasML.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelVendasML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelVendasML.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelVendasML.ForeColor = System.Drawing.Color.White
        Me.btnRelVendasML.Image = My.Resources.Resources.RelatórioDeMargemDelucro32Branco
        Me.btnRelVendasML.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelVendasML.Location = New System.Drawing.Point(4, 3)
        Me.btnRelVendasML.Name = "btnRelVendasML"
        Me.btnRelVendasML.Size = New System.Drawing.Size(213, 47)
        Me.btnRelVendasML.TabIndex = 15
        Me.btnRelVendasML.Text = "Margem de Lucro"
        Me.btnRelVendasML.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelVendasML, "Margem de Lucro em Vendas")
        Me.btnRelVendasML.UseVisualStyleBackColor = False
        '
        'Button46
        '
        Me.Button46.AutoSize = True
        Me.Button46.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button46.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button46.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button46.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button46.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button46.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button46.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button46.ForeColor = System.Drawing.Color.White
        Me.Button46.Image = CType(resources.GetObject("Button46.Image"), System.Drawing.Image)
        Me.Button46.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button46.Location = New System.Drawing.Point(5, 514)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(211, 47)
        Me.Button46.TabIndex = 27
        Me.Button46.Text = "Relatório de Análise" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Financeira"
        Me.Button46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button46, "Impresão de Análise Financeira")
        Me.Button46.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.AutoSize = True
        Me.Button32.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button32.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button32.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button32.ForeColor = System.Drawing.Color.White
        Me.Button32.Image = My.Resources.Resources.relatorioMovimentoBancario
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button32.Location = New System.Drawing.Point(6, 461)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(211, 47)
        Me.Button32.TabIndex = 26
        Me.Button32.Text = "Relatório de Movimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bancários"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button32, "Impresão de Movimentação Bancárias")
        Me.Button32.UseVisualStyleBackColor = False
        '
        'btnRContasPagas
        '
        Me.btnRContasPagas.AutoSize = True
        Me.btnRContasPagas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRContasPagas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRContasPagas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRContasPagas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRContasPagas.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRContasPagas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRContasPagas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRContasPagas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRContasPagas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRContasPagas.ForeColor = System.Drawing.Color.White
        Me.btnRContasPagas.Image = My.Resources.Resources.contasaPagar32Branco1
        Me.btnRContasPagas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRContasPagas.Location = New System.Drawing.Point(5, 402)
        Me.btnRContasPagas.Name = "btnRContasPagas"
        Me.btnRContasPagas.Size = New System.Drawing.Size(212, 53)
        Me.btnRContasPagas.TabIndex = 25
        Me.btnRContasPagas.Text = "Relatório de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Contas Pagas"
        Me.btnRContasPagas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRContasPagas, "Impresão de Relatório de Contas Pagas")
        Me.btnRContasPagas.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.AutoSize = True
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button16.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button16.ForeColor = System.Drawing.Color.White
        Me.Button16.Image = My.Resources.Resources.RelatoriodeContasAPagar32Branco
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button16.Location = New System.Drawing.Point(3, 343)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(212, 53)
        Me.Button16.TabIndex = 24
        Me.Button16.Text = "Relatório de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contas a Pagar"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button16, "Impresão de Relatório de Contas a Pagar")
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.AutoSize = True
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button11.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Image = My.Resources.Resources.RelatoriodeContasAReceber32Branco
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(5, 284)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(212, 53)
        Me.Button11.TabIndex = 23
        Me.Button11.Text = "Relatório de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contas a Receber"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button11, "Impresão de Relatório de Contas a Receber")
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.AutoSize = True
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button10.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Image = My.Resources.Resources.imprimirContasRecebidas32Branco
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(5, 225)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(212, 53)
        Me.Button10.TabIndex = 22
        Me.Button10.Text = "Relatório de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Contas Recebidas"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button10, "Impresão de Relatório de Contas Recebidas")
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.AutoSize = True
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button8.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Image = My.Resources.Resources.DREBranco32
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(5, 173)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(214, 53)
        Me.Button8.TabIndex = 21
        Me.Button8.Text = "D.R.E ( Construtor )"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button8, "Demonstrativo de Resultado do Exercício")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button7.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = My.Resources.Resources.indiceDeInadimplenciabranco32
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(3, 114)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(214, 53)
        Me.Button7.TabIndex = 20
        Me.Button7.Text = "Índice de Inadimplência"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button7, "Impresão do Índice de Inadimplência de Contas à Receber")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button6.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = My.Resources.Resources.movimento_financeiro32Branco
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(3, 55)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(214, 53)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "Movimento Financeiro"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "Impresão do Movimento Financeiro baseada no Plano de Contas Gerencial")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'btnGerencial1
        '
        Me.btnGerencial1.AutoSize = True
        Me.btnGerencial1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnGerencial1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGerencial1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGerencial1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnGerencial1.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnGerencial1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnGerencial1.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnGerencial1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGerencial1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnGerencial1.ForeColor = System.Drawing.Color.White
        Me.btnGerencial1.Image = My.Resources.Resources.GerencialBranco32
    End Sub

End Class
