Imports System.ComponentModel

Partial Class frmNFSe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNFSe))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label8.Location = New System.Drawing.Point(241, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 17)
        Me.Label8.TabIndex = 78119
        Me.Label8.Text = "Desconto "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(5, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 78117
        Me.Label10.Text = "Quantidade"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(88, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 17)
        Me.Label12.TabIndex = 78115
        Me.Label12.Text = "Valor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(129, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 17)
        Me.Label9.TabIndex = 78113
        Me.Label9.Text = "Descrição do Serviço"
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = CType(resources.GetObject("SolarUIButtonRodape3.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(70, 135)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 78111
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(5, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 17)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Serviço"
        '
        'ChromeSeparator6
        '
        Me.ChromeSeparator6.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator6.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator6.Name = "ChromeSeparator6"
        Me.ChromeSeparator6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ChromeSeparator6.Size = New System.Drawing.Size(1104, 606)
        Me.ChromeSeparator6.TabIndex = 78171
        Me.ChromeSeparator6.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -28
        Me.LineShape2.X2 = 1133
        Me.LineShape2.Y1 = 223
        Me.LineShape2.Y2 = 223
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -27
        Me.LineShape1.X2 = 1134
        Me.LineShape1.Y1 = 538
        Me.LineShape1.Y2 = 538
        '
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(353, 80)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.MeuNao
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(207, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 78073
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.MeuNormal
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(229, 83)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(123, 19)
        Me.SolarLabel3.TabIndex = 78074
        Me.SolarLabel3.Text = "Centro de Custos :"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(566, 84)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 17)
        Me.Label31.TabIndex = 78072
        Me.Label31.Text = "Vendedor :"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(914, 84)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 17)
        Me.Label30.TabIndex = 78071
        Me.Label30.Text = "Emissão:"
        '
        'dtEmissao
        '
        Me.dtEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmissao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtEmissao.ArrowPersonalized = False
        Me.dtEmissao.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtEmissao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtEmissao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtEmissao.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmissao.Location = New System.Drawing.Point(983, 78)
        Me.dtEmissao.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtEmissao.MEULostFocusColor = System.Drawing.Color.White
        Me.dtEmissao.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.dtEmissao.Name = "dtEmissao"
        Me.dtEmissao.Size = New System.Drawing.Size(113, 25)
        Me.dtEmissao.SizeHeight = 25
        Me.dtEmissao.TabIndex = 78070
        Me.dtEmissao.Value = New Date(2017, 5, 12, 0, 0, 0, 0)
        Me.dtEmissao.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtEmissao.WaterMarkText = "Opcional"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(3, 80)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(241, 22)
        Me.KachClazz1.TabIndex = 78000
        Me.KachClazz1.Text = "Serviços da Nota Fiscal"
        '
        'dgvProdutos
        '
        Me.dgvProdutos.AllowUserToAddRows = False
        Me.dgvProdutos.AllowUserToDeleteRows = False
        Me.dgvProdutos.AllowUserToResizeRows = False
        Me.dgvProdutos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvProdutos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProdutos.BackgroundColor = System.Drawing.Color.White
        Me.dgvProdutos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvProdutos.ColumnHeadersHeight = 31
        Me.dgvProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CProd, Me.NProd, Me.qCOM, Me.vUnCom, Me.DescontoIncondicionado, Me.subTotal, Me.ValorDeducoes, Me.ValorPis, Me.ValorCofins, Me.ValorInss, Me.ValorIr, Me.ValorCsll, Me.OutrasRetencoes, Me.ValorIss, Me.Aliquota, Me.Remover, Me.ID, Me.Column1})
        Me.dgvProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProdutos.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvProdutos.EnableHeadersVisualStyles = False
        Me.dgvProdutos.GridColor = System.Drawing.Color.White
        Me.dgvProdutos.Location = New System.Drawing.Point(1, 230)
        Me.dgvProdutos.MultiSelect = False
        Me.dgvProdutos.Name = "dgvProdutos"
        Me.dgvProdutos.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProdutos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvProdutos.Size = New System.Drawing.Size(1103, 302)
        Me.dgvProdutos.TabIndex = 77977
        '
        'CProd
        '
        Me.CProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CProd.DataPropertyName = "CProd"
        DataGridViewCellStyle1.Format = "00000"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.CProd.DefaultCellStyle = DataGridViewCellStyle1
        Me.CProd.HeaderText = "Código"
        Me.CProd.Name = "CProd"
        Me.CProd.ReadOnly = True
        Me.CProd.Width = 80
        '
        'NProd
        '
        Me.NProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NProd.DataPropertyName = "NProd"
        Me.NProd.HeaderText = "Descrição do Serviço"
        Me.NProd.Name = "NProd"
        Me.NProd.ReadOnly = True
        '
        'qCOM
        '
        Me.qCOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.qCOM.DataPropertyName = "qCOM"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N4"
        Me.qCOM.DefaultCellStyle = DataGridViewCellStyle18
        Me.qCOM.HeaderText = "Quantidade"
        Me.qCOM.Name = "qCOM"
        Me.qCOM.ReadOnly = True
        '
        'vUnCom
        '
        Me.vUnCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.vUnCom.DataPropertyName = "vUnCom"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N10"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.vUnCom.DefaultCellStyle = DataGridViewCellStyle8
        Me.vUnCom.HeaderText = "Valor"
        Me.vUnCom.Name = "vUnCom"
        Me.vUnCom.ReadOnly = True
        Me.vUnCom.ToolTipText = "Informar o valor unitário de comercialização do serviço"
        Me.vUnCom.Width = 120
        '
        'DescontoIncondicionado
        '
        Me.DescontoIncondicionado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DescontoIncondicionado.DataPropertyName = "DescontoIncondicionado"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "000"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DescontoIncondicionado.DefaultCellStyle = DataGridViewCellStyle22
        Me.DescontoIncondicionado.HeaderText = "Desconto"
        Me.DescontoIncondicionado.Name = "DescontoIncondicionado"
        Me.DescontoIncondicionado.ReadOnly = True
        '
        'subTotal
        '
        Me.subTotal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.subTotal.DataPropertyName = "subTotal"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.subTotal.DefaultCellStyle = DataGridViewCellStyle31
        Me.subTotal.HeaderText = "Subtotal"
        Me.subTotal.Name = "subTotal"
        Me.subTotal.ReadOnly = True
        Me.subTotal.Width = 120
        '
        'ValorDeducoes
        '
        Me.ValorDeducoes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorDeducoes.DataPropertyName = "ValorDeducoes"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.ValorDeducoes.DefaultCellStyle = DataGridViewCellStyle6
        Me.ValorDeducoes.HeaderText = "Deduções"
        Me.ValorDeducoes.Name = "ValorDeducoes"
        Me.ValorDeducoes.ReadOnly = True
        Me.ValorDeducoes.ToolTipText = "Dedução da Base de Cálculo"
        '
        'ValorPis
        '
        Me.ValorPis.DataPropertyName = "ValorPis"
        Me.ValorPis.HeaderText = "ValorPis"
        Me.ValorPis.Name = "ValorPis"
        Me.ValorPis.ReadOnly = True
        Me.ValorPis.Visible = False
        Me.ValorPis.Width = 71
        '
        'ValorCofins
        '
        Me.ValorCofins.DataPropertyName = "ValorCofins"
        Me.ValorCofins.HeaderText = "ValorCofins"
        Me.ValorCofins.Name = "ValorCofins"
        Me.ValorCofins.ReadOnly = True
        Me.ValorCofins.Visible = False
        Me.ValorCofins.Width = 88
        '
        'ValorInss
        '
        Me.ValorInss.DataPropertyName = "ValorInss"
        Me.ValorInss.HeaderText = "ValorInss"
        Me.ValorInss.Name = "ValorInss"
        Me.ValorInss.ReadOnly = True
        Me.ValorInss.Visible = False
        Me.ValorInss.Width = 77
        '
        'ValorIr
        '
        Me.ValorIr.DataPropertyName = "ValorIr"
        Me.ValorIr.HeaderText = "ValorIr"
        Me.ValorIr.Name = "ValorIr"
        Me.ValorIr.ReadOnly = True
        Me.ValorIr.Visible = False
        Me.ValorIr.Width = 63
        '
        'ValorCsll
        '
        Me.ValorCsll.DataPropertyName = "ValorCsll"
        Me.ValorCsll.HeaderText = "ValorCsll"
        Me.ValorCsll.Name = "ValorCsll"
        Me.ValorCsll.ReadOnly = True
        Me.ValorCsll.Visible = False
        Me.ValorCsll.Width = 74
        '
        'OutrasRetencoes
        '
        Me.OutrasRetencoes.DataPropertyName = "OutrasRetencoes"
        Me.OutrasRetencoes.HeaderText = "OutrasRetencoes"
        Me.OutrasRetencoes.Name = "OutrasRetencoes"
        Me.OutrasRetencoes.ReadOnly = True
        Me.OutrasRetencoes.Visible = False
        Me.OutrasRetencoes.Width = 117
        '
        'ValorIss
        '
        Me.ValorIss.DataPropertyName = "ValorIss"
        Me.ValorIss.HeaderText = "ValorIss"
        Me.ValorIss.Name = "ValorIss"
        Me.ValorIss.ReadOnly = True
        Me.ValorIss.Visible = False
        Me.ValorIss.Width = 71
        '
        'Aliquota
        '
        Me.Aliquota.DataPropertyName = "Aliquota"
        Me.Aliquota.HeaderText = "Aliquota"
        Me.Aliquota.Name = "Aliquota"
        Me.Aliquota.ReadOnly = True
        Me.Aliquota.Visible = False
        Me.Aliquota.Width = 71
        '
        'Remover
        '
        Me.Remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Remover.DataPropertyName = "Remover"
        Me.Remover.HeaderText = "#"
        Me.Remover.Image = Global.View.Fiscal.My.Resources.Resources.lixeira16Preto
        Me.Remover.Name = "Remover"
        Me.Remover.ReadOnly = True
        Me.Remover.Width = 80
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 41
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 73
        '
        'nsGroupPessoa
        '
        Me.nsGroupPessoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGroupPessoa.BackColor = System.Drawing.Color.White
        Me.nsGroupPessoa.Controls.Add(Me.SolarUIButtonRodape2)
        Me.nsGroupPessoa.Controls.Add(Me.picStatus)
        Me.nsGroupPessoa.Controls.Add(Me.picFaturarAcima)
        Me.nsGroupPessoa.Controls.Add(Me.picVIp)
        Me.nsGroupPessoa.Controls.Add(Me.picObsdoCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picFazendaCliente)
        Me.nsGroupPessoa.Controls.Add(Me.picEnderecoCobranca)
        Me.nsGroupPessoa.Controls.Add(Me.txtCClifor)
        Me.nsGroupPessoa.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGroupPessoa.Location = New System.Drawing.Point(366, 3)
        Me.nsGroupPessoa.Name = "nsGroupPessoa"
        Me.nsGroupPessoa.Size = New System.Drawing.Size(470, 71)
        Me.nsGroupPessoa.TabIndex = 77976
        Me.nsGroupPessoa.TabStop = False
        Me.nsGroupPessoa.Text = "Dados do Destinatário Para quem está Emitindo esta Nota Fiscal"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = CType(resources.GetObject("SolarUIButtonRodape2.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(436, 38)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 77993
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'picStatus
        '
        Me.picStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = CType(resources.GetObject("picStatus.Image"), System.Drawing.Image)
        Me.picStatus.Location = New System.Drawing.Point(247, 14)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(28, 22)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 77877
        Me.picStatus.TabStop = False
        Me.picStatus.Tag = "p"
        '
        'picFaturarAcima
        '
        Me.picFaturarAcima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFaturarAcima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFaturarAcima.Image = CType(resources.GetObject("picFaturarAcima.Image"), System.Drawing.Image)
        Me.picFaturarAcima.Location = New System.Drawing.Point(281, 14)
        Me.picFaturarAcima.Name = "picFaturarAcima"
        Me.picFaturarAcima.Size = New System.Drawing.Size(33, 22)
        Me.picFaturarAcima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFaturarAcima.TabIndex = 77876
        Me.picFaturarAcima.TabStop = False
        Me.picFaturarAcima.Tag = "p"
        '
        'picVIp
        '
        Me.picVIp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picVIp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picVIp.Image = CType(resources.GetObject("picVIp.Image"), System.Drawing.Image)
        Me.picVIp.Location = New System.Drawing.Point(320, 14)
        Me.picVIp.Name = "picVIp"
        Me.picVIp.Size = New System.Drawing.Size(30, 22)
        Me.picVIp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picVIp.TabIndex = 77875
        Me.picVIp.TabStop = False
        Me.picVIp.Tag = "p"
        '
        'picObsdoCliente
        '
        Me.picObsdoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picObsdoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picObsdoCliente.Image = CType(resources.GetObject("picObsdoCliente.Image"), System.Drawing.Image)
        Me.picObsdoCliente.Location = New System.Drawing.Point(356, 14)
        Me.picObsdoCliente.Name = "picObsdoCliente"
        Me.picObsdoCliente.Size = New System.Drawing.Size(35, 22)
        Me.picObsdoCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picObsdoCliente.TabIndex = 77874
        Me.picObsdoCliente.TabStop = False
        Me.picObsdoCliente.Tag = "p"
        '
        'picFazendaCliente
        '
        Me.picFazendaCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFazendaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFazendaCliente.Image = CType(resources.GetObject("picFazendaCliente.Image"), System.Drawing.Image)
        Me.picFazendaCliente.Location = New System.Drawing.Point(434, 14)
        Me.picFazendaCliente.Name = "picFazendaCliente"
        Me.picFazendaCliente.Size = New System.Drawing.Size(27, 22)
        Me.picFazendaCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFazendaCliente.TabIndex = 77873
        Me.picFazendaCliente.TabStop = False
        Me.picFazendaCliente.Tag = "p"
        '
        'picEnderecoCobranca
        '
        Me.picEnderecoCobranca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picEnderecoCobranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEnderecoCobranca.Image = CType(resources.GetObject("picEnderecoCobranca.Image"), System.Drawing.Image)
        Me.picEnderecoCobranca.Location = New System.Drawing.Point(397, 14)
        Me.picEnderecoCobranca.Name = "picEnderecoCobranca"
        Me.picEnderecoCobranca.Size = New System.Drawing.Size(31, 22)
        Me.picEnderecoCobranca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEnderecoCobranca.TabIndex = 77872
        Me.picEnderecoCobranca.TabStop = False
        Me.picEnderecoCobranca.Tag = "p"
        '
        'ngGroupCOI
        '
        Me.ngGroupCOI.BackColor = System.Drawing.Color.White
        Me.ngGroupCOI.Controls.Add(Me.SolarUIButtonRodape1)
        Me.ngGroupCOI.Controls.Add(Me.cboCOi)
        Me.ngGroupCOI.Controls.Add(Me.picInfoCoi)
        Me.ngGroupCOI.ForeColor = System.Drawing.Color.SteelBlue
        Me.ngGroupCOI.Location = New System.Drawing.Point(3, 3)
        Me.ngGroupCOI.Name = "ngGroupCOI"
        Me.ngGroupCOI.Size = New System.Drawing.Size(362, 71)
        Me.ngGroupCOI.TabIndex = 77975
        Me.ngGroupCOI.TabStop = False
        Me.ngGroupCOI.Text = "Tipo de Documento ( Operação Interna ) Defina aqui qual será o Tipo de Documento p" &
    "ara esta Nota Fiscal"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(328, 38)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 77992
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'picInfoCoi
        '
        Me.picInfoCoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
        Me.picInfoCoi.Location = New System.Drawing.Point(328, 14)
        Me.picInfoCoi.Name = "picInfoCoi"
        Me.picInfoCoi.Size = New System.Drawing.Size(25, 22)
        Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInfoCoi.TabIndex = 77870
        Me.picInfoCoi.TabStop = False
        Me.picInfoCoi.Visible = False
        '
        'nsGropuConfig
        '
        Me.nsGropuConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nsGropuConfig.BackColor = System.Drawing.Color.White
        Me.nsGropuConfig.Controls.Add(Me.Label4)
        Me.nsGropuConfig.Controls.Add(Me.txtRPS)
        Me.nsGropuConfig.Controls.Add(Me.chkProcessar)
        Me.nsGropuConfig.Controls.Add(Me.lblTipoEmissao)
        Me.nsGropuConfig.Controls.Add(Me.lblAmbiente)
        Me.nsGropuConfig.Controls.Add(Me.txtSerie)
        Me.nsGropuConfig.Controls.Add(Me.Label5)
        Me.nsGropuConfig.ForeColor = System.Drawing.Color.SteelBlue
        Me.nsGropuConfig.Location = New System.Drawing.Point(837, 3)
        Me.nsGropuConfig.Name = "nsGropuConfig"
        Me.nsGropuConfig.Size = New System.Drawing.Size(267, 71)
        Me.nsGropuConfig.TabIndex = 77974
        Me.nsGropuConfig.TabStop = False
        Me.nsGropuConfig.Text = "Informações do Documento"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label4.Location = New System.Drawing.Point(5, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 78159
        Me.Label4.Text = "RPS"
        '
        'lblAmbiente
        '
        Me.lblAmbiente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmbiente.AutoSize = True
        Me.lblAmbiente.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblAmbiente.ForeColor = System.Drawing.Color.Red
        Me.lblAmbiente.Location = New System.Drawing.Point(120, 40)
        Me.lblAmbiente.Name = "lblAmbiente"
        Me.lblAmbiente.Size = New System.Drawing.Size(136, 14)
        Me.lblAmbiente.TabIndex = 77876
        Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label5.Location = New System.Drawing.Point(79, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 14)
        Me.Label5.TabIndex = 77874
        Me.Label5.Text = "Série"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(317, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 17)
        Me.Label11.TabIndex = 78125
        Me.Label11.Text = "Deduções"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(591, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 14)
        Me.Label29.TabIndex = 78166
        Me.Label29.Text = "CNAE Nº"
        '
        'tm3
        '
        Me.tm3.Interval = 300
        '
        'tm4
        '
        Me.tm4.Interval = 300
        '
        'tm5
        '
        Me.tm5.Interval = 300
        '
        'ChromeSeparator1
        '
        Me.ChromeSeparator1.Location = New System.Drawing.Point(0, 0)
        Me.ChromeSeparator1.Margin = New System.Windows.Forms.Padding(0)
        Me.ChromeSeparator1.Name = "ChromeSeparator1"
        Me.ChromeSeparator1.Size = New System.Drawing.Size(1118, 768)
        Me.ChromeSeparator1.TabIndex = 78171
        Me.ChromeSeparator1.TabStop = False
        '
        'BagkUninfe
        '
        Me.BagkUninfe.WorkerReportsProgress = True
        Me.BagkUninfe.WorkerSupportsCancellation = True
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1118, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(767, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1118, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(47, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(681, 30)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Emissão de Nota Fiscal de Serviços"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1061, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78179
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1114, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78178
        '
        'frmNFSe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1118, 768)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.nnTempo)
        Me.Controls.Add(Me.tabNF)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.btnRepetir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ChromeSeparator1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmNFSe"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nota Fiscal Eletrônica de Serviços"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nnTempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNF.ResumeLayout(False)
        Me.tabProcessamento.ResumeLayout(False)
        Me.tabProcessamento.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgNFProcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDados.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picCnae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nsGroupPessoa.ResumeLayout(False)
        Me.nsGroupPessoa.PerformLayout()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFaturarAcima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVIp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picObsdoCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFazendaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnderecoCobranca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ngGroupCOI.ResumeLayout(False)
        Me.ngGroupCOI.PerformLayout()
        CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nsGropuConfig.ResumeLayout(False)
        Me.nsGropuConfig.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
