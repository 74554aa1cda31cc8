Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        btnNovo.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer1.Name = "ShapeContainer1"
        ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {LineShape3, LineShape1})
        ShapeContainer1.Size = New System.Drawing.Size(1054, 645)
        ShapeContainer1.TabIndex = 77963
        ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        LineShape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        LineShape3.Name = "LineShape3"
        LineShape3.X1 = 847
        LineShape3.X2 = 847
        LineShape3.Y1 = 612
        LineShape3.Y2 = 637
        '
        'LineShape1
        '
        LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        LineShape1.Name = "LineShape1"
        LineShape1.X1 = -5
        LineShape1.X2 = 1060
        LineShape1.Y1 = 605
        LineShape1.Y2 = 605
        '
        'TabRelacao
        '
        TabRelacao.BackColor = System.Drawing.Color.White
        TabRelacao.Controls.Add(Button5)
        TabRelacao.Controls.Add(txtObsDiversas)
        TabRelacao.Controls.Add(lblMensagemProcessos)
        TabRelacao.Controls.Add(dgNFProcessos)
        TabRelacao.Controls.Add(lblMensagemProdutos2)
        TabRelacao.Controls.Add(dgvProdutos2)
        TabRelacao.Controls.Add(lblRegistros)
        TabRelacao.Controls.Add(txtCanceladas)
        TabRelacao.Controls.Add(Label7)
        TabRelacao.Controls.Add(Label8)
        TabRelacao.Controls.Add(txtTotalPeriodo)
        TabRelacao.Controls.Add(ShapeContainer3)
        TabRelacao.Controls.Add(Panel1)
        TabRelacao.Controls.Add(SolarPanel8)
        TabRelacao.Cursor = System.Windows.Forms.Cursors.Hand
        TabRelacao.ImageIndex = 0
        TabRelacao.Location = New System.Drawing.Point(54, 4)
        TabRelacao.Name = "TabRelacao"
        TabRelacao.Padding = New System.Windows.Forms.Padding(3)
        TabRelacao.Size = New System.Drawing.Size(1060, 651)
        TabRelacao.TabIndex = 1
        TabRelacao.Text = "Relação de O.S"
        '
        'lblMensagemProcessos
        '
        lblMensagemProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblMensagemProcessos.BackColor = System.Drawing.Color.White
        lblMensagemProcessos.FlatAppearance.BorderColor = System.Drawing.Color.White
        lblMensagemProcessos.FlatAppearance.BorderSize = 0
        lblMensagemProcessos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        lblMensagemProcessos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        lblMensagemProcessos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lblMensagemProcessos.ForeColor = System.Drawing.Color.Gray
        lblMensagemProcessos.Image = CType(resources.GetObject("lblMensagemProcessos.Image"), System.Drawing.Image)
        lblMensagemProcessos.Location = New System.Drawing.Point(60, 148)
        lblMensagemProcessos.Name = "lblMensagemProcessos"
        lblMensagemProcessos.Size = New System.Drawing.Size(945, 154)
        lblMensagemProcessos.TabIndex = 78201
        lblMensagemProcessos.Text = "Não foi encontrado nenhum registro!"
        lblMensagemProcessos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        lblMensagemProcessos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        lblMensagemProcessos.UseVisualStyleBackColor = False
        lblMensagemProcessos.Visible = False
        '
        'dgNFProcessos
        '
        dgNFProcessos.AllowUserToAddRows = False
        dgNFProcessos.AllowUserToDeleteRows = False
        dgNFProcessos.AllowUserToResizeRows = False
        dgNFProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dgNFProcessos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        dgNFProcessos.BackgroundColor = System.Drawing.Color.White
        dgNFProcessos.BorderStyle = System.Windows.Forms.BorderStyle.None
        dgNFProcessos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgNFProcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        dgNFProcessos.ColumnHeadersHeight = 41
        dgNFProcessos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Doc, DEmis, CClifor, NClifor, Status, VDoc, Obs, ObsTrib, CaminProt, upload})
        dgNFProcessos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        dgNFProcessos.DefaultCellStyle = DataGridViewCellStyle17
        dgNFProcessos.EnableHeadersVisualStyles = False
        dgNFProcessos.GridColor = System.Drawing.Color.White
        dgNFProcessos.Location = New System.Drawing.Point(2, 96)
        dgNFProcessos.MultiSelect = False
        dgNFProcessos.Name = "dgNFProcessos"
        dgNFProcessos.ReadOnly = True
        dgNFProcessos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgNFProcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        dgNFProcessos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        dgNFProcessos.Size = New System.Drawing.Size(1055, 220)
        dgNFProcessos.TabIndex = 78200
        '
        'Doc
        '
        Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Doc.DataPropertyName = "Doc"
        Doc.HeaderText = "Documento"
        Doc.Name = "Doc"
        Doc.ReadOnly = True
        '
        'DEmis
        '
        DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DEmis.DataPropertyName = "DEmis"
        DEmis.HeaderText = "Emissão"
        DEmis.Name = "DEmis"
        DEmis.ReadOnly = True
        '
        'CClifor
        '
        CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        CClifor.DataPropertyName = "CClifor"
        CClifor.HeaderText = "Código"
        CClifor.Name = "CClifor"
        CClifor.ReadOnly = True
        CClifor.Width = 60
        '
        'NClifor
        '
        NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NClifor.DataPropertyName = "NClifor"
        NClifor.HeaderText = "Nome da Pessoa"
        NClifor.Name = "NClifor"
        NClifor.ReadOnly = True
        '
        'Status
        '
        Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Status.DataPropertyName = "Status"
        Status.HeaderText = "Situação"
        Status.Name = "Status"
        Status.ReadOnly = True
        Status.Visible = False
        '
        'VDoc
        '
        VDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        VDoc.DataPropertyName = "VDoc"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        VDoc.DefaultCellStyle = DataGridViewCellStyle19
        VDoc.HeaderText = "Valor"
        VDoc.Name = "VDoc"
        VDoc.ReadOnly = True
        VDoc.Width = 120
        '
        'Obs
        '
        Obs.DataPropertyName = "Obs"
        Obs.HeaderText = "Obs"
        Obs.Name = "Obs"
        Obs.ReadOnly = True
        Obs.Visible = False
        Obs.Width = 60
        '
        'ObsTrib
        '
        ObsTrib.DataPropertyName = "ObsTrib"
        ObsTrib.HeaderText = "ObsTrib"
        ObsTrib.Name = "ObsTrib"
        ObsTrib.ReadOnly = True
        ObsTrib.Visible = False
        ObsTrib.Width = 85
        '
        'CaminProt
        '
        CaminProt.DataPropertyName = "CaminProt"
        CaminProt.HeaderText = "CaminProt"
        CaminProt.Name = "CaminProt"
        CaminProt.ReadOnly = True
        CaminProt.Visible = False
        CaminProt.Width = 103
        '
        'upload
        '
        upload.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        upload.DataPropertyName = "upload"
        upload.HeaderText = "#"
        upload.Image = My.Resources.Resources._16d
        upload.Name = "upload"
        upload.ReadOnly = True
        upload.Width = 35
        '
        'lblMensagemProdutos2
        '
        lblMensagemProdutos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblMensagemProdutos2.BackColor = System.Drawing.Color.White
        lblMensagemProdutos2.FlatAppearance.BorderColor = System.Drawing.Color.White
        lblMensagemProdutos2.FlatAppearance.BorderSize = 0
        lblMensagemProdutos2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        lblMensagemProdutos2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        lblMensagemProdutos2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lblMensagemProdutos2.ForeColor = System.Drawing.Color.Gray
        lblMensagemProdutos2.Image = CType(resources.GetObject("lblMensagemProdutos2.Image"), System.Drawing.Image)
        lblMensagemProdutos2.Location = New System.Drawing.Point(117, 377)
        lblMensagemProdutos2.Name = "lblMensagemProdutos2"
        lblMensagemProdutos2.Size = New System.Drawing.Size(829, 115)
        lblMensagemProdutos2.TabIndex = 78202
        lblMensagemProdutos2.Text = "Não foi encontrado nenhum registro!"
        lblMensagemProdutos2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        lblMensagemProdutos2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        lblMensagemProdutos2.UseVisualStyleBackColor = False
        lblMensagemProdutos2.Visible = False
        '
        'dgvProdutos2
        '
        dgvProdutos2.AllowUserToAddRows = False
        dgvProdutos2.AllowUserToDeleteRows = False
        dgvProdutos2.AllowUserToResizeRows = False
        dgvProdutos2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dgvProdutos2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        dgvProdutos2.BackgroundColor = System.Drawing.Color.White
        dgvProdutos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        dgvProdutos2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        dgvProdutos2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgvProdutos2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        dgvProdutos2.ColumnHeadersHeight = 41
        dgvProdutos2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {CProd2, Ref2, NProd2, UN2, qCOM2, vUnCom2, vProd2, MI2})
        dgvProdutos2.Cursor = System.Windows.Forms.Cursors.Hand
        dgvProdutos2.EnableHeadersVisualStyles = False
        dgvProdutos2.GridColor = System.Drawing.Color.White
        dgvProdutos2.Location = New System.Drawing.Point(3, 322)
        dgvProdutos2.MultiSelect = False
        dgvProdutos2.Name = "dgvProdutos2"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgvProdutos2.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        dgvProdutos2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        dgvProdutos2.Size = New System.Drawing.Size(1054, 221)
        dgvProdutos2.TabIndex = 78203
        '
        'CProd2
        '
        CProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        CProd2.DataPropertyName = "CProd"
        DataGridViewCellStyle22.Format = "00000"
        DataGridViewCellStyle22.NullValue = Nothing
        CProd2.DefaultCellStyle = DataGridViewCellStyle22
        CProd2.HeaderText = "Código"
        CProd2.Name = "CProd2"
        CProd2.Width = 80
        '
        'Ref2
        '
        Ref2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Ref2.DataPropertyName = "Ref"
        Ref2.HeaderText = "Referência"
        Ref2.Name = "Ref2"
        '
        'NProd2
        '
        NProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NProd2.DataPropertyName = "NProd"
        NProd2.HeaderText = "Descrição do Produto"
        NProd2.Name = "NProd2"
        '
        'UN2
        '
        UN2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        UN2.DataPropertyName = "UN"
        UN2.HeaderText = "UN"
        UN2.Name = "UN2"
        UN2.ToolTipText = "Unidade de Medida"
        UN2.Visible = False
        UN2.Width = 40
        '
        'qCOM2
        '
        qCOM2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        qCOM2.DataPropertyName = "Quant"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N4"
        DataGridViewCellStyle23.NullValue = "1,00"
        qCOM2.DefaultCellStyle = DataGridViewCellStyle23
        qCOM2.HeaderText = "Quantidade"
        qCOM2.Name = "qCOM2"
        '
        'vUnCom2
        '
        vUnCom2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        vUnCom2.DataPropertyName = "vUn1"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N10"
        DataGridViewCellStyle24.NullValue = "0,00"
        vUnCom2.DefaultCellStyle = DataGridViewCellStyle24
        vUnCom2.HeaderText = "Valor"
        vUnCom2.Name = "vUnCom2"
        vUnCom2.ToolTipText = "Informar o valor unitário de comercialização do produto"
        vUnCom2.Width = 120
        '
        'vProd2
        '
        vProd2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        vProd2.DataPropertyName = "vTot"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = "0,00"
        vProd2.DefaultCellStyle = DataGridViewCellStyle25
        vProd2.HeaderText = "Total"
        vProd2.Name = "vProd2"
        vProd2.ReadOnly = True
        vProd2.Width = 120
        '
        'MI2
        '
        MI2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        MI2.DataPropertyName = "MI"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = "0,00"
        MI2.DefaultCellStyle = DataGridViewCellStyle26
        MI2.HeaderText = "M.I%"
        MI2.Name = "MI2"
        MI2.ReadOnly = True
        MI2.Width = 60
        '
        'lblRegistros
        '
        lblRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        lblRegistros.BackColor = System.Drawing.Color.White
        lblRegistros.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        lblRegistros.ForeColor = System.Drawing.Color.SteelBlue
        lblRegistros.Location = New System.Drawing.Point(6, 620)
        lblRegistros.Name = "lblRegistros"
        lblRegistros.Size = New System.Drawing.Size(421, 23)
        lblRegistros.TabIndex = 78197
        lblRegistros.Text = "Registros Encontrados : 0 "
        '
        'Label7
        '
        Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label7.AutoSize = True
        Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Label7.Location = New System.Drawing.Point(629, 623)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(91, 20)
        Label7.TabIndex = 78198
        Label7.Text = "Canceladas :"
        '
        'Label8
        '
        Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label8.AutoSize = True
        Label8.ForeColor = System.Drawing.SystemColors.HotTrack
        Label8.Location = New System.Drawing.Point(845, 623)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(88, 20)
        Label8.TabIndex = 78195
        Label8.Text = "Total Geral :"
        '
        'ShapeContainer3
        '
        ShapeContainer3.Location = New System.Drawing.Point(3, 93)
        ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer3.Name = "ShapeContainer3"
        ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {LineShape6})
        ShapeContainer3.Size = New System.Drawing.Size(1054, 555)
        ShapeContainer3.TabIndex = 78191
        ShapeContainer3.TabStop = False
        '
        'LineShape6
        '
        LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        LineShape6.Name = "LineShape6"
        LineShape6.X1 = -54
        LineShape6.X2 = 1109
        LineShape6.Y1 = 517
        LineShape6.Y2 = 517
        '
        'Panel1
        '
        Panel1.Location = New System.Drawing.Point(226, 620)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(200, 22)
        Panel1.TabIndex = 78204
        '
        'SolarPanel8
        '
        SolarPanel8.BackColor = System.Drawing.Color.White
        SolarPanel8.Controls.Add(Label15)
        SolarPanel8.Controls.Add(cboFiltrar)
        SolarPanel8.Controls.Add(optObs)
        SolarPanel8.Controls.Add(optVeic)
        SolarPanel8.Controls.Add(Button9)
        SolarPanel8.Controls.Add(optCOI)
        SolarPanel8.Controls.Add(SolarSeparator1)
        SolarPanel8.Controls.Add(SolarSeparator4)
        SolarPanel8.Controls.Add(optNCli)
        SolarPanel8.Controls.Add(optCCli)
        SolarPanel8.Controls.Add(SolarPanel5)
        SolarPanel8.Controls.Add(txtNVend_)
        SolarPanel8.Controls.Add(txtParametro1)
        SolarPanel8.Controls.Add(dtFim1)
        SolarPanel8.Controls.Add(dtInicio1)
        SolarPanel8.Controls.Add(Label48)
        SolarPanel8.Controls.Add(PictureBox4)
        SolarPanel8.Controls.Add(optDoc)
        SolarPanel8.Dock = System.Windows.Forms.DockStyle.Top
        SolarPanel8.Location = New System.Drawing.Point(3, 3)
        SolarPanel8.Name = "SolarPanel8"
        SolarPanel8.Size = New System.Drawing.Size(1054, 90)
        SolarPanel8.TabIndex = 78190
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.Red
        Label15.Location = New System.Drawing.Point(571, 8)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(45, 17)
        Label15.TabIndex = 78303
        Label15.Text = "Filtrar"
        '
        'cboFiltrar
        '
        cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        cboFiltrar.ArrowPersonalized = False
        cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Padrao
        cboFiltrar.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        cboFiltrar.FormattingEnabled = True
        cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        cboFiltrar.ItemHeight = 17
        cboFiltrar.Items.AddRange(New Object() {"ABERTA", "FECHADA"})
        cboFiltrar.Location = New System.Drawing.Point(574, 28)
        cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        cboFiltrar.MEUWatermark = "Opcional"
        cboFiltrar.Name = "cboFiltrar"
        cboFiltrar.PassaFoco = Nothing
        cboFiltrar.Size = New System.Drawing.Size(149, 25)
        cboFiltrar.SizeHeight = 25
        cboFiltrar.TabIndex = 78302
        cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nenhum
        cboFiltrar.WaterMarkText = "Opcional"
        '
        'optObs
        '
        optObs.Cursor = System.Windows.Forms.Cursors.Hand
        optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optObs.ForeColor = System.Drawing.Color.SteelBlue
        optObs.Location = New System.Drawing.Point(433, 4)
        optObs.Name = "optObs"
        optObs.Size = New System.Drawing.Size(120, 23)
        optObs.TabIndex = 78301
        optObs.Text = "Observação/Placa"
        optObs.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'optVeic
        '
        optVeic.Cursor = System.Windows.Forms.Cursors.Hand
        optVeic.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optVeic.ForeColor = System.Drawing.Color.SteelBlue
        optVeic.Location = New System.Drawing.Point(433, 33)
        optVeic.Name = "optVeic"
        optVeic.Size = New System.Drawing.Size(120, 23)
        optVeic.TabIndex = 78300
        optVeic.Text = "Veículo"
        '
        'SolarSeparator1
        '
        SolarSeparator1.AutoSize = True
        SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        SolarSeparator1.Font = New System.Drawing.Font("Arial", 55.0!)
        SolarSeparator1.Location = New System.Drawing.Point(566, 4)
        SolarSeparator1.Name = "SolarSeparator1"
        SolarSeparator1.Size = New System.Drawing.Size(2, 84)
        SolarSeparator1.TabIndex = 78133
        '
        'SolarSeparator4
        '
        SolarSeparator4.AutoSize = True
        SolarSeparator4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        SolarSeparator4.Font = New System.Drawing.Font("Arial", 55.0!)
        SolarSeparator4.Location = New System.Drawing.Point(309, 4)
        SolarSeparator4.Name = "SolarSeparator4"
        SolarSeparator4.Size = New System.Drawing.Size(2, 84)
        SolarSeparator4.TabIndex = 78132
        '
        'optNCli
        '
        optNCli.Cursor = System.Windows.Forms.Cursors.Hand
        optNCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optNCli.ForeColor = System.Drawing.Color.SteelBlue
        optNCli.Location = New System.Drawing.Point(317, 4)
        optNCli.Name = "optNCli"
        optNCli.Size = New System.Drawing.Size(118, 23)
        optNCli.TabIndex = 78130
        optNCli.Text = "Valor"
        '
        'optCCli
        '
        optCCli.Cursor = System.Windows.Forms.Cursors.Hand
        optCCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optCCli.ForeColor = System.Drawing.Color.SteelBlue
        optCCli.Location = New System.Drawing.Point(317, 33)
        optCCli.Name = "optCCli"
        optCCli.Size = New System.Drawing.Size(124, 23)
        optCCli.TabIndex = 78129
        optCCli.Text = "Nome da Pessoa"
        '
        'SolarPanel5
        '
        SolarPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SolarPanel5.BackColor = System.Drawing.Color.White
        SolarPanel5.Controls.Add(optNVend)
        SolarPanel5.Controls.Add(chkCancel)
        SolarPanel5.Controls.Add(optNVendN)
        SolarPanel5.Location = New System.Drawing.Point(721, 6)
        SolarPanel5.Name = "SolarPanel5"
        SolarPanel5.Size = New System.Drawing.Size(325, 31)
        SolarPanel5.TabIndex = 78128
        '
        'optNVend
        '
        optNVend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        optNVend.Cursor = System.Windows.Forms.Cursors.Hand
        optNVend.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optNVend.ForeColor = System.Drawing.Color.SteelBlue
        optNVend.Location = New System.Drawing.Point(0, 7)
        optNVend.Name = "optNVend"
        optNVend.Size = New System.Drawing.Size(164, 24)
        optNVend.TabIndex = 16
        optNVend.Text = "Somente do Vendedor.."
        '
        'chkCancel
        '
        chkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkCancel.Cursor = System.Windows.Forms.Cursors.Hand
        chkCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        chkCancel.ForeColor = System.Drawing.Color.SteelBlue
        chkCancel.Location = New System.Drawing.Point(173, 7)
        chkCancel.Name = "chkCancel"
        chkCancel.Size = New System.Drawing.Size(146, 24)
        chkCancel.TabIndex = 19
        chkCancel.Text = "Mostrar Cancelados  ?"
        '
        'txtNVend_
        '
        txtNVend_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtNVend_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        txtNVend_.ArrowPersonalized = False
        txtNVend_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        txtNVend_.BackColor = System.Drawing.SystemColors.Window
        txtNVend_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        txtNVend_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtNVend_.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        txtNVend_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largest
        txtNVend_.Location = New System.Drawing.Point(893, 56)
        txtNVend_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        txtNVend_.MEUDecimais = 2
        txtNVend_.MEUFocusColor = System.Drawing.Color.Gold
        txtNVend_.MEULostFocusColor = System.Drawing.Color.White
        txtNVend_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        txtNVend_.MEUPassaFoco = Solar.Core.SimNao.Sim
        txtNVend_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        txtNVend_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeracao
        txtNVend_.Name = "txtNVend_"
        txtNVend_.PassaFoco = Nothing
        txtNVend_.Size = New System.Drawing.Size(155, 27)
        txtNVend_.SizeHeight = 25
        txtNVend_.TabIndex = 78127
        txtNVend_.UF = Nothing
        txtNVend_.WaterMarkColor = System.Drawing.Color.Silver
        txtNVend_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TitleMode
        txtNVend_.WaterMarkText = "Nome do Vendedor"
        '
        'txtParametro1
        '
        txtParametro1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtParametro1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        txtParametro1.ArrowPersonalized = False
        txtParametro1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Padrao
        txtParametro1.BackColor = System.Drawing.SystemColors.Window
        txtParametro1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        txtParametro1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtParametro1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        txtParametro1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Largest
        txtParametro1.Location = New System.Drawing.Point(574, 56)
        txtParametro1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        txtParametro1.MEUDecimais = 2
        txtParametro1.MEUFocusColor = System.Drawing.Color.Gold
        txtParametro1.MEULostFocusColor = System.Drawing.Color.White
        txtParametro1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        txtParametro1.MEUPassaFoco = Solar.Core.SimNao.Sim
        txtParametro1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        txtParametro1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoNumeracao
        txtParametro1.Name = "txtParametro1"
        txtParametro1.PassaFoco = Nothing
        txtParametro1.Size = New System.Drawing.Size(314, 27)
        txtParametro1.SizeHeight = 25
        txtParametro1.TabIndex = 78002
        txtParametro1.UF = Nothing
        txtParametro1.WaterMarkColor = System.Drawing.Color.Silver
        txtParametro1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.TitleMode
        txtParametro1.WaterMarkText = "Digite o parâmetro para busca"
        '
        'dtFim1
        '
        dtFim1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        dtFim1.ArrowPersonalized = False
        dtFim1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Padrao
        dtFim1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        dtFim1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        dtFim1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        dtFim1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        dtFim1.Location = New System.Drawing.Point(104, 60)
        dtFim1.MEUFocusColor = System.Drawing.Color.Gold
        dtFim1.MEULostFocusColor = System.Drawing.Color.White
        dtFim1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        dtFim1.Name = "dtFim1"
        dtFim1.Size = New System.Drawing.Size(117, 25)
        dtFim1.SizeHeight = 25
        dtFim1.TabIndex = 77998
        dtFim1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        dtFim1.WaterMarkColor = System.Drawing.Color.Silver
        dtFim1.WaterMarkText = "Opcional"
        '
        'dtInicio1
        '
        dtInicio1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        dtInicio1.ArrowPersonalized = False
        dtInicio1.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Padrao
        dtInicio1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        dtInicio1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        dtInicio1.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        dtInicio1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        dtInicio1.Location = New System.Drawing.Point(104, 25)
        dtInicio1.MEUFocusColor = System.Drawing.Color.Gold
        dtInicio1.MEULostFocusColor = System.Drawing.Color.White
        dtInicio1.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        dtInicio1.Name = "dtInicio1"
        dtInicio1.Size = New System.Drawing.Size(117, 25)
        dtInicio1.SizeHeight = 25
        dtInicio1.TabIndex = 77997
        dtInicio1.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        dtInicio1.WaterMarkColor = System.Drawing.Color.Silver
        dtInicio1.WaterMarkText = "Opcional"
        '
        'Label48
        '
        Label48.AutoSize = True
        Label48.ForeColor = System.Drawing.Color.SteelBlue
        Label48.Location = New System.Drawing.Point(101, 6)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(98, 20)
        Label48.TabIndex = 77999
        Label48.Text = "Emitida entre"
        '
        'PictureBox4
        '
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(2, 1)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(96, 84)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 21
        PictureBox4.TabStop = False
        '
        'optDoc
        '
        optDoc.Checked = True
        optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        optDoc.ForeColor = System.Drawing.Color.SteelBlue
        optDoc.Location = New System.Drawing.Point(317, 64)
        optDoc.Name = "optDoc"
        optDoc.Size = New System.Drawing.Size(100, 23)
        optDoc.TabIndex = 78131
        optDoc.TabStop = True
        optDoc.Text = "Documento"
        '
        'TabFechar
        '
        TabFechar.BackColor = System.Drawing.Color.White
        TabFechar.Controls.Add(txtSomaProdutosSelecionados)
        TabFechar.Controls.Add(Label14)
        TabFechar.Controls.Add(txtCanceladasOSa)
        TabFechar.Controls.Add(Label9)
        TabFechar.Controls.Add(Label12)
        TabFechar.Controls.Add(txtTotalPeriodoOSA)
        TabFechar.Controls.Add(gridOSa)
        TabFechar.Controls.Add(dgProdutosOSa)
        TabFechar.Controls.Add(ShapeContainer4)
        TabFechar.Controls.Add(Button2)
        TabFechar.Controls.Add(lblMensagemProcessos3)
        TabFechar.Controls.Add(lblMensagemProdutos3)
        TabFechar.Controls.Add(SolarPanel3)
        TabFechar.ImageIndex = 2
        TabFechar.Location = New System.Drawing.Point(54, 4)
        TabFechar.Name = "TabFechar"
        TabFechar.Size = New System.Drawing.Size(1060, 651)
        TabFechar.TabIndex = 2
        TabFechar.Text = "Fechar O.S"
        '
        'Label14
        '
        Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label14.AutoSize = True
        Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Label14.Location = New System.Drawing.Point(130, 619)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(96, 20)
        Label14.TabIndex = 78301
        Label14.Text = "R$ Produtos :"
        '
        'Label9
        '
        Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.SystemColors.HotTrack
        Label9.Location = New System.Drawing.Point(632, 619)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(91, 20)
        Label9.TabIndex = 78211
        Label9.Text = "Canceladas :"
        '
        'Label12
        '
        Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label12.AutoSize = True
        Label12.ForeColor = System.Drawing.SystemColors.HotTrack
        Label12.Location = New System.Drawing.Point(848, 619)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(88, 20)
        Label12.TabIndex = 78209
        Label12.Text = "Total Geral :"
        '
        'gridOSa
        '
        gridOSa.AllowUserToAddRows = False
        gridOSa.AllowUserToDeleteRows = False
        gridOSa.AllowUserToResizeRows = False
        gridOSa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        gridOSa.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        gridOSa.BackgroundColor = System.Drawing.Color.White
        gridOSa.BorderStyle = System.Windows.Forms.BorderStyle.None
        gridOSa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        gridOSa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        gridOSa.ColumnHeadersHeight = 41
        gridOSa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DocOSA, DEmisOSa, CCliforOSa, NCliforOSa, StatusOSA, VDocOSA, fechar, CVend, CVeicDOS})
        gridOSa.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        gridOSa.DefaultCellStyle = DataGridViewCellStyle28
        gridOSa.EnableHeadersVisualStyles = False
        gridOSa.GridColor = System.Drawing.Color.White
        gridOSa.Location = New System.Drawing.Point(3, 91)
        gridOSa.MultiSelect = False
        gridOSa.Name = "gridOSa"
        gridOSa.ReadOnly = True
        gridOSa.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        gridOSa.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        gridOSa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        gridOSa.Size = New System.Drawing.Size(1055, 220)
        gridOSa.TabIndex = 78206
        '
        'DocOSA
        '
        DocOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DocOSA.DataPropertyName = "Doc"
        DocOSA.HeaderText = "Documento"
        DocOSA.Name = "DocOSA"
        DocOSA.ReadOnly = True
        '
        'DEmisOSa
        '
        DEmisOSa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DEmisOSa.DataPropertyName = "DEmis"
        DEmisOSa.HeaderText = "Emissão"
        DEmisOSa.Name = "DEmisOSa"
        DEmisOSa.ReadOnly = True
        '
        'CCliforOSa
        '
        CCliforOSa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        CCliforOSa.DataPropertyName = "TMP_DOS.CClifor"
        CCliforOSa.HeaderText = "Código"
        CCliforOSa.Name = "CCliforOSa"
        CCliforOSa.ReadOnly = True
        CCliforOSa.Width = 60
        '
        'NCliforOSa
        '
        NCliforOSa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NCliforOSa.DataPropertyName = "TMP_DOS.NClifor"
        NCliforOSa.HeaderText = "Nome da Pessoa"
        NCliforOSa.Name = "NCliforOSa"
        NCliforOSa.ReadOnly = True
        '
        'StatusOSA
        '
        StatusOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        StatusOSA.DataPropertyName = "Status"
        StatusOSA.HeaderText = "Situação"
        StatusOSA.Name = "StatusOSA"
        StatusOSA.ReadOnly = True
        StatusOSA.Visible = False
        '
        'VDocOSA
        '
        VDocOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        VDocOSA.DataPropertyName = "VDoc"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        VDocOSA.DefaultCellStyle = DataGridViewCellStyle30
        VDocOSA.HeaderText = "Valor"
        VDocOSA.Name = "VDocOSA"
        VDocOSA.ReadOnly = True
        VDocOSA.Width = 120
        '
        'fechar
        '
        fechar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        fechar.HeaderText = "Fechar"
        fechar.Name = "fechar"
        fechar.ReadOnly = True
        fechar.Width = 60
        '
        'CVend
        '
        CVend.DataPropertyName = "CVend"
        CVend.HeaderText = "CVend"
        CVend.Name = "CVend"
        CVend.ReadOnly = True
        CVend.Visible = False
        CVend.Width = 76
        '
        'CVeicDOS
        '
        CVeicDOS.DataPropertyName = "CVeic"
        CVeicDOS.HeaderText = "CVeicDOS"
        CVeicDOS.Name = "CVeicDOS"
        CVeicDOS.ReadOnly = True
        CVeicDOS.Visible = False
        '
        'dgProdutosOSa
        '
        dgProdutosOSa.AllowUserToAddRows = False
        dgProdutosOSa.AllowUserToDeleteRows = False
        dgProdutosOSa.AllowUserToResizeRows = False
        dgProdutosOSa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dgProdutosOSa.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        dgProdutosOSa.BackgroundColor = System.Drawing.Color.White
        dgProdutosOSa.BorderStyle = System.Windows.Forms.BorderStyle.None
        dgProdutosOSa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        dgProdutosOSa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgProdutosOSa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        dgProdutosOSa.ColumnHeadersHeight = 41
        dgProdutosOSa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {CProdOSA, RefOSA, NProdOSA, UNOSA, QuantOSA, vUn1OSA, vTotOSA, FecharPOSA, atendOSA, desabOSA, ctecosa, quantOSAEstepe, DocPOSa, vDescOSA, TipoPOSA, idpOSA})
        dgProdutosOSa.Cursor = System.Windows.Forms.Cursors.Hand
        dgProdutosOSa.EnableHeadersVisualStyles = False
        dgProdutosOSa.GridColor = System.Drawing.Color.White
        dgProdutosOSa.Location = New System.Drawing.Point(3, 317)
        dgProdutosOSa.MultiSelect = False
        dgProdutosOSa.Name = "dgProdutosOSa"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        dgProdutosOSa.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        dgProdutosOSa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        dgProdutosOSa.Size = New System.Drawing.Size(1054, 281)
        dgProdutosOSa.TabIndex = 78204
        '
        'CProdOSA
        '
        CProdOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        CProdOSA.DataPropertyName = "CProd"
        DataGridViewCellStyle33.Format = "00000"
        DataGridViewCellStyle33.NullValue = Nothing
        CProdOSA.DefaultCellStyle = DataGridViewCellStyle33
        CProdOSA.HeaderText = "Código"
        CProdOSA.Name = "CProdOSA"
        CProdOSA.ReadOnly = True
        CProdOSA.Width = 80
        '
        'RefOSA
        '
        RefOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        RefOSA.DataPropertyName = "Ref"
        RefOSA.HeaderText = "Referência"
        RefOSA.Name = "RefOSA"
        RefOSA.ReadOnly = True
        '
        'NProdOSA
        '
        NProdOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        NProdOSA.DataPropertyName = "NProd"
        NProdOSA.HeaderText = "Descrição do Produto"
        NProdOSA.Name = "NProdOSA"
        NProdOSA.ReadOnly = True
        '
        'UNOSA
        '
        UNOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        UNOSA.DataPropertyName = "UN"
        UNOSA.HeaderText = "UN"
        UNOSA.Name = "UNOSA"
        UNOSA.ReadOnly = True
        UNOSA.ToolTipText = "Unidade de Medida"
        UNOSA.Visible = False
        UNOSA.Width = 40
        '
        'QuantOSA
        '
        QuantOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        QuantOSA.DataPropertyName = "Quant"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N4"
        DataGridViewCellStyle34.NullValue = "1,00"
        QuantOSA.DefaultCellStyle = DataGridViewCellStyle34
        QuantOSA.HeaderText = "Quantidade"
        QuantOSA.Name = "QuantOSA"
        '
        'vUn1OSA
        '
        vUn1OSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        vUn1OSA.DataPropertyName = "vUn1"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N10"
        DataGridViewCellStyle35.NullValue = "0,00"
        vUn1OSA.DefaultCellStyle = DataGridViewCellStyle35
        vUn1OSA.HeaderText = "Valor"
        vUn1OSA.Name = "vUn1OSA"
        vUn1OSA.ReadOnly = True
        vUn1OSA.ToolTipText = "Informar o valor unitário de comercialização do produto"
        vUn1OSA.Width = 120
        '
        'vTotOSA
        '
        vTotOSA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        vTotOSA.DataPropertyName = "vTot"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = "0,00"
        vTotOSA.DefaultCellStyle = DataGridViewCellStyle36
        vTotOSA.HeaderText = "Total"
        vTotOSA.Name = "vTotOSA"
        vTotOSA.ReadOnly = True
        vTotOSA.Width = 120
        '
        'FecharPOSA
        '
        FecharPOSA.DataPropertyName = "FecharPOSA"
        FecharPOSA.HeaderText = "Incluir"
        FecharPOSA.Name = "FecharPOSA"
        FecharPOSA.Width = 54
        '
        'atendOSA
        '
        atendOSA.DataPropertyName = "atend"
        atendOSA.HeaderText = "atend"
        atendOSA.Name = "atendOSA"
        atendOSA.Visible = False
        atendOSA.Width = 72
        '
        'desabOSA
        '
        desabOSA.DataPropertyName = "desab"
        desabOSA.HeaderText = "desab"
        desabOSA.Name = "desabOSA"
        desabOSA.Visible = False
        desabOSA.Width = 55
        '
        'ctecosa
        '
        ctecosa.DataPropertyName = "ctec"
        ctecosa.HeaderText = "ctec"
        ctecosa.Name = "ctecosa"
        ctecosa.Visible = False
        ctecosa.Width = 61
        '
        'quantOSAEstepe
        '
        quantOSAEstepe.DataPropertyName = "quantOSA"
        quantOSAEstepe.HeaderText = "quantOSAEstepe"
        quantOSAEstepe.Name = "quantOSAEstepe"
        quantOSAEstepe.Visible = False
        quantOSAEstepe.Width = 145
        '
        'DocPOSa
        '
        DocPOSa.DataPropertyName = "Doc"
        DocPOSa.HeaderText = "DocPOSa"
        DocPOSa.Name = "DocPOSa"
        DocPOSa.Visible = False
        DocPOSa.Width = 96
        '
        'vDescOSA
        '
        vDescOSA.DataPropertyName = "ADesc"
        vDescOSA.HeaderText = "vDescOSA"
        vDescOSA.Name = "vDescOSA"
        vDescOSA.Visible = False
        vDescOSA.Width = 102
        '
        'TipoPOSA
        '
        TipoPOSA.DataPropertyName = "Tipo"
        TipoPOSA.HeaderText = "TipoPOSA"
        TipoPOSA.Name = "TipoPOSA"
        TipoPOSA.Visible = False
        TipoPOSA.Width = 101
        '
        'idpOSA
        '
        idpOSA.DataPropertyName = "ID"
        idpOSA.HeaderText = "idpOSA"
        idpOSA.Name = "idpOSA"
        idpOSA.Visible = False
        idpOSA.Width = 85
        '
        'ShapeContainer4
        '
        ShapeContainer4.Location = New System.Drawing.Point(0, 90)
        ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer4.Name = "ShapeContainer4"
        ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {LineShape7})
        ShapeContainer4.Size = New System.Drawing.Size(1060, 561)
        ShapeContainer4.TabIndex = 78208
        ShapeContainer4.TabStop = False
        '
        'LineShape7
        '
        LineShape7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LineShape7.BorderColor = System.Drawing.SystemColors.ControlDark
        LineShape7.Name = "LineShape7"
        LineShape7.X1 = -51
        LineShape7.X2 = 1112
        LineShape7.Y1 = 515
    End Sub

End Class
