Partial Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrdemDeServico))
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SolarPanel7.Controls.Add(Me.chkCanceladasS)
        Me.SolarPanel7.Location = New System.Drawing.Point(1018, 6)
        Me.SolarPanel7.Name = "SolarPanel7"
        Me.SolarPanel7.Size = New System.Drawing.Size(20, 31)
        Me.SolarPanel7.TabIndex = 78128
        Me.SolarPanel7.Visible = False
        '
        'chkCanceladasS
        '
        Me.chkCanceladasS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCanceladasS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkCanceladasS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCanceladasS.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkCanceladasS.Location = New System.Drawing.Point(-129, 4)
        Me.chkCanceladasS.Name = "chkCanceladasS"
        Me.chkCanceladasS.Size = New System.Drawing.Size(146, 24)
        Me.chkCanceladasS.TabIndex = 11
        Me.chkCanceladasS.Text = "Mostrar Cancelados  ?"
        '
        'dtFinS
        '
        Me.dtFinS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFinS.ArrowPersonalized = False
        Me.dtFinS.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.padrao
        Me.dtFinS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFinS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFinS.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Grande
        Me.dtFinS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinS.Location = New System.Drawing.Point(104, 60)
        Me.dtFinS.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFinS.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFinS.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao._SIM
        Me.dtFinS.Name = "dtFinS"
        Me.dtFinS.Size = New System.Drawing.Size(117, 25)
        Me.dtFinS.SizeHeight = 25
        Me.dtFinS.TabIndex = 1
        Me.dtFinS.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFinS.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFinS.WaterMarkText = "Opcional"
        '
        'dtIniS
        '
        Me.dtIniS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIniS.ArrowPersonalized = False
        Me.dtIniS.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.padrao
        Me.dtIniS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIniS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIniS.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Grande
        Me.dtIniS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIniS.Location = New System.Drawing.Point(104, 31)
        Me.dtIniS.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIniS.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIniS.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao._SIM
        Me.dtIniS.Name = "dtIniS"
        Me.dtIniS.Size = New System.Drawing.Size(117, 25)
        Me.dtIniS.SizeHeight = 25
        Me.dtIniS.TabIndex = 0
        Me.dtIniS.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtIniS.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIniS.WaterMarkText = "Opcional"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(99, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 30)
        Me.Label16.TabIndex = 77999
        Me.Label16.Text = "Entre"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'optDocS
        '
        Me.optDocS.Checked = True
        Me.optDocS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDocS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDocS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDocS.Location = New System.Drawing.Point(317, 64)
        Me.optDocS.Name = "optDocS"
        Me.optDocS.Size = New System.Drawing.Size(100, 23)
        Me.optDocS.TabIndex = 3
        Me.optDocS.TabStop = True
        Me.optDocS.Text = "Documento"
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(-82, 526)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(2011, 30)
        Me.Label25.TabIndex = 78285
        Me.Label25.Text = resources.GetString("Label25.Text")
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabVeic
        '
        Me.TabVeic.Controls.Add(Me.lblMensagemServicosVeiculos)
        Me.TabVeic.Controls.Add(Me.dgServicosVeiculos)
        Me.TabVeic.Controls.Add(Me.Label24)
        Me.TabVeic.Controls.Add(Me.txtVTotSv)
        Me.TabVeic.Controls.Add(Me.ShapeContainer6)
        Me.TabVeic.Controls.Add(Me.SolarPanel9)
        Me.TabVeic.Location = New System.Drawing.Point(4, 39)
        Me.TabVeic.Name = "TabVeic"
        Me.TabVeic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVeic.Size = New System.Drawing.Size(1052, 608)
        Me.TabVeic.TabIndex = 1
        Me.TabVeic.Text = "Produtos /Serviços por Veículo ou Bem"
        Me.TabVeic.UseVisualStyleBackColor = True
        '
        'lblMensagemServicosVeiculos
        '
        Me.lblMensagemServicosVeiculos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemServicosVeiculos.BackColor = System.Drawing.Color.White
        Me.lblMensagemServicosVeiculos.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemServicosVeiculos.FlatAppearance.BorderSize = 0
        Me.lblMensagemServicosVeiculos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemServicosVeiculos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemServicosVeiculos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemServicosVeiculos.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemServicosVeiculos.Image = CType(resources.GetObject("lblMensagemServicosVeiculos.Image"), System.Drawing.Image)
        Me.lblMensagemServicosVeiculos.Location = New System.Drawing.Point(93, 259)
        Me.lblMensagemServicosVeiculos.Name = "lblMensagemServicosVeiculos"
        Me.lblMensagemServicosVeiculos.Size = New System.Drawing.Size(829, 115)
        Me.lblMensagemServicosVeiculos.TabIndex = 78217
        Me.lblMensagemServicosVeiculos.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemServicosVeiculos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemServicosVeiculos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemServicosVeiculos.UseVisualStyleBackColor = False
        Me.lblMensagemServicosVeiculos.Visible = False
        '
        'dgServicosVeiculos
        '
        Me.dgServicosVeiculos.AllowUserToAddRows = False
        Me.dgServicosVeiculos.AllowUserToDeleteRows = False
        Me.dgServicosVeiculos.AllowUserToResizeRows = False
        Me.dgServicosVeiculos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgServicosVeiculos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgServicosVeiculos.BackgroundColor = System.Drawing.Color.White
        Me.dgServicosVeiculos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgServicosVeiculos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgServicosVeiculos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgServicosVeiculos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.dgServicosVeiculos.ColumnHeadersHeight = 41
        Me.dgServicosVeiculos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDV, Me.DEmisV, Me.DocV, Me.CProdV, Me.NProdV, Me.QuantV, Me.VTotV})
        Me.dgServicosVeiculos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgServicosVeiculos.EnableHeadersVisualStyles = False
        Me.dgServicosVeiculos.GridColor = System.Drawing.Color.White
        Me.dgServicosVeiculos.Location = New System.Drawing.Point(3, 96)
        Me.dgServicosVeiculos.MultiSelect = False
        Me.dgServicosVeiculos.Name = "dgServicosVeiculos"
        Me.dgServicosVeiculos.ReadOnly = True
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgServicosVeiculos.RowHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgServicosVeiculos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgServicosVeiculos.Size = New System.Drawing.Size(1054, 450)
        Me.dgServicosVeiculos.TabIndex = 78216
        '
        'IDV
        '
        Me.IDV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IDV.DataPropertyName = "ID"
        Me.IDV.HeaderText = "ID"
        Me.IDV.Name = "IDV"
        Me.IDV.ReadOnly = True
        Me.IDV.Visible = False
        Me.IDV.Width = 56
        '
        'DEmisV
        '
        Me.DEmisV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmisV.DataPropertyName = "DEmis"
        Me.DEmisV.HeaderText = "Data"
        Me.DEmisV.Name = "DEmisV"
        Me.DEmisV.ReadOnly = True
        '
        'DocV
        '
        Me.DocV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DocV.DataPropertyName = "Doc"
        Me.DocV.HeaderText = "Documento"
        Me.DocV.Name = "DocV"
        Me.DocV.ReadOnly = True
        Me.DocV.Width = 110
        '
        'CProdV
        '
        Me.CProdV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProdV.DataPropertyName = "CProd"
        Me.CProdV.HeaderText = "Código"
        Me.CProdV.Name = "CProdV"
        Me.CProdV.ReadOnly = True
        Me.CProdV.Width = 80
        '
        'NProdV
        '
        Me.NProdV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProdV.DataPropertyName = "NProd"
        Me.NProdV.HeaderText = "Descrição do Produto/Serviço"
        Me.NProdV.Name = "NProdV"
        Me.NProdV.ReadOnly = True
        '
        'QuantV
        '
        Me.QuantV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.QuantV.DataPropertyName = "Quant"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = "0,00"
        Me.QuantV.DefaultCellStyle = DataGridViewCellStyle39
        Me.QuantV.HeaderText = "Quantidade"
        Me.QuantV.Name = "QuantV"
        Me.QuantV.ReadOnly = True
        Me.QuantV.Width = 120
        '
        'VTotV
        '
        Me.VTotV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VTotV.DataPropertyName = "VTot"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = "0,00"
        Me.VTotV.DefaultCellStyle = DataGridViewCellStyle40
        Me.VTotV.HeaderText = "Total R$"
        Me.VTotV.Name = "VTotV"
        Me.VTotV.ReadOnly = True
        Me.VTotV.Width = 120
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(828, 570)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 30)
        Me.Label24.TabIndex = 78213
        Me.Label24.Text = "Total R$ :"
        '
        'txtVTotSv
        '
        Me.txtVTotSv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVTotSv.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotSv.ArrowPersonalized = False
        Me.txtVTotSv.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtVTotSv.BackColor = System.Drawing.SystemColors.Window
        Me.txtVTotSv.BorderColor = System.Drawing.Color.MediumSeaGreen
        Me.txtVTotSv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotSv.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtVTotSv.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Grande
        Me.txtVTotSv.ForeColor = System.Drawing.Color.Green
        Me.txtVTotSv.Location = New System.Drawing.Point(932, 570)
        Me.txtVTotSv.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtVTotSv.MEUDecimais = 2
        Me.txtVTotSv.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotSv.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotSv.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtVTotSv.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtVTotSv.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtVTotSv.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtVTotSv.Name = "txtVTotSv"
        Me.txtVTotSv.PassaFoco = Nothing
        Me.txtVTotSv.Size = New System.Drawing.Size(113, 27)
        Me.txtVTotSv.SizeHeight = 25
        Me.txtVTotSv.TabIndex = 78214
        Me.txtVTotSv.Text = "0,00"
        Me.txtVTotSv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotSv, "Soma TOTAL da coluna VALOR.")
        Me.txtVTotSv.UF = Nothing
        Me.txtVTotSv.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotSv.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtVTotSv.WaterMarkText = "0,00"
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 93)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape8})
        Me.ShapeContainer6.Size = New System.Drawing.Size(1046, 512)
        Me.ShapeContainer6.TabIndex = 78215
        Me.ShapeContainer6.TabStop = False
        '
        'LineShape8
        '
        Me.LineShape8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape8.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = -58
        Me.LineShape8.X2 = 1105
        Me.LineShape8.Y1 = 459
        Me.LineShape8.Y2 = 459
        '
        'SolarPanel9
        '
        Me.SolarPanel9.BackColor = System.Drawing.Color.White
        Me.SolarPanel9.Controls.Add(Me.Label22)
        Me.SolarPanel9.Controls.Add(Me.cboFiltrarV)
        Me.SolarPanel9.Controls.Add(Me.optPlacaV)
        Me.SolarPanel9.Controls.Add(Me.optNServV)
        Me.SolarPanel9.Controls.Add(Me.optNVeicV)
        Me.SolarPanel9.Controls.Add(Me.Button4)
        Me.SolarPanel9.Controls.Add(Me.SolarSeparator7)
        Me.SolarPanel9.Controls.Add(Me.SolarSeparator8)
        Me.SolarPanel9.Controls.Add(Me.optValorV)
        Me.SolarPanel9.Controls.Add(Me.optNCliforV)
        Me.SolarPanel9.Controls.Add(Me.txtCriterioV)
        Me.SolarPanel9.Controls.Add(Me.dtFinV)
        Me.SolarPanel9.Controls.Add(Me.dtIniV)
        Me.SolarPanel9.Controls.Add(Me.Label23)
        Me.SolarPanel9.Controls.Add(Me.PictureBox5)
        Me.SolarPanel9.Controls.Add(Me.optDocV)
        Me.SolarPanel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel9.Location = New System.Drawing.Point(3, 3)
        Me.SolarPanel9.Name = "SolarPanel9"
        Me.SolarPanel9.Size = New System.Drawing.Size(1046, 90)
        Me.SolarPanel9.TabIndex = 78193
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(669, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 17)
        Me.Label22.TabIndex = 78305
        Me.Label22.Text = "Filtrar"
        '
        'cboFiltrarV
        '
        Me.cboFiltrarV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrarV.ArrowPersonalized = False
        Me.cboFiltrarV.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.padrao
        Me.cboFiltrarV.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboFiltrarV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrarV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrarV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrarV.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Pequena
        Me.cboFiltrarV.FormattingEnabled = True
        Me.cboFiltrarV.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrarV.ItemHeight = 17
        Me.cboFiltrarV.Items.AddRange(New Object() {"ABERTA", "FECHADA"})
        Me.cboFiltrarV.Location = New System.Drawing.Point(672, 25)
        Me.cboFiltrarV.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao._SIM
        Me.cboFiltrarV.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrarV.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrarV.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.cboFiltrarV.MEUWatermark = "Opcional"
        Me.cboFiltrarV.Name = "cboFiltrarV"
        Me.cboFiltrarV.PassaFoco = Nothing
        Me.cboFiltrarV.Size = New System.Drawing.Size(149, 25)
        Me.cboFiltrarV.SizeHeight = 25
        Me.cboFiltrarV.TabIndex = 9
        Me.cboFiltrarV.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrarV.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP._Nao
        Me.cboFiltrarV.WaterMarkText = "Opcional"
        '
        'optPlacaV
        '
        Me.optPlacaV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optPlacaV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPlacaV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPlacaV.Location = New System.Drawing.Point(526, 62)
        Me.optPlacaV.Name = "optPlacaV"
        Me.optPlacaV.Size = New System.Drawing.Size(110, 23)
        Me.optPlacaV.TabIndex = 8
        Me.optPlacaV.Text = "Placa / ID"
        Me.ToolTip1.SetToolTip(Me.optPlacaV, "Se for Veículo trata-se da Placa do Mesmo," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "em caso de Outro tipo " & _
        "de Bem, coloque o ID que deu a ele.")
        '
        'optNServV
        '
        Me.optNServV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNServV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNServV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNServV.Location = New System.Drawing.Point(317, 4)
        Me.optNServV.Name = "optNServV"
        Me.optNServV.Size = New System.Drawing.Size(169, 23)
        Me.optNServV.TabIndex = 5
        Me.optNServV.Text = "Nome do Produto/Serviço"
        '
        'optNVeicV
        '
        Me.optNVeicV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNVeicV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNVeicV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNVeicV.Location = New System.Drawing.Point(441, 35)
        Me.optNVeicV.Name = "optNVeicV"
        Me.optNVeicV.Size = New System.Drawing.Size(110, 23)
        Me.optNVeicV.TabIndex = 7
        Me.optNVeicV.Text = "Veículo / Bem"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(227, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(46, 57)
        Me.Button4.TabIndex = 2
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button4, "Atualizar Consulta")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'SolarSeparator7
        '
        Me.SolarSeparator7.AutoSize = True
        Me.SolarSeparator7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator7.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator7.Location = New System.Drawing.Point(664, 3)
        Me.SolarSeparator7.Name = "SolarSeparator7"
        Me.SolarSeparator7.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator7.TabIndex = 78133
        '
        'SolarSeparator8
        '
        Me.SolarSeparator8.AutoSize = True
        Me.SolarSeparator8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator8.Font = New System.Drawing.Font("Arial", 55.0!)
        Me.SolarSeparator8.Location = New System.Drawing.Point(309, 4)
        Me.SolarSeparator8.Name = "SolarSeparator8"
        Me.SolarSeparator8.Size = New System.Drawing.Size(2, 84)
        Me.SolarSeparator8.TabIndex = 78132
        '
        'optValorV
        '
        Me.optValorV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optValorV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValorV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValorV.Location = New System.Drawing.Point(441, 62)
        Me.optValorV.Name = "optValorV"
        Me.optValorV.Size = New System.Drawing.Size(108, 23)
        Me.optValorV.TabIndex = 6
        Me.optValorV.Text = "Valor"
        '
        'optNCliforV
        '
        Me.optNCliforV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNCliforV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNCliforV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNCliforV.Location = New System.Drawing.Point(317, 35)
        Me.optNCliforV.Name = "optNCliforV"
        Me.optNCliforV.Size = New System.Drawing.Size(124, 23)
        Me.optNCliforV.TabIndex = 4
        Me.optNCliforV.Text = "Nome da Pessoa"
        '
        'txtCriterioV
        '
        Me.txtCriterioV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriterioV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCriterioV.ArrowPersonalized = False
        Me.txtCriterioV.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtCriterioV.BackColor = System.Drawing.SystemColors.Window
        Me.txtCriterioV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCriterioV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCriterioV.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCriterioV.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Grande
        Me.txtCriterioV.Location = New System.Drawing.Point(672, 56)
        Me.txtCriterioV.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._NAO
        Me.txtCriterioV.MEUDecimais = 2
        Me.txtCriterioV.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCriterioV.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCriterioV.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtCriterioV.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtCriterioV.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtCriterioV.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Numerico
        Me.txtCriterioV.Name = "txtCriterioV"
        Me.txtCriterioV.PassaFoco = Nothing
        Me.txtCriterioV.Size = New System.Drawing.Size(366, 27)
        Me.txtCriterioV.SizeHeight = 25
        Me.txtCriterioV.TabIndex = 10
        Me.txtCriterioV.UF = Nothing
        Me.txtCriterioV.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCriterioV.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtCriterioV.WaterMarkText = "Digite o parâmetro para busca"
        '
        'dtFinV
        '
        Me.dtFinV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFinV.ArrowPersonalized = False
        Me.dtFinV.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.padrao
        Me.dtFinV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFinV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFinV.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Grande
        Me.dtFinV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFinV.Location = New System.Drawing.Point(104, 60)
        Me.dtFinV.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFinV.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFinV.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao._SIM
        Me.dtFinV.Name = "dtFinV"
        Me.dtFinV.Size = New System.Drawing.Size(117, 25)
        Me.dtFinV.SizeHeight = 25
        Me.dtFinV.TabIndex = 1
        Me.dtFinV.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFinV.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFinV.WaterMarkText = "Opcional"
        '
        'dtIniV
        '
        Me.dtIniV.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIniV.ArrowPersonalized = False
        Me.dtIniV.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.padrao
        Me.dtIniV.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIniV.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIniV.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Grande
        Me.dtIniV.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIniV.Location = New System.Drawing.Point(104, 31)
        Me.dtIniV.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIniV.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIniV.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao._SIM
        Me.dtIniV.Name = "dtIniV"
        Me.dtIniV.Size = New System.Drawing.Size(117, 25)
        Me.dtIniV.SizeHeight = 25
        Me.dtIniV.TabIndex = 0
        Me.dtIniV.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtIniV.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIniV.WaterMarkText = "Opcional"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label23.Location = New System.Drawing.Point(99, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 30)
        Me.Label23.TabIndex = 77999
        Me.Label23.Text = "Entre"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(96, 84)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 21
        Me.PictureBox5.TabStop = False
        '
        'optDocV
        '
        Me.optDocV.Checked = True
        Me.optDocV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDocV.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDocV.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDocV.Location = New System.Drawing.Point(317, 64)
        Me.optDocV.Name = "optDocV"
        Me.optDocV.Size = New System.Drawing.Size(100, 23)
        Me.optDocV.TabIndex = 3
        Me.optDocV.TabStop = True
        Me.optDocV.Text = "Documento"
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.Green
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI Black", 9.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(1015, 546)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(42, 63)
        Me.Button5.TabIndex = 78206
        Me.Button5.Text = " "
        Me.ToolTip1.SetToolTip(Me.Button5, "Apenas para VER a FORMA como FOI NEGOCIADA AS PARCELAS da OPERAÇÃO em " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "caso de ORDEM DE SERVIÇ" & _
        "O FECHADA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(3, 608)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 41)
        Me.Button2.TabIndex = 78300
        Me.Button2.Text = "Fechar O.S"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button2, "Fechar Ordem de Serviço")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cboManterPadrao
        '
        Me.cboManterPadrao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboManterPadrao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboManterPadrao.ArrowPersonalized = False
        Me.cboManterPadrao.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.padrao
        Me.cboManterPadrao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboManterPadrao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboManterPadrao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboManterPadrao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboManterPadrao.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Pequena
        Me.cboManterPadrao.FormattingEnabled = True
        Me.cboManterPadrao.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboManterPadrao.ItemHeight = 17
        Me.cboManterPadrao.Items.AddRange(New Object() {" ", "SIM", "NÃO"})
        Me.cboManterPadrao.Location = New System.Drawing.Point(773, 615)
        Me.cboManterPadrao.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao._SIM
        Me.cboManterPadrao.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboManterPadrao.MEULostFocusColor = System.Drawing.Color.White
        Me.cboManterPadrao.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.cboManterPadrao.MEUWatermark = "Opcional"
        Me.cboManterPadrao.Name = "cboManterPadrao"
        Me.cboManterPadrao.PassaFoco = Nothing
        Me.cboManterPadrao.Size = New System.Drawing.Size(71, 25)
        Me.cboManterPadrao.SizeHeight = 25
        Me.cboManterPadrao.TabIndex = 78197
        Me.ToolTip1.SetToolTip(Me.cboManterPadrao, "Se você escolher SIM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema entenderá que no seu caso, deve manter o pa" & _
        "drão escolhido acima sempre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e neste caso apenas perguntará pra vo" & _
        "cê se deseja imprimir SIM ou NÃO.")
        Me.cboManterPadrao.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboManterPadrao.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP._Nao
        Me.cboManterPadrao.WaterMarkText = "Opcional"
        '
        'txtFabrica
        '
        Me.txtFabrica.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFabrica.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFabrica.ArrowPersonalized = False
        Me.txtFabrica.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtFabrica.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFabrica.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFabrica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFabrica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFabrica.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFabrica.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Pequena
        Me.txtFabrica.ForeColor = System.Drawing.Color.White
        Me.txtFabrica.Location = New System.Drawing.Point(241, 516)
        Me.txtFabrica.MaxLength = 8
        Me.txtFabrica.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtFabrica.MEUDecimais = 8
        Me.txtFabrica.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFabrica.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFabrica.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtFabrica.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtFabrica.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Sim
        Me.txtFabrica.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtFabrica.Name = "txtFabrica"
        Me.txtFabrica.PassaFoco = Nothing
        Me.txtFabrica.Size = New System.Drawing.Size(95, 25)
        Me.txtFabrica.SizeHeight = 25
        Me.txtFabrica.TabIndex = 78405
        Me.txtFabrica.Text = "0,00"
        Me.txtFabrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtFabrica, "Ultimo Valor de Compra do Produto")
        Me.txtFabrica.UF = Nothing
        Me.txtFabrica.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFabrica.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtFabrica.WaterMarkText = "0,00"
        '
        'txtVTotP
        '
        Me.txtVTotP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotP.ArrowColor = System.Drawing.Color.Yellow
        Me.txtVTotP.ArrowPersonalized = False
        Me.txtVTotP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtVTotP.BackColor = System.Drawing.Color.YellowGreen
        Me.txtVTotP.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVTotP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotP.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVTotP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Pequena
        Me.txtVTotP.Location = New System.Drawing.Point(448, 516)
        Me.txtVTotP.MaxLength = 888888
        Me.txtVTotP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtVTotP.MEUDecimais = 2
        Me.txtVTotP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtVTotP.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtVTotP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtVTotP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtVTotP.Name = "txtVTotP"
        Me.txtVTotP.PassaFoco = Nothing
        Me.txtVTotP.Size = New System.Drawing.Size(99, 25)
        Me.txtVTotP.SizeHeight = 25
        Me.txtVTotP.TabIndex = 78381
        Me.txtVTotP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotP, "Valor Total dos Produtos ")
        Me.txtVTotP.UF = Nothing
        Me.txtVTotP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtVTotP.WaterMarkText = "0,00"
        '
        'txtVTotS
        '
        Me.txtVTotS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotS.ArrowColor = System.Drawing.Color.Yellow
        Me.txtVTotS.ArrowPersonalized = False
        Me.txtVTotS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtVTotS.BackColor = System.Drawing.Color.YellowGreen
        Me.txtVTotS.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVTotS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVTotS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtVTotS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Pequena
        Me.txtVTotS.Location = New System.Drawing.Point(553, 516)
        Me.txtVTotS.MaxLength = 888888
        Me.txtVTotS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtVTotS.MEUDecimais = 2
        Me.txtVTotS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtVTotS.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtVTotS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtVTotS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtVTotS.Name = "txtVTotS"
        Me.txtVTotS.PassaFoco = Nothing
        Me.txtVTotS.Size = New System.Drawing.Size(99, 25)
        Me.txtVTotS.SizeHeight = 25
        Me.txtVTotS.TabIndex = 78383
        Me.txtVTotS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotS, "Valor Total dos Serviços ")
        Me.txtVTotS.UF = Nothing
        Me.txtVTotS.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtVTotS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtVTotS.WaterMarkText = "0,00"
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BackColor = System.Drawing.Color.Red
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label55.Location = New System.Drawing.Point(597, 81)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(4, 25)
        Me.Label55.TabIndex = 78303
        Me.ToolTip1.SetToolTip(Me.Label55, "Campo de preenchimento Obrigatório")
        '
        'btnParcelamento
        '
        Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnParcelamento.BackColor = System.Drawing.Color.Green
        Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnParcelamento.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
        Me.btnParcelamento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnParcelamento.Location = New System.Drawing.Point(812, 548)
        Me.btnParcelamento.Name = "btnParcelamento"
        Me.btnParcelamento.Size = New System.Drawing.Size(138, 54)
        Me.btnParcelamento.TabIndex = 78241
        Me.btnParcelamento.Text = "&Recebimento - F10"
        Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Forma de Recebimento em caso de Venda")
        Me.btnParcelamento.UseVisualStyleBackColor = False
        Me.btnParcelamento.Visible = False
        '
        'btnPbs
        '
        Me.btnPbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPbs.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPbs.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnPbs.ForeColor = System.Drawing.Color.White
        Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
        Me.btnPbs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPbs.Location = New System.Drawing.Point(952, 548)
        Me.btnPbs.Name = "btnPbs"
        Me.btnPbs.Size = New System.Drawing.Size(100, 54)
        Me.btnPbs.TabIndex = 78240
        Me.btnPbs.Text = "Observações"
        Me.btnPbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnPbs, "Observações do Documento")
        Me.btnPbs.UseVisualStyleBackColor = False
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSubTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSubTotal.ArrowPersonalized = False
        Me.txtSubTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtSubTotal.BackColor = System.Drawing.Color.Gold
        Me.txtSubTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtSubTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Maior
        Me.txtSubTotal.ForeColor = System.Drawing.Color.Red
        Me.txtSubTotal.Location = New System.Drawing.Point(5, 570)
        Me.txtSubTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtSubTotal.MEUDecimais = 2
        Me.txtSubTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSubTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSubTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtSubTotal.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtSubTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtSubTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.PassaFoco = Nothing
        Me.txtSubTotal.Size = New System.Drawing.Size(157, 29)
        Me.txtSubTotal.SizeHeight = 25
        Me.txtSubTotal.TabIndex = 78238
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSubTotal, "Sub Total ")
        Me.txtSubTotal.UF = Nothing
        Me.txtSubTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSubTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtSubTotal.WaterMarkText = "0,00"
        '
        'txtVTotal
        '
        Me.txtVTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtVTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtVTotal.ArrowPersonalized = False
        Me.txtVTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtVTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.BorderColor = System.Drawing.Color.Olive
        Me.txtVTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtVTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Maior
        Me.txtVTotal.ForeColor = System.Drawing.Color.Red
        Me.txtVTotal.Location = New System.Drawing.Point(168, 570)
        Me.txtVTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtVTotal.MEUDecimais = 2
        Me.txtVTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtVTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtVTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtVTotal.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtVTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtVTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtVTotal.Name = "txtVTotal"
        Me.txtVTotal.PassaFoco = Nothing
        Me.txtVTotal.Size = New System.Drawing.Size(157, 29)
        Me.txtVTotal.SizeHeight = 25
        Me.txtVTotal.TabIndex = 78236
        Me.txtVTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVTotal, "Valor Total " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Duplo clique neste campo Ajudará a Atribuir um Desconto Total RATEADO" & _
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para os produtos de sua Operação.")
        Me.txtVTotal.UF = Nothing
        Me.txtVTotal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtVTotal.WaterMarkText = "0,00"
        '
        'txtvOutroT
        '
        Me.txtvOutroT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvOutroT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvOutroT.ArrowPersonalized = False
        Me.txtvOutroT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtvOutroT.BackColor = System.Drawing.SystemColors.Window
        Me.txtvOutroT.BorderColor = System.Drawing.Color.Red
        Me.txtvOutroT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvOutroT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvOutroT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvOutroT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Pequena
        Me.txtvOutroT.Location = New System.Drawing.Point(424, 574)
        Me.txtvOutroT.MaxLength = 888888
        Me.txtvOutroT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtvOutroT.MEUDecimais = 2
        Me.txtvOutroT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvOutroT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvOutroT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtvOutroT.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtvOutroT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtvOutroT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvOutroT.Name = "txtvOutroT"
        Me.txtvOutroT.PassaFoco = Nothing
        Me.txtvOutroT.Size = New System.Drawing.Size(87, 25)
        Me.txtvOutroT.SizeHeight = 25
        Me.txtvOutroT.TabIndex = 78235
        Me.txtvOutroT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvOutroT, "Valor Total de Outras  da NF")
        Me.txtvOutroT.UF = Nothing
        Me.txtvOutroT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvOutroT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtvOutroT.WaterMarkText = "0,00"
        '
        'txtvDescT
        '
        Me.txtvDescT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtvDescT.ArrowColor = System.Drawing.Color.Yellow
        Me.txtvDescT.ArrowPersonalized = False
        Me.txtvDescT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.padrao
        Me.txtvDescT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtvDescT.BorderColor = System.Drawing.Color.Red
        Me.txtvDescT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvDescT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtvDescT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvDescT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Pequena
        Me.txtvDescT.ForeColor = System.Drawing.Color.Red
        Me.txtvDescT.Location = New System.Drawing.Point(331, 574)
        Me.txtvDescT.MaxLength = 888888
        Me.txtvDescT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._SIM
        Me.txtvDescT.MEUDecimais = 2
        Me.txtvDescT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtvDescT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtvDescT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._SIM
        Me.txtvDescT.MEUPassaFoco = Solar.Core.SimNao._SIM
        Me.txtvDescT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2._Nao
        Me.txtvDescT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtvDescT.Name = "txtvDescT"
        Me.txtvDescT.PassaFoco = Nothing
        Me.txtvDescT.Size = New System.Drawing.Size(87, 25)
        Me.txtvDescT.SizeHeight = 25
        Me.txtvDescT.TabIndex = 78233
        Me.txtvDescT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtvDescT, "Valor Total dos Descontos da NF")
        Me.txtvDescT.UF = Nothing
        Me.txtvDescT.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtvDescT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP._Sim
        Me.txtvDescT.WaterMarkText = "0,00"
        '
        'txtHG
        '
        Me.txtHG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHG.ArrowColor = System.Drawing.Color.Yellow
        Me.txtHG.ArrowPersonalized = False
    End Sub

End Class
