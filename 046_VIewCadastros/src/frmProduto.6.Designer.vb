Partial Class frmProduto
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProduto))
        Dim ChartArea14 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend10 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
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
        Me.Chart4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea14.AxisX.Title = "Período"
        ChartArea14.AxisX.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea14.AxisY.Title = "Variação"
        ChartArea14.AxisY.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea14.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea14)
        Me.Chart4.Cursor = System.Windows.Forms.Cursors.Hand
        Legend10.ForeColor = System.Drawing.SystemColors.HotTrack
        Legend10.Name = "Entradas X Saídas"
        Me.Chart4.Legends.Add(Legend10)
        Me.Chart4.Location = New System.Drawing.Point(873, 364)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Me.Chart4.Size = New System.Drawing.Size(278, 228)
        Me.Chart4.TabIndex = 78188
        Me.Chart4.Text = "Chart4"
        '
        'gridIVP
        '
        Me.gridIVP.AllowUserToAddRows = False
        Me.gridIVP.AllowUserToDeleteRows = False
        Me.gridIVP.AllowUserToResizeRows = False
        Me.gridIVP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridIVP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridIVP.BackgroundColor = System.Drawing.Color.White
        Me.gridIVP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridIVP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridIVP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.gridIVP.ColumnHeadersHeight = 40
        Me.gridIVP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DocS, Me.DEmisS, Me.TipoS, Me.FisicoOLD, Me.FisicoMOV, Me.FisicoAT, Me.FiscalOlD, Me.FiscalMOV, Me.FiscalAT})
        Me.gridIVP.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridIVP.DefaultCellStyle = DataGridViewCellStyle18
        Me.gridIVP.EnableHeadersVisualStyles = False
        Me.gridIVP.GridColor = System.Drawing.Color.White
        Me.gridIVP.Location = New System.Drawing.Point(3, 361)
        Me.gridIVP.Name = "gridIVP"
        Me.gridIVP.ReadOnly = True
        Me.gridIVP.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridIVP.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.gridIVP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridIVP.Size = New System.Drawing.Size(865, 231)
        Me.gridIVP.TabIndex = 78007
        Me.ToolTip1.SetToolTip(Me.gridIVP, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'DocS
        '
        Me.DocS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DocS.DataPropertyName = "Doc"
        Me.DocS.HeaderText = "Documento"
        Me.DocS.Name = "DocS"
        Me.DocS.ReadOnly = True
        '
        'DEmisS
        '
        Me.DEmisS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmisS.DataPropertyName = "DEmis"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle20.Format = "d"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DEmisS.DefaultCellStyle = DataGridViewCellStyle20
        Me.DEmisS.HeaderText = "Movimento"
        Me.DEmisS.Name = "DEmisS"
        Me.DEmisS.ReadOnly = True
        '
        'TipoS
        '
        Me.TipoS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoS.DataPropertyName = "Tipo"
        Me.TipoS.HeaderText = "Tipo"
        Me.TipoS.Name = "TipoS"
        Me.TipoS.ReadOnly = True
        Me.TipoS.Width = 70
        '
        'FisicoOLD
        '
        Me.FisicoOLD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FisicoOLD.DataPropertyName = "FisicoOLD"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle21.Format = "n2"
        DataGridViewCellStyle21.NullValue = "0,00"
        Me.FisicoOLD.DefaultCellStyle = DataGridViewCellStyle21
        Me.FisicoOLD.HeaderText = "Fisico Ant."
        Me.FisicoOLD.Name = "FisicoOLD"
        Me.FisicoOLD.ReadOnly = True
        Me.FisicoOLD.ToolTipText = "Fisico Antes da Movimentação"
        Me.FisicoOLD.Width = 90
        '
        'FisicoMOV
        '
        Me.FisicoMOV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FisicoMOV.DataPropertyName = "FisicoMOV"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle22.Format = "n2"
        DataGridViewCellStyle22.NullValue = "0,00"
        Me.FisicoMOV.DefaultCellStyle = DataGridViewCellStyle22
        Me.FisicoMOV.HeaderText = "Fisico Mov."
        Me.FisicoMOV.Name = "FisicoMOV"
        Me.FisicoMOV.ReadOnly = True
        Me.FisicoMOV.ToolTipText = "Fisico Movimentado"
        Me.FisicoMOV.Width = 90
        '
        'FisicoAT
        '
        Me.FisicoAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FisicoAT.DataPropertyName = "FisicoAT"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle23.Format = "n2"
        DataGridViewCellStyle23.NullValue = "0,00"
        Me.FisicoAT.DefaultCellStyle = DataGridViewCellStyle23
        Me.FisicoAT.HeaderText = "Fisico Atu."
        Me.FisicoAT.Name = "FisicoAT"
        Me.FisicoAT.ReadOnly = True
        Me.FisicoAT.ToolTipText = "Fisico depois da Movimentação"
        Me.FisicoAT.Width = 90
        '
        'FiscalOlD
        '
        Me.FiscalOlD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FiscalOlD.DataPropertyName = "FiscalOlD"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle24.Format = "n2"
        DataGridViewCellStyle24.NullValue = "0,00"
        Me.FiscalOlD.DefaultCellStyle = DataGridViewCellStyle24
        Me.FiscalOlD.HeaderText = "Fiscal Ant."
        Me.FiscalOlD.Name = "FiscalOlD"
        Me.FiscalOlD.ReadOnly = True
        Me.FiscalOlD.ToolTipText = "Fiscal Antes da Movimentação"
        Me.FiscalOlD.Width = 90
        '
        'FiscalMOV
        '
        Me.FiscalMOV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FiscalMOV.DataPropertyName = "FiscalMOV"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle25.Format = "n2"
        DataGridViewCellStyle25.NullValue = "0,00"
        Me.FiscalMOV.DefaultCellStyle = DataGridViewCellStyle25
        Me.FiscalMOV.HeaderText = "Fiscal Mov."
        Me.FiscalMOV.Name = "FiscalMOV"
        Me.FiscalMOV.ReadOnly = True
        Me.FiscalMOV.ToolTipText = "Fiscal Movimentado"
        Me.FiscalMOV.Width = 90
        '
        'FiscalAT
        '
        Me.FiscalAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FiscalAT.DataPropertyName = "FiscalAT"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle26.Format = "n2"
        DataGridViewCellStyle26.NullValue = "0,00"
        Me.FiscalAT.DefaultCellStyle = DataGridViewCellStyle26
        Me.FiscalAT.HeaderText = "Fiscal Atu."
        Me.FiscalAT.Name = "FiscalAT"
        Me.FiscalAT.ReadOnly = True
        Me.FiscalAT.ToolTipText = "Fiscal depois da Movimentação"
        Me.FiscalAT.Width = 90
        '
        'gridES
        '
        Me.gridES.AllowUserToAddRows = False
        Me.gridES.AllowUserToDeleteRows = False
        Me.gridES.AllowUserToResizeRows = False
        Me.gridES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridES.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridES.BackgroundColor = System.Drawing.Color.White
        Me.gridES.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridES.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.gridES.ColumnHeadersHeight = 43
        Me.gridES.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Doc, Me.DEmis, Me.Tipo, Me.EFiscal, Me.EFisico, Me.SFiscal, Me.SFisico, Me.VUn1, Me.CClifor, Me.NCLifor, Me.CCoi, Me.NCoi})
        Me.gridES.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridES.DefaultCellStyle = DataGridViewCellStyle28
        Me.gridES.EnableHeadersVisualStyles = False
        Me.gridES.GridColor = System.Drawing.Color.White
        Me.gridES.Location = New System.Drawing.Point(3, 139)
        Me.gridES.Name = "gridES"
        Me.gridES.ReadOnly = True
        Me.gridES.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.gridES.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridES.Size = New System.Drawing.Size(1148, 216)
        Me.gridES.TabIndex = 78006
        Me.ToolTip1.SetToolTip(Me.gridES, "De Duplo Clique na Linha para carregar o Documento.")
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle30.Format = "d"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle30
        Me.DEmis.HeaderText = "Data"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        '
        'Tipo
        '
        Me.Tipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        '
        'EFiscal
        '
        Me.EFiscal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EFiscal.DataPropertyName = "EFiscal"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle31.Format = "n3"
        DataGridViewCellStyle31.NullValue = "0,00"
        Me.EFiscal.DefaultCellStyle = DataGridViewCellStyle31
        Me.EFiscal.HeaderText = "Ent.Fiscal"
        Me.EFiscal.Name = "EFiscal"
        Me.EFiscal.ReadOnly = True
        Me.EFiscal.ToolTipText = "Entrada Fiscal"
        '
        'EFisico
        '
        Me.EFisico.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.EFisico.DataPropertyName = "EFisico"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle32.Format = "n3"
        DataGridViewCellStyle32.NullValue = "0,00"
        Me.EFisico.DefaultCellStyle = DataGridViewCellStyle32
        Me.EFisico.HeaderText = "Ent.Físico"
        Me.EFisico.Name = "EFisico"
        Me.EFisico.ReadOnly = True
        Me.EFisico.ToolTipText = "Entrada Físico"
        '
        'SFiscal
        '
        Me.SFiscal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SFiscal.DataPropertyName = "SFiscal"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle33.Format = "n3"
        DataGridViewCellStyle33.NullValue = "0,00"
        Me.SFiscal.DefaultCellStyle = DataGridViewCellStyle33
        Me.SFiscal.HeaderText = "Sai.Fiscal"
        Me.SFiscal.Name = "SFiscal"
        Me.SFiscal.ReadOnly = True
        Me.SFiscal.ToolTipText = "Saída Fiscal"
        '
        'SFisico
        '
        Me.SFisico.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SFisico.DataPropertyName = "SFisico"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle34.Format = "n3"
        DataGridViewCellStyle34.NullValue = "0,00"
        Me.SFisico.DefaultCellStyle = DataGridViewCellStyle34
        Me.SFisico.HeaderText = "Sai.Físico"
        Me.SFisico.Name = "SFisico"
        Me.SFisico.ReadOnly = True
        Me.SFisico.ToolTipText = "Saída Físico"
        '
        'VUn1
        '
        Me.VUn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VUn1.DataPropertyName = "VUn1"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle35.Format = "n2"
        Me.VUn1.DefaultCellStyle = DataGridViewCellStyle35
        Me.VUn1.HeaderText = "Valor"
        Me.VUn1.Name = "VUn1"
        Me.VUn1.ReadOnly = True
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 60
        '
        'NCLifor
        '
        Me.NCLifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NCLifor.DataPropertyName = "NCLifor"
        Me.NCLifor.HeaderText = "Pessoa"
        Me.NCLifor.Name = "NCLifor"
        Me.NCLifor.ReadOnly = True
        '
        'CCoi
        '
        Me.CCoi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCoi.DataPropertyName = "CCoi"
        Me.CCoi.HeaderText = "Código"
        Me.CCoi.Name = "CCoi"
        Me.CCoi.ReadOnly = True
        Me.CCoi.Width = 60
        '
        'NCoi
        '
        Me.NCoi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NCoi.DataPropertyName = "NCoi"
        Me.NCoi.HeaderText = "Descrição da Operação Interna"
        Me.NCoi.Name = "NCoi"
        Me.NCoi.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel1.Controls.Add(Me.dtFim)
        Me.Panel1.Controls.Add(Me.dtInicio)
        Me.Panel1.Controls.Add(Me.chkOSAberta)
        Me.Panel1.Controls.Add(Me.lblSaídasFc)
        Me.Panel1.Controls.Add(Me.lblEntradasFc)
        Me.Panel1.Controls.Add(Me.chkFiscal)
        Me.Panel1.Controls.Add(Me.chkFisico)
        Me.Panel1.Controls.Add(Me.chkAnaliseParalela)
        Me.Panel1.Controls.Add(Me.chkInvent)
        Me.Panel1.Controls.Add(Me.chkSaidas)
        Me.Panel1.Controls.Add(Me.chkEntradas)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.lblSaídasFis)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.lblEntradasFis)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.lblNProd)
        Me.Panel1.Controls.Add(Me.ShapeContainer4)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1149, 133)
        Me.Panel1.TabIndex = 3
        '
        'dtFim
        '
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(131, 105)
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 26)
        Me.dtFim.TabIndex = 78312
        '
        'dtInicio
        '
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(9, 105)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 26)
        Me.dtInicio.TabIndex = 78311
        '
        'chkOSAberta
        '
        Me.chkOSAberta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOSAberta.AutoSize = True
        Me.chkOSAberta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOSAberta.ForeColor = System.Drawing.Color.Yellow
        Me.chkOSAberta.Location = New System.Drawing.Point(789, 84)
        Me.chkOSAberta.Name = "chkOSAberta"
        Me.chkOSAberta.Size = New System.Drawing.Size(108, 23)
        Me.chkOSAberta.TabIndex = 27
        Me.chkOSAberta.Text = "O.S Aberta"
        Me.ToolTip1.SetToolTip(Me.chkOSAberta, "Apenas em Caso de o sistema estar configurado para movimentar estoque nestas oper" & _
        "ações.")
        Me.chkOSAberta.UseVisualStyleBackColor = True
        '
        'lblSaídasFc
        '
        Me.lblSaídasFc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaídasFc.BackColor = System.Drawing.Color.Transparent
        Me.lblSaídasFc.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblSaídasFc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSaídasFc.Location = New System.Drawing.Point(909, 99)
        Me.lblSaídasFc.Name = "lblSaídasFc"
        Me.lblSaídasFc.Size = New System.Drawing.Size(114, 32)
        Me.lblSaídasFc.TabIndex = 26
        Me.lblSaídasFc.Text = "0,00"
        Me.lblSaídasFc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblSaídasFc, "Saídas Fiscal")
        '
        'lblEntradasFc
        '
        Me.lblEntradasFc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEntradasFc.BackColor = System.Drawing.Color.Transparent
        Me.lblEntradasFc.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblEntradasFc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEntradasFc.Location = New System.Drawing.Point(908, 41)
        Me.lblEntradasFc.Name = "lblEntradasFc"
        Me.lblEntradasFc.Size = New System.Drawing.Size(114, 32)
        Me.lblEntradasFc.TabIndex = 25
        Me.lblEntradasFc.Text = "0,00"
        Me.lblEntradasFc.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblEntradasFc, "Entradas Fiscal")
        '
        'chkFiscal
        '
        Me.chkFiscal.AutoSize = True
        Me.chkFiscal.Checked = True
        Me.chkFiscal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFiscal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFiscal.ForeColor = System.Drawing.Color.GreenYellow
        Me.chkFiscal.Location = New System.Drawing.Point(646, 111)
        Me.chkFiscal.Name = "chkFiscal"
        Me.chkFiscal.Size = New System.Drawing.Size(73, 23)
        Me.chkFiscal.TabIndex = 24
        Me.chkFiscal.Text = "Fiscal"
        Me.chkFiscal.UseVisualStyleBackColor = True
        '
        'chkFisico
        '
        Me.chkFisico.AutoSize = True
        Me.chkFisico.Checked = True
        Me.chkFisico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFisico.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFisico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkFisico.Location = New System.Drawing.Point(566, 111)
        Me.chkFisico.Name = "chkFisico"
        Me.chkFisico.Size = New System.Drawing.Size(74, 23)
        Me.chkFisico.TabIndex = 23
        Me.chkFisico.Text = "Físico"
        Me.chkFisico.UseVisualStyleBackColor = True
        '
        'chkAnaliseParalela
        '
        Me.chkAnaliseParalela.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAnaliseParalela.AutoSize = True
        Me.chkAnaliseParalela.Checked = True
        Me.chkAnaliseParalela.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnaliseParalela.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnaliseParalela.ForeColor = System.Drawing.Color.Yellow
        Me.chkAnaliseParalela.Location = New System.Drawing.Point(604, 84)
        Me.chkAnaliseParalela.Name = "chkAnaliseParalela"
        Me.chkAnaliseParalela.Size = New System.Drawing.Size(179, 23)
        Me.chkAnaliseParalela.TabIndex = 22
        Me.chkAnaliseParalela.Text = "Inventários Paralelo"
        Me.chkAnaliseParalela.UseVisualStyleBackColor = True
        '
        'chkInvent
        '
        Me.chkInvent.AutoSize = True
        Me.chkInvent.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvent.ForeColor = System.Drawing.Color.Yellow
        Me.chkInvent.Location = New System.Drawing.Point(447, 111)
        Me.chkInvent.Name = "chkInvent"
        Me.chkInvent.Size = New System.Drawing.Size(113, 23)
        Me.chkInvent.TabIndex = 21
        Me.chkInvent.Text = "Inventários"
        Me.chkInvent.UseVisualStyleBackColor = True
        '
        'chkSaidas
        '
        Me.chkSaidas.AutoSize = True
        Me.chkSaidas.Checked = True
        Me.chkSaidas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaidas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaidas.ForeColor = System.Drawing.Color.Yellow
        Me.chkSaidas.Location = New System.Drawing.Point(361, 111)
        Me.chkSaidas.Name = "chkSaidas"
        Me.chkSaidas.Size = New System.Drawing.Size(80, 23)
        Me.chkSaidas.TabIndex = 20
        Me.chkSaidas.Text = "Saídas"
        Me.chkSaidas.UseVisualStyleBackColor = True
        '
        'chkEntradas
        '
        Me.chkEntradas.AutoSize = True
        Me.chkEntradas.Checked = True
        Me.chkEntradas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEntradas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntradas.ForeColor = System.Drawing.Color.Yellow
        Me.chkEntradas.Location = New System.Drawing.Point(258, 111)
        Me.chkEntradas.Name = "chkEntradas"
        Me.chkEntradas.Size = New System.Drawing.Size(97, 23)
        Me.chkEntradas.TabIndex = 19
        Me.chkEntradas.Text = "Entradas"
        Me.chkEntradas.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Snow
        Me.Label17.Location = New System.Drawing.Point(254, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(221, 22)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Incluir na Pesquisa..."
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(6, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(221, 22)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Movimentado Entre.."
        '
        'lblSaídasFis
        '
        Me.lblSaídasFis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaídasFis.BackColor = System.Drawing.Color.Transparent
        Me.lblSaídasFis.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblSaídasFis.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblSaídasFis.Location = New System.Drawing.Point(1029, 99)
        Me.lblSaídasFis.Name = "lblSaídasFis"
        Me.lblSaídasFis.Size = New System.Drawing.Size(114, 32)
        Me.lblSaídasFis.TabIndex = 7
        Me.lblSaídasFis.Text = "0,00"
        Me.lblSaídasFis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblSaídasFis, "Saídas Físico")
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(908, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 32)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Saídas"
        '
        'lblEntradasFis
        '
        Me.lblEntradasFis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEntradasFis.BackColor = System.Drawing.Color.Transparent
        Me.lblEntradasFis.Font = New System.Drawing.Font("Segoe UI Semibold", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblEntradasFis.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblEntradasFis.Location = New System.Drawing.Point(1028, 41)
        Me.lblEntradasFis.Name = "lblEntradasFis"
        Me.lblEntradasFis.Size = New System.Drawing.Size(114, 32)
        Me.lblEntradasFis.TabIndex = 5
        Me.lblEntradasFis.Text = "0,00"
        Me.lblEntradasFis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblEntradasFis, "Entradas Físico")
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(907, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 32)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Entradas"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(5, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(229, 32)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Produto Analisado"
        '
        'lblNProd
        '
        Me.lblNProd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNProd.Font = New System.Drawing.Font("Segoe UI Light", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNProd.ForeColor = System.Drawing.Color.White
        Me.lblNProd.Location = New System.Drawing.Point(6, 48)
        Me.lblNProd.Name = "lblNProd"
        Me.lblNProd.Size = New System.Drawing.Size(872, 25)
        Me.lblNProd.TabIndex = 2
        Me.lblNProd.Text = "Produto Analisado"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape9, Me.LineShape8, Me.LineShape7})
        Me.ShapeContainer4.Size = New System.Drawing.Size(1149, 133)
        Me.ShapeContainer4.TabIndex = 3
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape9
        '
        Me.LineShape9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape9.BorderColor = System.Drawing.Color.White
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 9
        Me.LineShape9.X2 = 896
        Me.LineShape9.Y1 = 80
        Me.LineShape9.Y2 = 80
        '
        'LineShape8
        '
        Me.LineShape8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape8.BorderColor = System.Drawing.Color.White
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 899
        Me.LineShape8.X2 = 900
        Me.LineShape8.Y1 = 10
        Me.LineShape8.Y2 = 121
        '
        'LineShape7
        '
        Me.LineShape7.BorderColor = System.Drawing.Color.White
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 10
        Me.LineShape7.X2 = 226
        Me.LineShape7.Y1 = 41
        Me.LineShape7.Y2 = 41
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape11, Me.LineShape10})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1148, 589)
        Me.ShapeContainer3.TabIndex = 78008
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape11
        '
        Me.LineShape11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LineShape11.BorderColor = System.Drawing.Color.Silver
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 865
        Me.LineShape11.X2 = 867
        Me.LineShape11.Y1 = 361
        Me.LineShape11.Y2 = 584
        '
        'LineShape10
        '
        Me.LineShape10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape10.BorderColor = System.Drawing.Color.Silver
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = -1
        Me.LineShape10.X2 = 1155
        Me.LineShape10.Y1 = 357
        Me.LineShape10.Y2 = 357
        '
        'lblAnalise2
        '
        Me.lblAnalise2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAnalise2.BackColor = System.Drawing.Color.White
        Me.lblAnalise2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblAnalise2.FlatAppearance.BorderSize = 0
        Me.lblAnalise2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblAnalise2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblAnalise2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAnalise2.ForeColor = System.Drawing.Color.Gray
        Me.lblAnalise2.Image = CType(resources.GetObject("lblAnalise2.Image"), System.Drawing.Image)
        Me.lblAnalise2.Location = New System.Drawing.Point(35, 411)
        Me.lblAnalise2.Name = "lblAnalise2"
        Me.lblAnalise2.Size = New System.Drawing.Size(795, 167)
        Me.lblAnalise2.TabIndex = 78010
        Me.lblAnalise2.Text = "Não foi encontrado nenhum registro!"
        Me.lblAnalise2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblAnalise2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblAnalise2.UseVisualStyleBackColor = False
        Me.lblAnalise2.Visible = False
        '
        'lblAnalise1
        '
        Me.lblAnalise1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnalise1.BackColor = System.Drawing.Color.White
        Me.lblAnalise1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblAnalise1.FlatAppearance.BorderSize = 0
        Me.lblAnalise1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblAnalise1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblAnalise1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAnalise1.ForeColor = System.Drawing.Color.Gray
        Me.lblAnalise1.Image = CType(resources.GetObject("lblAnalise1.Image"), System.Drawing.Image)
        Me.lblAnalise1.Location = New System.Drawing.Point(35, 184)
        Me.lblAnalise1.Name = "lblAnalise1"
        Me.lblAnalise1.Size = New System.Drawing.Size(1071, 161)
        Me.lblAnalise1.TabIndex = 78009
        Me.lblAnalise1.Text = "Não foi encontrado nenhum registro!"
        Me.lblAnalise1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblAnalise1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblAnalise1.UseVisualStyleBackColor = False
        Me.lblAnalise1.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "analiseProdutoVermelhpo128.png")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 6.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label18.Location = New System.Drawing.Point(768, 693)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(265, 21)
        Me.Label18.TabIndex = 78070
        Me.Label18.Text = "Valores e Disponibilidade (Dados apenas para Visualização)"
        Me.Label18.Visible = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLimpar.AutoSize = True
        Me.btnLimpar.BackColor = System.Drawing.Color.LightGray
        Me.btnLimpar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnLimpar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnLimpar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnLimpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.ForeColor = System.Drawing.Color.Black
        Me.btnLimpar.Location = New System.Drawing.Point(1032, 685)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 77956
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPesquisar.AutoSize = True
        Me.btnPesquisar.BackColor = System.Drawing.Color.LightGray
        Me.btnPesquisar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPesquisar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnPesquisar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnPesquisar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnPesquisar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPesquisar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisar.ForeColor = System.Drawing.Color.Black
        Me.btnPesquisar.Location = New System.Drawing.Point(391, 684)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 77952
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(265, 684)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 77951
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
        '
        'btnEditar
        '
        Me.btnEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditar.AutoSize = True
        Me.btnEditar.BackColor = System.Drawing.Color.LightGray
        Me.btnEditar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEditar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditar.ForeColor = System.Drawing.Color.Black
        Me.btnEditar.Location = New System.Drawing.Point(139, 684)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(120, 30)
        Me.btnEditar.TabIndex = 77950
        Me.btnEditar.Tag = "nao"
        Me.btnEditar.Text = "&Editar"
        Me.btnEditar.UseVisualStyleBackColor = False
        '
        'btnNovo
        '
        Me.btnNovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNovo.AutoSize = True
        Me.btnNovo.BackColor = System.Drawing.Color.LightGray
        Me.btnNovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovo.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnNovo.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnNovo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnNovo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovo.ForeColor = System.Drawing.Color.Black
        Me.btnNovo.Location = New System.Drawing.Point(13, 684)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 77949
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'btnRepetir
        '
        Me.btnRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRepetir.AutoSize = True
        Me.btnRepetir.BackColor = System.Drawing.Color.LightGray
        Me.btnRepetir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepetir.Enabled = False
        Me.btnRepetir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnRepetir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnRepetir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnRepetir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
    End Sub

End Class
