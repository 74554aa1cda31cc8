Partial Class frmNFSe
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNFSe))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SolarUIButtonRodape5.UseVisualStyleBackColor = False
        Me.tabNF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabNF.Controls.Add(Me.tabProcessamento)
        Me.tabNF.Controls.Add(Me.tabDados)
        Me.tabNF.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.tabNF.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabNF.Location = New System.Drawing.Point(0, 43)
        Me.tabNF.Name = "tabNF"
        Me.tabNF.Padding = New System.Drawing.Point(24, 5)
        Me.tabNF.SelectedIndex = 0
        Me.tabNF.Size = New System.Drawing.Size(1118, 648)
        Me.tabNF.TabIndex = 77968
        '
        'tabProcessamento
        '
        Me.tabProcessamento.BackColor = System.Drawing.Color.White
        Me.tabProcessamento.Controls.Add(Me.lblMensagem)
        Me.tabProcessamento.Controls.Add(Me.chkCancel)
        Me.tabProcessamento.Controls.Add(Me.lblResult)
        Me.tabProcessamento.Controls.Add(Me.PictureBox2)
        Me.tabProcessamento.Controls.Add(Me.txtCanceladas)
        Me.tabProcessamento.Controls.Add(Me.Label3)
        Me.tabProcessamento.Controls.Add(Me.Label7)
        Me.tabProcessamento.Controls.Add(Me.txtTotalPeriodo)
        Me.tabProcessamento.Controls.Add(Me.optRps)
        Me.tabProcessamento.Controls.Add(Me.dtFim)
        Me.tabProcessamento.Controls.Add(Me.dtInicio)
        Me.tabProcessamento.Controls.Add(Me.txtResultado)
        Me.tabProcessamento.Controls.Add(Me.Label2)
        Me.tabProcessamento.Controls.Add(Me.Label1)
        Me.tabProcessamento.Controls.Add(Me.optNCli)
        Me.tabProcessamento.Controls.Add(Me.optDoc)
        Me.tabProcessamento.Controls.Add(Me.optCCli)
        Me.tabProcessamento.Controls.Add(Me.txtParametro)
        Me.tabProcessamento.Controls.Add(Me.PictureBox4)
        Me.tabProcessamento.Controls.Add(Me.ChromeSeparator2)
        Me.tabProcessamento.Controls.Add(Me.dgNFProcessos)
        Me.tabProcessamento.Location = New System.Drawing.Point(4, 32)
        Me.tabProcessamento.Name = "tabProcessamento"
        Me.tabProcessamento.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProcessamento.Size = New System.Drawing.Size(1110, 612)
        Me.tabProcessamento.TabIndex = 0
        Me.tabProcessamento.Text = "Processamento"
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(28, 155)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1059, 352)
        Me.lblMensagem.TabIndex = 78021
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'chkCancel
        '
        Me.chkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCancel.BackColor = System.Drawing.Color.White
        Me.chkCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCancel.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCancel.Location = New System.Drawing.Point(958, 6)
        Me.chkCancel.Name = "chkCancel"
        Me.chkCancel.Size = New System.Drawing.Size(146, 17)
        Me.chkCancel.TabIndex = 78178
        Me.chkCancel.Text = "Mostrar Cancelados  ?"
        Me.chkCancel.UseVisualStyleBackColor = False
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.Color.White
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(829, 29)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78177
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(679, 577)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 78036
        Me.Label3.Text = "Canceladas :"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(898, 576)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 18)
        Me.Label7.TabIndex = 78034
        Me.Label7.Text = "Total Geral :"
        '
        'optRps
        '
        Me.optRps.BackColor = System.Drawing.Color.White
        Me.optRps.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optRps.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRps.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRps.Location = New System.Drawing.Point(468, 15)
        Me.optRps.Name = "optRps"
        Me.optRps.Size = New System.Drawing.Size(99, 19)
        Me.optRps.TabIndex = 78033
        Me.optRps.Text = "RPS"
        Me.optRps.UseVisualStyleBackColor = False
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tall
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(237, 64)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 78028
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Tall
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(114, 64)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 78027
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(234, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 18)
        Me.Label2.TabIndex = 78032
        Me.Label2.Text = "e..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(111, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 18)
        Me.Label1.TabIndex = 78031
        Me.Label1.Text = "Emitida entre"
        '
        'optNCli
        '
        Me.optNCli.BackColor = System.Drawing.Color.White
        Me.optNCli.Checked = True
        Me.optNCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCli.Location = New System.Drawing.Point(237, 15)
        Me.optNCli.Name = "optNCli"
        Me.optNCli.Size = New System.Drawing.Size(124, 19)
        Me.optNCli.TabIndex = 78025
        Me.optNCli.TabStop = True
        Me.optNCli.Text = "Nome da Pessoa"
        Me.optNCli.UseVisualStyleBackColor = False
        '
        'optDoc
        '
        Me.optDoc.BackColor = System.Drawing.Color.White
        Me.optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(361, 15)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(99, 19)
        Me.optDoc.TabIndex = 78026
        Me.optDoc.Text = "Documento"
        Me.optDoc.UseVisualStyleBackColor = False
        '
        'optCCli
        '
        Me.optCCli.BackColor = System.Drawing.Color.White
        Me.optCCli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCCli.Location = New System.Drawing.Point(114, 15)
        Me.optCCli.Name = "optCCli"
        Me.optCCli.Size = New System.Drawing.Size(132, 19)
        Me.optCCli.TabIndex = 78024
        Me.optCCli.Text = "Código da Pessoa"
        Me.optCCli.UseVisualStyleBackColor = False
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Micro
        Me.txtParametro.Location = New System.Drawing.Point(361, 64)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._6
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(553, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 78029
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(103, 90)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 78023
        Me.PictureBox4.TabStop = False
        '
        'ChromeSeparator2
        '
        Me.ChromeSeparator2.Location = New System.Drawing.Point(3, 3)
        Me.ChromeSeparator2.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator2.Name = "ChromeSeparator2"
        Me.ChromeSeparator2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6})
        Me.ChromeSeparator2.Size = New System.Drawing.Size(1104, 606)
        Me.ChromeSeparator2.TabIndex = 78179
        Me.ChromeSeparator2.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = -28
        Me.LineShape6.X2 = 1133
        Me.LineShape6.Y1 = 559
        Me.LineShape6.Y2 = 559
        '
        'dgNFProcessos
        '
        Me.dgNFProcessos.AllowUserToAddRows = False
        Me.dgNFProcessos.AllowUserToDeleteRows = False
        Me.dgNFProcessos.AllowUserToResizeRows = False
        Me.dgNFProcessos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgNFProcessos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgNFProcessos.BackgroundColor = System.Drawing.Color.White
        Me.dgNFProcessos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgNFProcessos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgNFProcessos.ColumnHeadersHeight = 31
        Me.dgNFProcessos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Transmitir, Me.Situacao, Me.StatusRemNFe, Me.Origem, Me.Doc, Me.StatusNFe, Me.DEmis, Me.CClifor, Me.NClifor, Me.Desc, Me.VDoc, Me.CaminProt, Me.DocNFe})
        Me.dgNFProcessos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgNFProcessos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgNFProcessos.EnableHeadersVisualStyles = False
        Me.dgNFProcessos.GridColor = System.Drawing.Color.White
        Me.dgNFProcessos.Location = New System.Drawing.Point(3, 97)
        Me.dgNFProcessos.MultiSelect = False
        Me.dgNFProcessos.Name = "dgNFProcessos"
        Me.dgNFProcessos.ReadOnly = True
        Me.dgNFProcessos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgNFProcessos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgNFProcessos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgNFProcessos.Size = New System.Drawing.Size(1107, 444)
        Me.dgNFProcessos.TabIndex = 78007
        '
        'Transmitir
        '
        Me.Transmitir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Transmitir.DataPropertyName = "Transmitir"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.Transmitir.DefaultCellStyle = DataGridViewCellStyle8
        Me.Transmitir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Transmitir.HeaderText = "#"
        Me.Transmitir.Name = "Transmitir"
        Me.Transmitir.ReadOnly = True
        Me.Transmitir.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Transmitir.Text = "Transmitir"
        Me.Transmitir.ToolTipText = "Transmitir NF"
        Me.Transmitir.UseColumnTextForButtonValue = True
        Me.Transmitir.Visible = False
        Me.Transmitir.Width = 90
        '
        'Situacao
        '
        Me.Situacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Situacao.DataPropertyName = "Situacao"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.Situacao.DefaultCellStyle = DataGridViewCellStyle9
        Me.Situacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Situacao.HeaderText = "#"
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Text = "Ver Situação"
        Me.Situacao.ToolTipText = "Ver Situação da NFS-e"
        Me.Situacao.UseColumnTextForButtonValue = True
        Me.Situacao.Width = 90
        '
        'StatusRemNFe
        '
        Me.StatusRemNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.StatusRemNFe.DataPropertyName = "StatusRemNFe"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.StatusRemNFe.DefaultCellStyle = DataGridViewCellStyle4
        Me.StatusRemNFe.HeaderText = "RPS"
        Me.StatusRemNFe.Name = "StatusRemNFe"
        Me.StatusRemNFe.ReadOnly = True
        Me.StatusRemNFe.Width = 60
        '
        'Origem
        '
        Me.Origem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Origem.DataPropertyName = "Origem"
        Me.Origem.HeaderText = "Nota Fiscal"
        Me.Origem.Name = "Origem"
        Me.Origem.ReadOnly = True
        Me.Origem.Width = 150
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 90
        '
        'StatusNFe
        '
        Me.StatusNFe.DataPropertyName = "StatusNFe"
        Me.StatusNFe.HeaderText = "Status NFe"
        Me.StatusNFe.Name = "StatusNFe"
        Me.StatusNFe.ReadOnly = True
        Me.StatusNFe.Width = 110
        '
        'DEmis
        '
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle5
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Width = 94
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 80
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "Nome"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Desc
        '
        Me.Desc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Desc.DataPropertyName = "Desc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Desc.DefaultCellStyle = DataGridViewCellStyle6
        Me.Desc.HeaderText = "Desconto"
        Me.Desc.Name = "Desc"
        Me.Desc.ReadOnly = True
        '
        'VDoc
        '
        Me.VDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VDoc.DataPropertyName = "VDoc"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.VDoc.DefaultCellStyle = DataGridViewCellStyle7
        Me.VDoc.HeaderText = "Valor"
        Me.VDoc.Name = "VDoc"
        Me.VDoc.ReadOnly = True
        Me.VDoc.Width = 120
        '
        'CaminProt
        '
        Me.CaminProt.HeaderText = "CaminProt"
        Me.CaminProt.Name = "CaminProt"
        Me.CaminProt.ReadOnly = True
        Me.CaminProt.Visible = False
        Me.CaminProt.Width = 108
        '
        'DocNFe
        '
        Me.DocNFe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DocNFe.DataPropertyName = "DocNFe"
        Me.DocNFe.HeaderText = "Chave"
        Me.DocNFe.Name = "DocNFe"
        Me.DocNFe.ReadOnly = True
        Me.DocNFe.Visible = False
        Me.DocNFe.Width = 150
        '
        'tabDados
        '
        Me.tabDados.Controls.Add(Me.pnCadastros)
        Me.tabDados.Location = New System.Drawing.Point(4, 32)
        Me.tabDados.Name = "tabDados"
        Me.tabDados.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDados.Size = New System.Drawing.Size(1110, 612)
        Me.tabDados.TabIndex = 1
        Me.tabDados.Text = "Dados da Nota Fiscal"
        Me.tabDados.UseVisualStyleBackColor = True
        '
        'pnCadastros
        '
        Me.pnCadastros.BackColor = System.Drawing.Color.White
        Me.pnCadastros.Controls.Add(Me.lstDados)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape5)
        Me.pnCadastros.Controls.Add(Me.GroupBox1)
        Me.pnCadastros.Controls.Add(Me.chkManterArquivoPastaRetorno)
        Me.pnCadastros.Controls.Add(Me.chkPergunta)
        Me.pnCadastros.Controls.Add(Me.picCnae)
        Me.pnCadastros.Controls.Add(Me.txtCNAE)
        Me.pnCadastros.Controls.Add(Me.chkCofins)
        Me.pnCadastros.Controls.Add(Me.chkCalcPIS)
        Me.pnCadastros.Controls.Add(Me.Label28)
        Me.pnCadastros.Controls.Add(Me.txtTotalRetencoes)
        Me.pnCadastros.Controls.Add(Me.btnConverter)
        Me.pnCadastros.Controls.Add(Me.Label27)
        Me.pnCadastros.Controls.Add(Me.txtNF)
        Me.pnCadastros.Controls.Add(Me.Label26)
        Me.pnCadastros.Controls.Add(Me.Label25)
        Me.pnCadastros.Controls.Add(Me.cboBeneficioProcesso)
        Me.pnCadastros.Controls.Add(Me.Label24)
        Me.pnCadastros.Controls.Add(Me.cboRegimeEspecialTributacao)
        Me.pnCadastros.Controls.Add(Me.Label23)
        Me.pnCadastros.Controls.Add(Me.txtDOC)
        Me.pnCadastros.Controls.Add(Me.cboISSRetido)
        Me.pnCadastros.Controls.Add(Me.Label22)
        Me.pnCadastros.Controls.Add(Me.cboExigibilidadeISS)
        Me.pnCadastros.Controls.Add(Me.SolarSeparator1)
        Me.pnCadastros.Controls.Add(Me.SolarSeparator6)
        Me.pnCadastros.Controls.Add(Me.btnCancelado)
        Me.pnCadastros.Controls.Add(Me.btnParcelamento)
        Me.pnCadastros.Controls.Add(Me.btnPbs)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape4)
        Me.pnCadastros.Controls.Add(Me.ChromeCheckbox1)
        Me.pnCadastros.Controls.Add(Me.Button6)
        Me.pnCadastros.Controls.Add(Me.txtItemLei)
        Me.pnCadastros.Controls.Add(Me.Label21)
        Me.pnCadastros.Controls.Add(Me.Label20)
        Me.pnCadastros.Controls.Add(Me.txtValorIss)
        Me.pnCadastros.Controls.Add(Me.Label19)
        Me.pnCadastros.Controls.Add(Me.txtAliquota)
        Me.pnCadastros.Controls.Add(Me.Label18)
        Me.pnCadastros.Controls.Add(Me.txtValorCsll)
        Me.pnCadastros.Controls.Add(Me.Label17)
        Me.pnCadastros.Controls.Add(Me.txtValorIr)
        Me.pnCadastros.Controls.Add(Me.Label15)
        Me.pnCadastros.Controls.Add(Me.txtValorInss)
        Me.pnCadastros.Controls.Add(Me.Label14)
        Me.pnCadastros.Controls.Add(Me.txtValorCofins)
        Me.pnCadastros.Controls.Add(Me.Label13)
        Me.pnCadastros.Controls.Add(Me.txtValorPis)
        Me.pnCadastros.Controls.Add(Me.txtDeducoes)
        Me.pnCadastros.Controls.Add(Me.txtVTotal)
        Me.pnCadastros.Controls.Add(Me.Label33)
        Me.pnCadastros.Controls.Add(Me.Label16)
        Me.pnCadastros.Controls.Add(Me.txtVTotProd)
        Me.pnCadastros.Controls.Add(Me.Label8)
        Me.pnCadastros.Controls.Add(Me.txtvDesc)
        Me.pnCadastros.Controls.Add(Me.Label10)
        Me.pnCadastros.Controls.Add(Me.txtQuant)
        Me.pnCadastros.Controls.Add(Me.Label12)
        Me.pnCadastros.Controls.Add(Me.txtValor)
        Me.pnCadastros.Controls.Add(Me.Label9)
        Me.pnCadastros.Controls.Add(Me.txtNProd)
        Me.pnCadastros.Controls.Add(Me.SolarUIButtonRodape3)
        Me.pnCadastros.Controls.Add(Me.Label6)
        Me.pnCadastros.Controls.Add(Me.txtCProd)
        Me.pnCadastros.Controls.Add(Me.ChromeSeparator6)
        Me.pnCadastros.Controls.Add(Me.cboCCusto)
        Me.pnCadastros.Controls.Add(Me.SolarLabel3)
        Me.pnCadastros.Controls.Add(Me.Label31)
        Me.pnCadastros.Controls.Add(Me.txtCVend)
        Me.pnCadastros.Controls.Add(Me.Label30)
        Me.pnCadastros.Controls.Add(Me.dtEmissao)
        Me.pnCadastros.Controls.Add(Me.KachClazz1)
        Me.pnCadastros.Controls.Add(Me.dgvProdutos)
        Me.pnCadastros.Controls.Add(Me.nsGroupPessoa)
        Me.pnCadastros.Controls.Add(Me.ngGroupCOI)
        Me.pnCadastros.Controls.Add(Me.nsGropuConfig)
        Me.pnCadastros.Controls.Add(Me.Label11)
        Me.pnCadastros.Controls.Add(Me.Label29)
        Me.pnCadastros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnCadastros.Enabled = False
        Me.pnCadastros.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.pnCadastros.Location = New System.Drawing.Point(3, 3)
        Me.pnCadastros.Name = "pnCadastros"
        Me.pnCadastros.Size = New System.Drawing.Size(1104, 606)
        Me.pnCadastros.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.SolarTextBox4)
        Me.GroupBox1.Controls.Add(Me.SolarTextBox1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.SolarTextBox2)
        Me.GroupBox1.Controls.Add(Me.SolarTextBox3)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(1054, 315)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 191)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(33, 180)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 45)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(187, 193)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(104, 46)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(33, 77)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 45)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SolarTextBox4
        '
        Me.SolarTextBox4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox4.ArrowPersonalized = False
        Me.SolarTextBox4.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.SolarTextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox4.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox4.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox4.Location = New System.Drawing.Point(187, 321)
        Me.SolarTextBox4.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao
        Me.SolarTextBox4.MEUDecimais = 2
        Me.SolarTextBox4.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox4.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox4.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox4.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox4.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox4.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._6
        Me.SolarTextBox4.Name = "SolarTextBox4"
        Me.SolarTextBox4.PassaFoco = Nothing
        Me.SolarTextBox4.Size = New System.Drawing.Size(219, 25)
        Me.SolarTextBox4.SizeHeight = 25
        Me.SolarTextBox4.TabIndex = 7
        Me.SolarTextBox4.Text = "C:\SOLAR\FISCAL\12345678000199\ENVIADO\Autorizados\072017\201700000201714_NS0000348-" &
    "ret-loterps.XML"
        Me.SolarTextBox4.UF = Nothing
        Me.SolarTextBox4.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox4.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.SolarTextBox4.WaterMarkText = "Opcional"
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox1.Location = New System.Drawing.Point(33, 129)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._6
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(100, 25)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 1
        Me.SolarTextBox1.Text = "201716"
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.SolarTextBox1.WaterMarkText = "Opcional"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(187, 268)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 46)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'SolarTextBox2
        '
        Me.SolarTextBox2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox2.ArrowPersonalized = False
        Me.SolarTextBox2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.SolarTextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox2.Location = New System.Drawing.Point(33, 232)
        Me.SolarTextBox2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao
        Me.SolarTextBox2.MEUDecimais = 2
        Me.SolarTextBox2.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox2.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._6
        Me.SolarTextBox2.Name = "SolarTextBox2"
        Me.SolarTextBox2.PassaFoco = Nothing
        Me.SolarTextBox2.Size = New System.Drawing.Size(124, 25)
        Me.SolarTextBox2.SizeHeight = 25
        Me.SolarTextBox2.TabIndex = 3
        Me.SolarTextBox2.Text = "201700000000016"
        Me.SolarTextBox2.UF = Nothing
        Me.SolarTextBox2.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.SolarTextBox2.WaterMarkText = "Opcional"
        '
        'SolarTextBox3
        '
        Me.SolarTextBox3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox3.ArrowPersonalized = False
        Me.SolarTextBox3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.SolarTextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox3.Location = New System.Drawing.Point(29, 321)
        Me.SolarTextBox3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiaDigitacao
        Me.SolarTextBox3.MEUDecimais = 2
        Me.SolarTextBox3.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox3.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox3.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.SolarTextBox3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo._6
        Me.SolarTextBox3.Name = "SolarTextBox3"
        Me.SolarTextBox3.PassaFoco = Nothing
        Me.SolarTextBox3.Size = New System.Drawing.Size(124, 25)
        Me.SolarTextBox3.SizeHeight = 25
        Me.SolarTextBox3.TabIndex = 5
        Me.SolarTextBox3.Text = "201700000000016"
        Me.SolarTextBox3.UF = Nothing
        Me.SolarTextBox3.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.SolarTextBox3.WaterMarkText = "Opcional"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(29, 269)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 45)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'picCnae
        '
        Me.picCnae.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCnae.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCnae.Image = CType(resources.GetObject("picCnae.Image"), System.Drawing.Image)
        Me.picCnae.Location = New System.Drawing.Point(624, 119)
        Me.picCnae.Name = "picCnae"
        Me.picCnae.Size = New System.Drawing.Size(17, 13)
        Me.picCnae.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCnae.TabIndex = 78167
        Me.picCnae.TabStop = False
        Me.picCnae.Visible = False
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(130, 552)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 17)
        Me.Label28.TabIndex = 78162
        Me.Label28.Text = "Retenções"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(719, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 14)
        Me.Label27.TabIndex = 78160
        Me.Label27.Text = "Nota Fiscal Nº"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(919, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 14)
        Me.Label26.TabIndex = 78158
        Me.Label26.Text = "Controle Interno Nº"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(657, 552)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 19)
        Me.Label25.TabIndex = 78157
        Me.Label25.Text = "Insentivo"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(507, 552)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 19)
        Me.Label24.TabIndex = 78155
        Me.Label24.Text = "Regime Especial"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(435, 552)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 19)
        Me.Label23.TabIndex = 78153
        Me.Label23.Text = "ISS Retido"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(229, 552)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 19)
        Me.Label22.TabIndex = 78151
        Me.Label22.Text = "Exigibilidade"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Arial", 31.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(740, 551)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 49)
        Me.SolarSeparator1.TabIndex = 78149
        '
        'SolarSeparator6
        '
        Me.SolarSeparator6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator6.AutoSize = True
        Me.SolarSeparator6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator6.Font = New System.Drawing.Font("Arial", 31.0!)
        Me.SolarSeparator6.Location = New System.Drawing.Point(1015, 547)
        Me.SolarSeparator6.Name = "SolarSeparator6"
        Me.SolarSeparator6.Size = New System.Drawing.Size(2, 49)
        Me.SolarSeparator6.TabIndex = 78148
        '
        'btnCancelado
        '
        Me.btnCancelado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelado.BackColor = System.Drawing.Color.White
        Me.btnCancelado.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCancelado.FlatAppearance.BorderSize = 0
        Me.btnCancelado.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnCancelado.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnCancelado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelado.ForeColor = System.Drawing.Color.Gray
        Me.btnCancelado.Image = My.Resources.Resources.cancelado
        Me.btnCancelado.Location = New System.Drawing.Point(119, 262)
        Me.btnCancelado.Name = "btnCancelado"
        Me.btnCancelado.Size = New System.Drawing.Size(847, 260)
        Me.btnCancelado.TabIndex = 78147
        Me.btnCancelado.Text = "Este documento foi cancelado e provavelmente algumas informações não estarão disp" &
    "oníveis para visualização" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nesta janela. Caso queira ver o docum" &
    "ento com todas as informações clique no botão Imprimir."
        Me.btnCancelado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancelado.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCancelado.UseVisualStyleBackColor = False
        Me.btnCancelado.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(928, 166)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 17)
        Me.Label21.TabIndex = 78141
        Me.Label21.Text = "Item Lei"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(852, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 17)
        Me.Label20.TabIndex = 78140
        Me.Label20.Text = "I.S.S"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(776, 167)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 17)
        Me.Label19.TabIndex = 78138
        Me.Label19.Text = "% I.S.S"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(700, 167)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 17)
        Me.Label18.TabIndex = 78135
        Me.Label18.Text = "C.S.L.L"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(624, 167)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(26, 17)
        Me.Label17.TabIndex = 78133
        Me.Label17.Text = "I.R "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(545, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 17)
        Me.Label15.TabIndex = 78131
        Me.Label15.Text = "INSS "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(469, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 17)
        Me.Label14.TabIndex = 78129
        Me.Label14.Text = "COFINS  "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(393, 167)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 17)
        Me.Label13.TabIndex = 78127
        Me.Label13.Text = "PIS "
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(3, 552)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(118, 17)
        Me.Label33.TabIndex = 78122
        Me.Label33.Text = "Valor Total da NF *"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(165, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 17)
        Me.Label16.TabIndex = 78121
        Me.Label16.Text = "Subtotal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
    End Sub

End Class
