Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Blue
        dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Regular
        dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        dtInicio.Location = New System.Drawing.Point(107, 47)
        dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        dtInicio.MEULostFocusColor = System.Drawing.Color.White
        dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        dtInicio.Name = "dtInicio"
        dtInicio.Size = New System.Drawing.Size(117, 25)
        dtInicio.SizeHeight = 25
        dtInicio.TabIndex = 0
        dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        dtInicio.WaterMarkText = "Opcional"
        'Label8
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Green
        Me.Label8.Image = My.Resources.Resources.filtroVerde16
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(948, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 78282
        Me.Label8.Text = "     Responsável"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Visible = False
        'Label7
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Image = My.Resources.Resources.entradasAzul16
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.Location = New System.Drawing.Point(267, 558)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 78280
        Me.Label7.Text = "      Saldo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtSaldo
        Me.txtSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSaldo.BackColor = System.Drawing.SystemColors.Highlight
        Me.txtSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldo.ForeColor = System.Drawing.Color.White
        Me.txtSaldo.Location = New System.Drawing.Point(270, 577)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(126, 24)
        Me.txtSaldo.TabIndex = 78279
        Me.txtSaldo.Text = "0,00"
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSaldo, "Total Saldo")
        'Label32
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Image = My.Resources.Resources.entradasVermelho16
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label32.Location = New System.Drawing.Point(135, 558)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(115, 16)
        Me.Label32.TabIndex = 78278
        Me.Label32.Text = "      Devoluções"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtDevolucao
        Me.txtDevolucao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDevolucao.BackColor = System.Drawing.Color.Red
        Me.txtDevolucao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDevolucao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevolucao.ForeColor = System.Drawing.Color.White
        Me.txtDevolucao.Location = New System.Drawing.Point(138, 577)
        Me.txtDevolucao.Name = "txtDevolucao"
        Me.txtDevolucao.Size = New System.Drawing.Size(126, 24)
        Me.txtDevolucao.TabIndex = 78277
        Me.txtDevolucao.Text = "0,00"
        Me.txtDevolucao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDevolucao, "Total Devoluções")
        'Label33
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Label33.Image = My.Resources.Resources.entradasVerde216
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label33.Location = New System.Drawing.Point(3, 558)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(126, 16)
        Me.Label33.TabIndex = 78276
        Me.Label33.Text = "    Total Entradas"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        'txtTotalGeral
        Me.txtTotalGeral.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotalGeral.BackColor = System.Drawing.Color.LightGreen
        Me.txtTotalGeral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGeral.Location = New System.Drawing.Point(6, 577)
        Me.txtTotalGeral.Name = "txtTotalGeral"
        Me.txtTotalGeral.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalGeral.TabIndex = 78275
        Me.txtTotalGeral.Text = "0,00"
        Me.txtTotalGeral.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalGeral, "Total das Entradas")
        'dgEntradas
        Me.dgEntradas.AllowDrop = True
        Me.dgEntradas.AllowUserToAddRows = False
        Me.dgEntradas.AllowUserToDeleteRows = False
        Me.dgEntradas.AllowUserToOrderColumns = True
        Me.dgEntradas.AllowUserToResizeRows = False
        Me.dgEntradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEntradas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgEntradas.BackgroundColor = System.Drawing.Color.White
        Me.dgEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgEntradas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEntradas.ColumnHeadersHeight = 40
        Me.dgEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DMov, Me.DEmis, Me.Doc, Me.Fornecedor, Me.Operacao, Me.NResp, Me.VDoc, Me.ID, Me.Devol, Me.NCLifor, Me.DAR, Me.Imprimir, Me.xml, Me.CCoi, Me.CClifor, Me.NCoi, Me.CGC, Me.mdfe, Me.CHVNFE})
        Me.dgEntradas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEntradas.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgEntradas.EnableHeadersVisualStyles = False
        Me.dgEntradas.GridColor = System.Drawing.Color.White
        Me.dgEntradas.Location = New System.Drawing.Point(3, 111)
        Me.dgEntradas.Name = "dgEntradas"
        Me.dgEntradas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgEntradas.RowHeadersWidth = 30
        Me.dgEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgEntradas.Size = New System.Drawing.Size(996, 233)
        Me.dgEntradas.TabIndex = 78020
        Me.ToolTip1.SetToolTip(Me.dgEntradas, "DUPLO clique na linha também marcará ela VISUALMENTE como CONCILIADA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não se preocupe... O Resultado desta operação é apenas VISUAL.")
        'DMov
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle4
        Me.DMov.HeaderText = "Movimento"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        'DEmis
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle5
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DEmis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        'Doc
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 110
        'Fornecedor
        Me.Fornecedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Fornecedor.DataPropertyName = "Fornecedor"
        Me.Fornecedor.HeaderText = "Fornecedor"
        Me.Fornecedor.Name = "Fornecedor"
        Me.Fornecedor.ReadOnly = True
        'Operacao
        Me.Operacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Operacao.DataPropertyName = "Operacao"
        Me.Operacao.HeaderText = "Operação"
        Me.Operacao.Name = "Operacao"
        Me.Operacao.ReadOnly = True
        'NResp
        Me.NResp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NResp.DataPropertyName = "NResp"
        Me.NResp.HeaderText = "Responsavel"
        Me.NResp.Name = "NResp"
        Me.NResp.ReadOnly = True
        Me.NResp.Width = 130
        'VDoc
        Me.VDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc.DataPropertyName = "VDoc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.VDoc.DefaultCellStyle = DataGridViewCellStyle6
        Me.VDoc.HeaderText = "R$ Valor"
        Me.VDoc.Name = "VDoc"
        Me.VDoc.ReadOnly = True
        Me.VDoc.Width = 115
        'ID
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 49
        'Devol
        Me.Devol.DataPropertyName = "Devol"
        Me.Devol.HeaderText = "Devol"
        Me.Devol.Name = "Devol"
        Me.Devol.ReadOnly = True
        Me.Devol.Visible = False
        Me.Devol.Width = 54
        'NCLifor
        Me.NCLifor.DataPropertyName = "NCLifor"
        Me.NCLifor.HeaderText = "NCLifor"
        Me.NCLifor.Name = "NCLifor"
        Me.NCLifor.ReadOnly = True
        Me.NCLifor.Visible = False
        Me.NCLifor.Width = 84
        'DAR
        Me.DAR.DataPropertyName = "DAR"
        Me.DAR.HeaderText = "caminhoXML"
        Me.DAR.Name = "DAR"
        Me.DAR.ReadOnly = True
        Me.DAR.Visible = False
        Me.DAR.Width = 120
        'Imprimir
        Me.Imprimir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Imprimir.DataPropertyName = "Imprimir"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.Imprimir.DefaultCellStyle = DataGridViewCellStyle7
        Me.Imprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Imprimir.HeaderText = "Imprimir"
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ReadOnly = True
        Me.Imprimir.Text = "Imprimir"
        Me.Imprimir.UseColumnTextForButtonValue = True
        Me.Imprimir.Width = 80
        'xml
        Me.xml.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.xml.DataPropertyName = "xml"
        Me.xml.HeaderText = "XML"
        Me.xml.Image = My.Resources.Resources.xmlVermelho16
        Me.xml.Name = "xml"
        Me.xml.ReadOnly = True
        Me.xml.Width = 60
        'CCoi
        Me.CCoi.DataPropertyName = "CCoi"
        DataGridViewCellStyle8.Format = "#####"
        DataGridViewCellStyle8.NullValue = "0"
        Me.CCoi.DefaultCellStyle = DataGridViewCellStyle8
        Me.CCoi.HeaderText = "CCoi"
        Me.CCoi.Name = "CCoi"
        Me.CCoi.ReadOnly = True
        Me.CCoi.Visible = False
        Me.CCoi.Width = 65
        'CClifor
        Me.CClifor.DataPropertyName = "CClifor"
        DataGridViewCellStyle9.Format = "#####"
        DataGridViewCellStyle9.NullValue = "0"
        Me.CClifor.DefaultCellStyle = DataGridViewCellStyle9
        Me.CClifor.HeaderText = "CClifor"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Visible = False
        Me.CClifor.Width = 79
        'NCoi
        Me.NCoi.DataPropertyName = "NCoi"
        Me.NCoi.HeaderText = "NCoi"
        Me.NCoi.Name = "NCoi"
        Me.NCoi.ReadOnly = True
        Me.NCoi.Visible = False
        Me.NCoi.Width = 67
        'CGC
        Me.CGC.DataPropertyName = "CGC"
        Me.CGC.HeaderText = "cpfcnpj"
        Me.CGC.Name = "CGC"
        Me.CGC.ReadOnly = True
        Me.CGC.Visible = False
        Me.CGC.Width = 83
        'mdfe
        Me.mdfe.DataPropertyName = "mdfe"
        Me.mdfe.HeaderText = "mdfe"
        Me.mdfe.Name = "mdfe"
        Me.mdfe.ReadOnly = True
        Me.mdfe.Visible = False
        Me.mdfe.Width = 50
        'CHVNFE
        Me.CHVNFE.DataPropertyName = "CHVNFE"
        Me.CHVNFE.HeaderText = "CHVNFE"
        Me.CHVNFE.Name = "CHVNFE"
        Me.CHVNFE.ReadOnly = True
        Me.CHVNFE.Visible = False
        Me.CHVNFE.Width = 89
        'Panel1
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cboFiltrarPor)
        Me.Panel1.Controls.Add(Me.txtVNF)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.txtOperacao)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtOrigemNF)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtCHaveNF)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtSNF)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtNNF)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCCLiforNF)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.dtFim)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.dtInicio)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 106)
        Me.Panel1.TabIndex = 0
        'cboFiltrarPor
        Me.cboFiltrarPor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrarPor.ArrowPersonalized = False
        Me.cboFiltrarPor.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Blue
        Me.cboFiltrarPor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrarPor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrarPor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboFiltrarPor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarPor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrarPor.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Regular
        Me.cboFiltrarPor.FormattingEnabled = True
        Me.cboFiltrarPor.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrarPor.ItemHeight = 17
        Me.cboFiltrarPor.Items.AddRange(New Object() {"MOVIMENTO", "EMISSÃO"})
        Me.cboFiltrarPor.Location = New System.Drawing.Point(230, 16)
        Me.cboFiltrarPor.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SemBloqueio
        Me.cboFiltrarPor.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrarPor.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrarPor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrarPor.MEUWatermark = "Opcional"
        Me.cboFiltrarPor.Name = "cboFiltrarPor"
        Me.cboFiltrarPor.PassaFoco = Me.cboCOi
        Me.cboFiltrarPor.Size = New System.Drawing.Size(112, 25)
        Me.cboFiltrarPor.SizeHeight = 25
        Me.cboFiltrarPor.TabIndex = 78310
        Me.cboFiltrarPor.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrarPor.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboFiltrarPor.WaterMarkText = "Opcional"
        'cboCOi
        Me.cboCOi.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCOi.ArrowPersonalized = False
        Me.cboCOi.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.cboCOi.BackColor = System.Drawing.Color.Snow
        Me.cboCOi.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCOi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboCOi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboCOi.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cboCOi.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.cboCOi.Location = New System.Drawing.Point(290, 62)
        Me.cboCOi.MaxLength = 888888
        Me.cboCOi.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.cboCOi.MEUDecimais = 2
        Me.cboCOi.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCOi.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCOi.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.cboCOi.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCOi.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.cboCOi.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.cboCOi.Name = "cboCOi"
        Me.cboCOi.PassaFoco = Me.txtCClifor
        Me.cboCOi.Size = New System.Drawing.Size(283, 25)
        Me.cboCOi.SizeHeight = 25
        Me.cboCOi.TabIndex = 5
        Me.cboCOi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.cboCOi, "Operação Interna")
        Me.cboCOi.UF = Nothing
        Me.cboCOi.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cboCOi.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.cboCOi.WaterMarkText = "(Escolha a Operação Interna)"
        'txtCClifor
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCClifor.Location = New System.Drawing.Point(636, 62)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(332, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 6
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Fornecedor da Entrada")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCClifor.WaterMarkText = "(ESCOLHA UM FORNECEDOR)"
        'txtVNF
        Me.txtVNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVNF.ArrowPersonalized = False
        Me.txtVNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtVNF.BackColor = System.Drawing.Color.Snow
        Me.txtVNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtVNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtVNF.Location = New System.Drawing.Point(750, 25)
        Me.txtVNF.MaxLength = 888888
        Me.txtVNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtVNF.MEUDecimais = 2
        Me.txtVNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtVNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtVNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtVNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtVNF.Name = "txtVNF"
        Me.txtVNF.PassaFoco = Nothing
        Me.txtVNF.Size = New System.Drawing.Size(104, 25)
        Me.txtVNF.SizeHeight = 25
        Me.txtVNF.TabIndex = 5
        Me.txtVNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVNF.UF = Nothing
        Me.txtVNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtVNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtVNF.WaterMarkText = "Valor"
        'Button6
        Me.Button6.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = My.Resources.Resources.refresh32branco
        Me.Button6.Location = New System.Drawing.Point(230, 47)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(115, 57)
        Me.Button6.TabIndex = 78309
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button6, "Atualizar Consulta")
        Me.Button6.UseVisualStyleBackColor = False
        'txtOperacao
        Me.txtOperacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOperacao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOperacao.ArrowPersonalized = False
        Me.txtOperacao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtOperacao.BackColor = System.Drawing.Color.Snow
        Me.txtOperacao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOperacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOperacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperacao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOperacao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtOperacao.Location = New System.Drawing.Point(860, 25)
        Me.txtOperacao.MaxLength = 888888
        Me.txtOperacao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtOperacao.MEUDecimais = 2
        Me.txtOperacao.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOperacao.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOperacao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOperacao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOperacao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOperacao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TudoNumerico
        Me.txtOperacao.Name = "txtOperacao"
        Me.txtOperacao.PassaFoco = Nothing
        Me.txtOperacao.Size = New System.Drawing.Size(131, 25)
        Me.txtOperacao.SizeHeight = 25
        Me.txtOperacao.TabIndex = 78254
        Me.txtOperacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOperacao.UF = Nothing
        Me.txtOperacao.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOperacao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtOperacao.WaterMarkText = "Operação Interna"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(857, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 78255
        Me.Label9.Text = "Operação Interna"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(744, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 78253
        Me.Label6.Text = "Valor"
        'txtOrigemNF
        Me.txtOrigemNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigemNF.ArrowPersonalized = False
        Me.txtOrigemNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtOrigemNF.BackColor = System.Drawing.Color.Snow
        Me.txtOrigemNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOrigemNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrigemNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrigemNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOrigemNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtOrigemNF.Location = New System.Drawing.Point(601, 25)
        Me.txtOrigemNF.MaxLength = 888888
        Me.txtOrigemNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtOrigemNF.MEUDecimais = 2
        Me.txtOrigemNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOrigemNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigemNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOrigemNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOrigemNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOrigemNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtOrigemNF.Name = "txtOrigemNF"
        Me.txtOrigemNF.PassaFoco = Nothing
        Me.txtOrigemNF.Size = New System.Drawing.Size(143, 25)
        Me.txtOrigemNF.SizeHeight = 25
        Me.txtOrigemNF.TabIndex = 4
        Me.txtOrigemNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOrigemNF.UF = Nothing
        Me.txtOrigemNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigemNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtOrigemNF.WaterMarkText = "n.Origem"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(598, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 78251
        Me.Label5.Text = "Origem"
        'txtCHaveNF
        Me.txtCHaveNF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCHaveNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCHaveNF.ArrowPersonalized = False
        Me.txtCHaveNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtCHaveNF.BackColor = System.Drawing.Color.Yellow
        Me.txtCHaveNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCHaveNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCHaveNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCHaveNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCHaveNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCHaveNF.ForeColor = System.Drawing.Color.Red
        Me.txtCHaveNF.Location = New System.Drawing.Point(637, 79)
        Me.txtCHaveNF.MaxLength = 888888
        Me.txtCHaveNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtCHaveNF.MEUDecimais = 2
        Me.txtCHaveNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCHaveNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCHaveNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCHaveNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCHaveNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCHaveNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCHaveNF.Name = "txtCHaveNF"
        Me.txtCHaveNF.PassaFoco = Nothing
        Me.txtCHaveNF.Size = New System.Drawing.Size(354, 25)
        Me.txtCHaveNF.SizeHeight = 25
        Me.txtCHaveNF.TabIndex = 7
        Me.txtCHaveNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCHaveNF.UF = Nothing
        Me.txtCHaveNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCHaveNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCHaveNF.WaterMarkText = "CHAVE DO DOCUMENTO FISCAL"
        'Label4
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(634, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 16)
        Me.Label4.TabIndex = 78249
        Me.Label4.Text = "Chave da Nota"
        'txtSNF
        Me.txtSNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSNF.ArrowPersonalized = False
        Me.txtSNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtSNF.BackColor = System.Drawing.Color.Snow
        Me.txtSNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtSNF.Location = New System.Drawing.Point(503, 25)
        Me.txtSNF.MaxLength = 888888
        Me.txtSNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtSNF.MEUDecimais = 2
        Me.txtSNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtSNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtSNF.Name = "txtSNF"
        Me.txtSNF.PassaFoco = Nothing
        Me.txtSNF.Size = New System.Drawing.Size(92, 25)
        Me.txtSNF.SizeHeight = 25
        Me.txtSNF.TabIndex = 3
        Me.txtSNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSNF.UF = Nothing
        Me.txtSNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtSNF.WaterMarkText = "N.Série"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(500, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 78247
        Me.Label2.Text = "SERIE"
        'txtNNF
        Me.txtNNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNNF.ArrowPersonalized = False
        Me.txtNNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtNNF.BackColor = System.Drawing.Color.Snow
        Me.txtNNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtNNF.Location = New System.Drawing.Point(354, 25)
        Me.txtNNF.MaxLength = 888888
        Me.txtNNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtNNF.MEUDecimais = 2
        Me.txtNNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TudoNumerico
        Me.txtNNF.Name = "txtNNF"
        Me.txtNNF.PassaFoco = Nothing
        Me.txtNNF.Size = New System.Drawing.Size(143, 25)
        Me.txtNNF.SizeHeight = 25
        Me.txtNNF.TabIndex = 2
        Me.txtNNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNNF.UF = Nothing
        Me.txtNNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtNNF.WaterMarkText = "NÚMERO"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(351, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 78245
        Me.Label1.Text = "Nota Fiscal"
        'txtCCLiforNF
        Me.txtCCLiforNF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCLiforNF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCLiforNF.ArrowPersonalized = False
        Me.txtCCLiforNF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Blue
        Me.txtCCLiforNF.BackColor = System.Drawing.Color.Snow
        Me.txtCCLiforNF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCLiforNF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCLiforNF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCLiforNF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCLiforNF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Regular
        Me.txtCCLiforNF.Location = New System.Drawing.Point(354, 79)
        Me.txtCCLiforNF.MaxLength = 888888
        Me.txtCCLiforNF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SemBloqueio
        Me.txtCCLiforNF.MEUDecimais = 2
        Me.txtCCLiforNF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCLiforNF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCLiforNF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCCLiforNF.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCLiforNF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCLiforNF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TudoNumerico
        Me.txtCCLiforNF.Name = "txtCCLiforNF"
        Me.txtCCLiforNF.PassaFoco = Nothing
        Me.txtCCLiforNF.Size = New System.Drawing.Size(277, 25)
        Me.txtCCLiforNF.SizeHeight = 25
        Me.txtCCLiforNF.TabIndex = 6
        Me.txtCCLiforNF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCLiforNF, "Você pode dar ENTER para pesquisar também.")
        Me.txtCCLiforNF.UF = Nothing
        Me.txtCCLiforNF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCLiforNF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Padrao
        Me.txtCCLiforNF.WaterMarkText = "PESSOA (CLIENTE/FORNECEDOR)"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label31.Location = New System.Drawing.Point(351, 60)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(244, 16)
        Me.Label31.TabIndex = 78243
        Me.Label31.Text = "Cliente / Fornecedor da Operação"
        'dtFim
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Blue
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Regular
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(107, 78)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 1
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label18.Location = New System.Drawing.Point(106, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 16)
        Me.Label18.TabIndex = 78137
        Me.Label18.Text = "O Período ..."
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(104, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 16)
        Me.Label19.TabIndex = 78136
        Me.Label19.Text = "Que estejam entre.."
        'PictureBox2
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 105)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape11, Me.LineShape8})
        Me.ShapeContainer1.Size = New System.Drawing.Size(998, 106)
        Me.ShapeContainer1.TabIndex = 78138
        Me.ShapeContainer1.TabStop = False
        'LineShape11
        Me.LineShape11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape11.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = -6
        Me.LineShape11.X2 = 1002
        Me.LineShape11.Y1 = 108
        Me.LineShape11.Y2 = 108
        'LineShape8
        Me.LineShape8.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 347
        Me.LineShape8.X2 = 349
        Me.LineShape8.Y1 = -3
        Me.LineShape8.Y2 = 109
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape41})
        Me.ShapeContainer2.Size = New System.Drawing.Size(997, 601)
        Me.ShapeContainer2.TabIndex = 78021
        Me.ShapeContainer2.TabStop = False
        'LineShape41
        Me.LineShape41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape41.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape41.Name = "LineShape41"
        Me.LineShape41.X1 = -15
        Me.LineShape41.X2 = 1022
        Me.LineShape41.Y1 = 550
        Me.LineShape41.Y2 = 550
        'TabDados
        Me.TabDados.Controls.Add(Me.lblContaGerencial)
        Me.TabDados.Controls.Add(Me.btnAttChave)
        Me.TabDados.Controls.Add(Me.txtChaveEditar)
        Me.TabDados.Controls.Add(Me.Label93)
        Me.TabDados.Controls.Add(Me.Label92)
        Me.TabDados.Controls.Add(Me.txtGuiaGNRE)
        Me.TabDados.Controls.Add(Me.GroupBox1)
        Me.TabDados.Controls.Add(Me.lblProdutosVenda)
        Me.TabDados.Controls.Add(Me.PictureBox9)
        Me.TabDados.Controls.Add(Me.lblPosicao)
        Me.TabDados.Controls.Add(Me.txtCMC_)
        Me.TabDados.Controls.Add(Me.txtUCompra_)
        Me.TabDados.Controls.Add(Me.Label89)
        Me.TabDados.Controls.Add(Me.Label88)
        Me.TabDados.Controls.Add(Me.txtFISICO)
        Me.TabDados.Controls.Add(Me.txtFISCAL)
        Me.TabDados.Controls.Add(Me.Label68)
        Me.TabDados.Controls.Add(Me.txtvICMSST2)
        Me.TabDados.Controls.Add(Me.Label67)
        Me.TabDados.Controls.Add(Me.txtVTotProd)
        Me.TabDados.Controls.Add(Me.Label65)
        Me.TabDados.Controls.Add(Me.cboPIS)
        Me.TabDados.Controls.Add(Me.Label23)
        Me.TabDados.Controls.Add(Me.chkFinanceiro)
        Me.TabDados.Controls.Add(Me.TableLayoutPanel1)
        Me.TabDados.Controls.Add(Me.txtvSegT)
        Me.TabDados.Controls.Add(Me.Label60)
        Me.TabDados.Controls.Add(Me.Label59)
        Me.TabDados.Controls.Add(Me.Label57)
        Me.TabDados.Controls.Add(Me.txtCest)
        Me.TabDados.Controls.Add(Me.Label56)
        Me.TabDados.Controls.Add(Me.txtNCM)
        Me.TabDados.Controls.Add(Me.Label49)
        Me.TabDados.Controls.Add(Me.txtVTotal)
        Me.TabDados.Controls.Add(Me.Label48)
        Me.TabDados.Controls.Add(Me.txtvFrete2)
        Me.TabDados.Controls.Add(Me.Label37)
        Me.TabDados.Controls.Add(Me.txtvBC_IPI)
        Me.TabDados.Controls.Add(Me.Label38)
        Me.TabDados.Controls.Add(Me.txtvIPI)
        Me.TabDados.Controls.Add(Me.Label39)
        Me.TabDados.Controls.Add(Me.txtpIPI)
        Me.TabDados.Controls.Add(Me.Label40)
        Me.TabDados.Controls.Add(Me.txtpICMSST)
        Me.TabDados.Controls.Add(Me.Label41)
        Me.TabDados.Controls.Add(Me.txtvICMSST)
        Me.TabDados.Controls.Add(Me.Label42)
        Me.TabDados.Controls.Add(Me.txtvBCST)
        Me.TabDados.Controls.Add(Me.Label43)
        Me.TabDados.Controls.Add(Me.txtvBC)
        Me.TabDados.Controls.Add(Me.Label44)
        Me.TabDados.Controls.Add(Me.txtvICMS)
        Me.TabDados.Controls.Add(Me.Label45)
        Me.TabDados.Controls.Add(Me.txtpICMS)
        Me.TabDados.Controls.Add(Me.dasdsa)
        Me.TabDados.Controls.Add(Me.txtPBCICms)
        Me.TabDados.Controls.Add(Me.Label46)
        Me.TabDados.Controls.Add(Me.txtCST)
        Me.TabDados.Controls.Add(Me.Label47)
        Me.TabDados.Controls.Add(Me.txtCFOP)
        Me.TabDados.Controls.Add(Me.Label34)
    End Sub

End Class
