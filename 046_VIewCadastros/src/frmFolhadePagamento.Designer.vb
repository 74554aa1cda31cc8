Partial Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFolhadePagamento))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optNGerar = New System.Windows.Forms.RadioButton()
        Me.optGerar = New System.Windows.Forms.RadioButton()
        Me.btnImprimirConciliacao = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvFolha = New System.Windows.Forms.DataGridView()
        Me.CHP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NHp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Natu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Debito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Credito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.deletar = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCliFor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desab = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.tm3 = New System.Windows.Forms.Timer(Me.components)
        Me.dasdsa = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSaldo = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.cboTComis = New Solar.Core.SolarComboBox_()
        Me.cboTSal = New Solar.Core.SolarComboBox_()
        Me.MetroLabel128 = New Solar.Core.SolarLabel()
        Me.txtSalReg = New Solar.Core.SolarTextBox_()
        Me.txtSalNor = New Solar.Core.SolarTextBox_()
        Me.txt13Salario = New Solar.Core.SolarTextBox_()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.dtMov = New Solar.Core.SolarDataPicker_()
        Me.txtObsDiversas = New Solar.Core.SolarTextBox_()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHP = New Solar.Core.SolarTextBox_()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtHPPagamento = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtHPSalario = New Solar.Core.SolarTextBox_()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.txtTCred = New Solar.Core.SolarTextBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDeb = New Solar.Core.SolarTextBox_()
        CType(Me.dgvFolha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBusca.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1020, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 698)
        Me.lblRight.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78182
        '
        'optNGerar
        '
        Me.optNGerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optNGerar.AutoSize = True
        Me.optNGerar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optNGerar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.optNGerar.ForeColor = System.Drawing.Color.Red
        Me.optNGerar.Location = New System.Drawing.Point(280, 717)
        Me.optNGerar.Name = "optNGerar"
        Me.optNGerar.Size = New System.Drawing.Size(89, 23)
        Me.optNGerar.TabIndex = 5
        Me.optNGerar.Text = "Não Gerar"
        Me.ToolTip1.SetToolTip(Me.optNGerar, "Não Gerar Financeiro em Contas a Pagar")
        Me.optNGerar.UseVisualStyleBackColor = True
        '
        'optGerar
        '
        Me.optGerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optGerar.AutoSize = True
        Me.optGerar.Checked = True
        Me.optGerar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optGerar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.optGerar.ForeColor = System.Drawing.Color.Red
        Me.optGerar.Location = New System.Drawing.Point(280, 692)
        Me.optGerar.Name = "optGerar"
        Me.optGerar.Size = New System.Drawing.Size(60, 23)
        Me.optGerar.TabIndex = 4
        Me.optGerar.TabStop = True
        Me.optGerar.Text = "Gerar"
        Me.ToolTip1.SetToolTip(Me.optGerar, "Gerar Financeiro em Contas a Pagar")
        Me.optGerar.UseVisualStyleBackColor = True
        '
        'btnImprimirConciliacao
        '
        Me.btnImprimirConciliacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimirConciliacao.BackColor = System.Drawing.Color.DimGray
        Me.btnImprimirConciliacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimirConciliacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimirConciliacao.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnImprimirConciliacao.ForeColor = System.Drawing.Color.White
        Me.btnImprimirConciliacao.Image = My.Resources.Resources.printerBranco32
        Me.btnImprimirConciliacao.Location = New System.Drawing.Point(899, 663)
        Me.btnImprimirConciliacao.Name = "btnImprimirConciliacao"
        Me.btnImprimirConciliacao.Size = New System.Drawing.Size(118, 75)
        Me.btnImprimirConciliacao.TabIndex = 10
        Me.btnImprimirConciliacao.Text = "Imprimir Recibo"
        Me.btnImprimirConciliacao.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnImprimirConciliacao, "Imprimir Recibo")
        Me.btnImprimirConciliacao.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(95, 693)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 78307
        Me.Label4.Text = "Pagamento"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(4, 693)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 78305
        Me.Label3.Text = "Salário"
        '
        'dgvFolha
        '
        Me.dgvFolha.AllowUserToAddRows = False
        Me.dgvFolha.AllowUserToDeleteRows = False
        Me.dgvFolha.AllowUserToResizeRows = False
        Me.dgvFolha.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFolha.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFolha.BackgroundColor = System.Drawing.Color.White
        Me.dgvFolha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFolha.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgvFolha.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolha.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFolha.ColumnHeadersHeight = 41
        Me.dgvFolha.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHP, Me.NHp, Me.Natu, Me.Debito, Me.Credito, Me.Saldo, Me.Obs, Me.deletar, Me.ID, Me.CCliFor, Me.DMov, Me.Origem, Me.Fecha, Me.Desab, Me.NClifor})
        Me.dgvFolha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvFolha.EnableHeadersVisualStyles = False
        Me.dgvFolha.GridColor = System.Drawing.Color.White
        Me.dgvFolha.Location = New System.Drawing.Point(4, 218)
        Me.dgvFolha.MultiSelect = False
        Me.dgvFolha.Name = "dgvFolha"
        Me.dgvFolha.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolha.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFolha.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvFolha.Size = New System.Drawing.Size(1016, 380)
        Me.dgvFolha.TabIndex = 0
        '
        'CHP
        '
        Me.CHP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHP.DataPropertyName = "CHP"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.CHP.DefaultCellStyle = DataGridViewCellStyle3
        Me.CHP.HeaderText = "Código"
        Me.CHP.Name = "CHP"
        Me.CHP.ReadOnly = True
        Me.CHP.Width = 60
        '
        'NHp
        '
        Me.NHp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NHp.DataPropertyName = "NHp"
        Me.NHp.HeaderText = "Descrição do H.P"
        Me.NHp.Name = "NHp"
        Me.NHp.ReadOnly = True
        '
        'Natu
        '
        Me.Natu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Natu.DataPropertyName = "Natu"
        Me.Natu.HeaderText = "D/C"
        Me.Natu.Name = "Natu"
        Me.Natu.ReadOnly = True
        Me.Natu.Width = 40
        '
        'Debito
        '
        Me.Debito.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Debito.DataPropertyName = "Debito"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.Format = "n2"
        DataGridViewCellStyle4.NullValue = "0,00"
        Me.Debito.DefaultCellStyle = DataGridViewCellStyle4
        Me.Debito.HeaderText = "Débito"
        Me.Debito.Name = "Debito"
        Me.Debito.ReadOnly = True
        '
        'Credito
        '
        Me.Credito.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Credito.DataPropertyName = "Credito"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0,00"
        Me.Credito.DefaultCellStyle = DataGridViewCellStyle5
        Me.Credito.HeaderText = "Crédito"
        Me.Credito.Name = "Credito"
        Me.Credito.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0,00"
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle6
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'Obs
        '
        Me.Obs.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Obs.DataPropertyName = "Obs"
        Me.Obs.HeaderText = "Observações do Lançamento"
        Me.Obs.Name = "Obs"
        Me.Obs.ReadOnly = True
        '
        'deletar
        '
        Me.deletar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletar.DataPropertyName = "deletar"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.deletar.DefaultCellStyle = DataGridViewCellStyle7
        Me.deletar.HeaderText = "#"
        Me.deletar.Image = My.Resources.Resources.lixeira16Preto
        Me.deletar.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.deletar.Name = "deletar"
        Me.deletar.ReadOnly = True
        Me.deletar.ToolTipText = "Deletar Registro da Folha"
        Me.deletar.Width = 40
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 48
        '
        'CCliFor
        '
        Me.CCliFor.DataPropertyName = "CCliFor"
        Me.CCliFor.HeaderText = "CCliFor"
        Me.CCliFor.Name = "CCliFor"
        Me.CCliFor.ReadOnly = True
        Me.CCliFor.Visible = False
        Me.CCliFor.Width = 80
        '
        'DMov
        '
        Me.DMov.DataPropertyName = "DMov"
        Me.DMov.HeaderText = "DMov"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.Visible = False
        Me.DMov.Width = 73
        '
        'Origem
        '
        Me.Origem.DataPropertyName = "Origem"
        Me.Origem.HeaderText = "Origem"
        Me.Origem.Name = "Origem"
        Me.Origem.ReadOnly = True
        Me.Origem.Visible = False
        Me.Origem.Width = 83
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Visible = False
        Me.Fecha.Width = 71
        '
        'Desab
        '
        Me.Desab.DataPropertyName = "Desab"
        Me.Desab.HeaderText = "Desab"
        Me.Desab.Name = "Desab"
        Me.Desab.ReadOnly = True
        Me.Desab.Visible = False
        Me.Desab.Width = 75
        '
        'NClifor
        '
        Me.NClifor.DataPropertyName = "NClifor"
        Me.NClifor.HeaderText = "NClifor"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        Me.NClifor.Visible = False
        Me.NClifor.Width = 80
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(-16, 648)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1051, 18)
        Me.Label8.TabIndex = 78385
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(186, 693)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 15)
        Me.Label11.TabIndex = 78388
        Me.Label11.Text = "13° salário"
        '
        'tm2
        '
        '
        'tm3
        '
        '
        'dasdsa
        '
        Me.dasdsa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dasdsa.AutoSize = True
        Me.dasdsa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dasdsa.ForeColor = System.Drawing.Color.Navy
        Me.dasdsa.Location = New System.Drawing.Point(788, 689)
        Me.dasdsa.Name = "dasdsa"
        Me.dasdsa.Size = New System.Drawing.Size(98, 19)
        Me.dasdsa.TabIndex = 78391
        Me.dasdsa.Text = "Salário Normal"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(681, 689)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 19)
        Me.Label12.TabIndex = 78393
        Me.Label12.Text = "Salário Registro"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "deletar"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.ToolTipText = "Deletar Produto Desta Linha"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(98, 305)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(829, 239)
        Me.lblProdutosVenda.TabIndex = 78309
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Image = CType(resources.GetObject("Label10.Image"), System.Drawing.Image)
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(7, 666)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(362, 21)
        Me.Label10.TabIndex = 78304
        Me.Label10.Text = "Padrões de Lançamentos"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(795, 666)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(26, 19)
        Me.lblID.TabIndex = 78398
        Me.lblID.Text = "ID:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(1, 589)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1051, 18)
        Me.Label14.TabIndex = 78399
        Me.Label14.Text = resources.GetString("Label14.Text")
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSaldo
        '
        Me.lblSaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSaldo.BackColor = System.Drawing.Color.SteelBlue
        Me.lblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 32.75!, System.Drawing.FontStyle.Bold)
        Me.lblSaldo.ForeColor = System.Drawing.Color.White
        Me.lblSaldo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSaldo.Location = New System.Drawing.Point(7, 605)
        Me.lblSaldo.Name = "lblSaldo"
        Me.lblSaldo.Size = New System.Drawing.Size(1007, 51)
        Me.lblSaldo.TabIndex = 78400
        Me.lblSaldo.Text = "Saldo do Período R$ : 0,00"
        Me.lblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(379, 689)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(117, 19)
        Me.SolarLabel1.TabIndex = 78397
        Me.SolarLabel1.Text = "Tipo de Comissão"
        '
        'cboTComis
        '
        Me.cboTComis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTComis.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTComis.ArrowPersonalized = False
        Me.cboTComis.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboTComis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTComis.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTComis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTComis.Enabled = False
        Me.cboTComis.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTComis.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTComis.FormattingEnabled = True
        Me.cboTComis.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTComis.ItemHeight = 17
        Me.cboTComis.Items.AddRange(New Object() {"NENHUMA", "PRODUTOS", "SERVICOS", "GERAL"})
        Me.cboTComis.Location = New System.Drawing.Point(383, 711)
        Me.cboTComis.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTComis.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTComis.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTComis.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTComis.MEUWatermark = "Opcional"
        Me.cboTComis.Name = "cboTComis"
        Me.cboTComis.PassaFoco = Nothing
        Me.cboTComis.Size = New System.Drawing.Size(139, 25)
        Me.cboTComis.SizeHeight = 25
        Me.cboTComis.TabIndex = 6
        Me.cboTComis.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTComis.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.None
        Me.cboTComis.WaterMarkText = "Opcional"
        '
        'cboTSal
        '
        Me.cboTSal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTSal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTSal.ArrowPersonalized = False
        Me.cboTSal.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboTSal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTSal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTSal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTSal.Enabled = False
        Me.cboTSal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTSal.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTSal.FormattingEnabled = True
        Me.cboTSal.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTSal.ItemHeight = 17
        Me.cboTSal.Items.AddRange(New Object() {"MENSALISTA", "DIARISTA", "COMISSAO"})
        Me.cboTSal.Location = New System.Drawing.Point(528, 711)
        Me.cboTSal.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTSal.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTSal.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTSal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboTSal.MEUWatermark = "Opcional"
        Me.cboTSal.Name = "cboTSal"
        Me.cboTSal.PassaFoco = Nothing
        Me.cboTSal.Size = New System.Drawing.Size(151, 25)
        Me.cboTSal.SizeHeight = 25
        Me.cboTSal.TabIndex = 7
        Me.cboTSal.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTSal.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.None
        Me.cboTSal.WaterMarkText = "Opcional"
        '
        'MetroLabel128
        '
        Me.MetroLabel128.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel128.AutoSize = True
        Me.MetroLabel128.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel128.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel128.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel128.Location = New System.Drawing.Point(523, 689)
        Me.MetroLabel128.Name = "MetroLabel128"
        Me.MetroLabel128.Size = New System.Drawing.Size(98, 19)
        Me.MetroLabel128.TabIndex = 78395
        Me.MetroLabel128.Text = "Tipo de Salário"
        '
        'txtSalReg
        '
        Me.txtSalReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalReg.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSalReg.ArrowPersonalized = False
        Me.txtSalReg.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtSalReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSalReg.BorderColor = System.Drawing.Color.Teal
        Me.txtSalReg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalReg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalReg.Enabled = False
        Me.txtSalReg.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalReg.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSalReg.Location = New System.Drawing.Point(685, 711)
        Me.txtSalReg.MaxLength = 888888
        Me.txtSalReg.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSalReg.MEUDecimais = 2
        Me.txtSalReg.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSalReg.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSalReg.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSalReg.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSalReg.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSalReg.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal13
        Me.txtSalReg.Name = "txtSalReg"
        Me.txtSalReg.PassaFoco = Nothing
        Me.txtSalReg.Size = New System.Drawing.Size(101, 25)
        Me.txtSalReg.SizeHeight = 25
        Me.txtSalReg.TabIndex = 8
        Me.txtSalReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSalReg, resources.GetString("txtSalReg.ToolTip"))
        Me.txtSalReg.UF = Nothing
        Me.txtSalReg.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtSalReg.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtSalReg.WaterMarkText = "0,00"
        '
        'txtSalNor
        '
        Me.txtSalNor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalNor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSalNor.ArrowPersonalized = False
        Me.txtSalNor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtSalNor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSalNor.BorderColor = System.Drawing.Color.Teal
        Me.txtSalNor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalNor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSalNor.Enabled = False
        Me.txtSalNor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalNor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSalNor.Location = New System.Drawing.Point(792, 711)
        Me.txtSalNor.MaxLength = 888888
        Me.txtSalNor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtSalNor.MEUDecimais = 2
        Me.txtSalNor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSalNor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSalNor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSalNor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSalNor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSalNor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal13
        Me.txtSalNor.Name = "txtSalNor"
        Me.txtSalNor.PassaFoco = Nothing
        Me.txtSalNor.Size = New System.Drawing.Size(101, 25)
        Me.txtSalNor.SizeHeight = 25
        Me.txtSalNor.TabIndex = 9
        Me.txtSalNor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSalNor, resources.GetString("txtSalNor.ToolTip"))
        Me.txtSalNor.UF = Nothing
        Me.txtSalNor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtSalNor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtSalNor.WaterMarkText = "0,00"
        '
        'txt13Salario
        '
        Me.txt13Salario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt13Salario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txt13Salario.ArrowPersonalized = False
        Me.txt13Salario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txt13Salario.BackColor = System.Drawing.Color.White
        Me.txt13Salario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txt13Salario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt13Salario.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txt13Salario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txt13Salario.Location = New System.Drawing.Point(189, 711)
        Me.txt13Salario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txt13Salario.MEUDecimais = 2
        Me.txt13Salario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txt13Salario.MEULostFocusColor = System.Drawing.Color.White
        Me.txt13Salario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txt13Salario.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txt13Salario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txt13Salario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal2
        Me.txt13Salario.Name = "txt13Salario"
        Me.txt13Salario.PassaFoco = Nothing
        Me.txt13Salario.Size = New System.Drawing.Size(85, 27)
        Me.txt13Salario.SizeHeight = 25
        Me.txt13Salario.TabIndex = 3
        Me.txt13Salario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt13Salario, resources.GetString("txt13Salario.ToolTip"))
        Me.txt13Salario.UF = Nothing
        Me.txt13Salario.WaterMarkColor = System.Drawing.Color.Silver
        Me.txt13Salario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txt13Salario.WaterMarkText = "0"
        '
        'pnBusca
        '
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.Button4)
        Me.pnBusca.Controls.Add(Me.Label13)
        Me.pnBusca.Controls.Add(Me.txtValor)
        Me.pnBusca.Controls.Add(Me.txtObsDiversas)
        Me.pnBusca.Controls.Add(Me.Label9)
        Me.pnBusca.Controls.Add(Me.btnGravar)
        Me.pnBusca.Controls.Add(Me.Label7)
        Me.pnBusca.Controls.Add(Me.dtMov)
        Me.pnBusca.Controls.Add(Me.Label6)
        Me.pnBusca.Controls.Add(Me.Label20)
        Me.pnBusca.Controls.Add(Me.Label5)
        Me.pnBusca.Controls.Add(Me.txtHP)
        Me.pnBusca.Controls.Add(Me.TableLayoutPanel1)
        Me.pnBusca.Controls.Add(Me.Label2)
        Me.pnBusca.Controls.Add(Me.Label1)
        Me.pnBusca.Controls.Add(Me.dtFim)
        Me.pnBusca.Controls.Add(Me.dtInicio)
        Me.pnBusca.Controls.Add(Me.SolarSeparator1)
        Me.pnBusca.Controls.Add(Me.txtCClifor)
        Me.pnBusca.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnBusca.Location = New System.Drawing.Point(4, 42)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1016, 175)
        Me.pnBusca.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.Maroon
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 7.25!, System.Drawing.FontStyle.Bold)
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(818, 97)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 74)
        Me.Button4.TabIndex = 78392
        Me.Button4.Text = "Calcular Comissão"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button4, "Calcular Comissão do Funcionário selecionado que tem como Tipo de Salário ""Comiss" & _
        "ão""")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(838, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 15)
        Me.Label13.TabIndex = 78391
        Me.Label13.Text = "R$ Valor"
        '
        'txtValor
        '
        Me.txtValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtValor.BackColor = System.Drawing.Color.White
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtValor.Location = New System.Drawing.Point(801, 67)
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal13
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.dtMov
        Me.txtValor.Size = New System.Drawing.Size(99, 27)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 4
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtValor, "Valor do lançamento")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtValor.WaterMarkText = "0,00"
        '
        'dtMov
        '
        Me.dtMov.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtMov.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtMov.ArrowPersonalized = False
        Me.dtMov.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Default
        Me.dtMov.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtMov.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(906, 67)
        Me.dtMov.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtMov.MEULostFocusColor = System.Drawing.Color.White
        Me.dtMov.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(105, 25)
        Me.dtMov.SizeHeight = 25
        Me.dtMov.TabIndex = 5
        Me.dtMov.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtMov.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtMov.WaterMarkText = "Opcional"
        '
        'txtObsDiversas
        '
        Me.txtObsDiversas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsDiversas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsDiversas.ArrowPersonalized = False
        Me.txtObsDiversas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtObsDiversas.BackColor = System.Drawing.SystemColors.Window
        Me.txtObsDiversas.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtObsDiversas.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsDiversas.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsDiversas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObsDiversas.Location = New System.Drawing.Point(6, 121)
        Me.txtObsDiversas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtObsDiversas.MEUDecimais = 2
        Me.txtObsDiversas.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsDiversas.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsDiversas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtObsDiversas.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsDiversas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsDiversas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Sem_Acentuacao
        Me.txtObsDiversas.Multiline = True
        Me.txtObsDiversas.Name = "txtObsDiversas"
        Me.txtObsDiversas.PassaFoco = Nothing
        Me.txtObsDiversas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObsDiversas.Size = New System.Drawing.Size(806, 49)
        Me.txtObsDiversas.SizeHeight = 25
        Me.txtObsDiversas.TabIndex = 6
        Me.txtObsDiversas.UF = Nothing
        Me.txtObsDiversas.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObsDiversas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtObsDiversas.WaterMarkText = "Opcional"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Image = CType(resources.GetObject("Label9.Image"), System.Drawing.Image)
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(5, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(807, 21)
        Me.Label9.TabIndex = 78387
        Me.Label9.Text = "Observações do Lançamento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 7.25!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGravar.Location = New System.Drawing.Point(918, 97)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(94, 74)
        Me.btnGravar.TabIndex = 7
        Me.btnGravar.Text = "Registrar Lançamento"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnGravar, "Registrar Lançamento")
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(903, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 15)
        Me.Label7.TabIndex = 78311
        Me.Label7.Text = "Folha Mês"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Red
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(463, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 29)
        Me.Label6.TabIndex = 78308
        Me.ToolTip1.SetToolTip(Me.Label6, "Campo de preenchimento Obrigatório")
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label20.Location = New System.Drawing.Point(137, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 29)
        Me.Label20.TabIndex = 78307
        Me.ToolTip1.SetToolTip(Me.Label20, "Campo de preenchimento Obrigatório")
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(462, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(179, 15)
        Me.Label5.TabIndex = 78306
        Me.Label5.Text = "Informe o Histórico Padrão"
        '
        'txtHP
        '
        Me.txtHP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHP.ArrowPersonalized = False
        Me.txtHP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtHP.BackColor = System.Drawing.Color.White
        Me.txtHP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHP.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtHP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtHP.Location = New System.Drawing.Point(471, 67)
        Me.txtHP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtHP.MEUDecimais = 2
        Me.txtHP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtHP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Sem_Acentuacao
        Me.txtHP.Name = "txtHP"
        Me.txtHP.PassaFoco = Nothing
        Me.txtHP.Size = New System.Drawing.Size(324, 27)
        Me.txtHP.SizeHeight = 25
        Me.txtHP.TabIndex = 3
        Me.txtHP.UF = Nothing
        Me.txtHP.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtHP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtHP.WaterMarkText = "Histórico Padrão do Lançamento"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(137, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(875, 38)
        Me.TableLayoutPanel1.TabIndex = 78304
        '
        'Button2
        '
        Me.Button2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(585, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(287, 32)
        Me.Button2.TabIndex = 78301
        Me.Button2.Text = "Fechar Mês"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button2, "Fechar Ordem de Serviço" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Obs: Fechar mês, im" & _
        "pedirá de fazer quaisquer tipo de exclusões e alterações em meses que forem fech" & _
        "ados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Então se não tem certeza, deixe o período em aber" & _
        "to mesmo.")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SeaGreen
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(285, 32)
        Me.Button1.TabIndex = 78302
        Me.Button1.Text = "Atualizar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button1, "Atualizar dados da Tela")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Olive
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(294, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(285, 32)
        Me.Button3.TabIndex = 78303
        Me.Button3.Text = "Limpar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Button3, "Limpar Tela / Desfazer")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(134, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(330, 15)
        Me.Label2.TabIndex = 77995
        Me.Label2.Text = "Selecione o Funcionário para Lançamento / Busca"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 30)
        Me.Label1.TabIndex = 77994
        Me.Label1.Text = "Filtrar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Folha do Período"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Default
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(6, 67)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(114, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 1
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Default
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(6, 36)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(114, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 0
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 70.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(126, 0)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 109)
        Me.SolarSeparator1.TabIndex = 77974
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCClifor.BackColor = System.Drawing.Color.White
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCClifor.Location = New System.Drawing.Point(147, 67)
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Sem_Acentuacao
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(310, 27)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 2
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtCClifor.WaterMarkText = "Informe o Funcionário"
        '
        'txtHPPagamento
        '
        Me.txtHPPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHPPagamento.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHPPagamento.ArrowPersonalized = False
        Me.txtHPPagamento.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtHPPagamento.BackColor = System.Drawing.Color.White
        Me.txtHPPagamento.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHPPagamento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPPagamento.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtHPPagamento.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtHPPagamento.Location = New System.Drawing.Point(98, 711)
        Me.txtHPPagamento.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtHPPagamento.MEUDecimais = 2
        Me.txtHPPagamento.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHPPagamento.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHPPagamento.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHPPagamento.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtHPPagamento.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHPPagamento.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal2
        Me.txtHPPagamento.Name = "txtHPPagamento"
        Me.txtHPPagamento.PassaFoco = Nothing
        Me.txtHPPagamento.Size = New System.Drawing.Size(85, 27)
        Me.txtHPPagamento.SizeHeight = 25
        Me.txtHPPagamento.TabIndex = 2
        Me.txtHPPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHPPagamento, resources.GetString("txtHPPagamento.ToolTip"))
        Me.txtHPPagamento.UF = Nothing
        Me.txtHPPagamento.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtHPPagamento.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtHPPagamento.WaterMarkText = "0"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 28)
        Me.SolarPanel1.TabIndex = 78181
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(728, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1024, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(336, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Folha de Pagamento"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(967, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'NsControlButton2
        '
        Me.NsControlButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton2.ForeColor = System.Drawing.Color.White
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78137
        Me.NsControlButton2.UseVisualStyleBackColor = False
        '
        'NsControlButton1
        '
        Me.NsControlButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsControlButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.NsControlButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NsControlButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NsControlButton1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsControlButton1.ForeColor = System.Drawing.Color.White
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.folha128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'txtHPSalario
        '
        Me.txtHPSalario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtHPSalario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtHPSalario.ArrowPersonalized = False
        Me.txtHPSalario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtHPSalario.BackColor = System.Drawing.Color.White
        Me.txtHPSalario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtHPSalario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHPSalario.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtHPSalario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtHPSalario.Location = New System.Drawing.Point(7, 711)
        Me.txtHPSalario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtHPSalario.MEUDecimais = 2
        Me.txtHPSalario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtHPSalario.MEULostFocusColor = System.Drawing.Color.White
        Me.txtHPSalario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtHPSalario.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtHPSalario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtHPSalario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal2
        Me.txtHPSalario.Name = "txtHPSalario"
        Me.txtHPSalario.PassaFoco = Nothing
        Me.txtHPSalario.Size = New System.Drawing.Size(85, 27)
        Me.txtHPSalario.SizeHeight = 25
        Me.txtHPSalario.TabIndex = 1
        Me.txtHPSalario.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHPSalario, "Conta Padrão para Receita com Salário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Não são Configu" & _
        "rações Obrigatórias, mais caso opte por preencher os campos " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "utilizar o código que corresponda correta" & _
        "mente ao lançamento de Credito de Salário")
        Me.txtHPSalario.UF = Nothing
        Me.txtHPSalario.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtHPSalario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtHPSalario.WaterMarkText = "0"
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 70.0!)
        Me.SolarSeparator2.Location = New System.Drawing.Point(375, 648)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 109)
        Me.SolarSeparator2.TabIndex = 78389
        '
        'txtTCred
        '
        Me.txtTCred.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTCred.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTCred.ArrowPersonalized = False
        Me.txtTCred.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtTCred.BackColor = System.Drawing.Color.LightGreen
        Me.txtTCred.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtTCred.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTCred.Font = New System.Drawing.Font("Segoe UI", 16.25!)
        Me.txtTCred.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTCred.Location = New System.Drawing.Point(834, 620)
        Me.txtTCred.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTCred.MEUDecimais = 2
        Me.txtTCred.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTCred.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTCred.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtTCred.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTCred.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTCred.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal13
        Me.txtTCred.Name = "txtTCred"
        Me.txtTCred.PassaFoco = Nothing
        Me.txtTCred.Size = New System.Drawing.Size(178, 36)
        Me.txtTCred.SizeHeight = 25
        Me.txtTCred.TabIndex = 78401
        Me.txtTCred.Text = "0,00"
        Me.txtTCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTCred, "Soma total dos Pagamentos")
        Me.txtTCred.UF = Nothing
        Me.txtTCred.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTCred.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtTCred.WaterMarkText = "Obrigatório"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Green
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(834, 605)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(178, 16)
        Me.Label15.TabIndex = 78402
        Me.Label15.Text = "Créditos"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Maroon
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(657, 605)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(178, 16)
        Me.Label16.TabIndex = 78404
        Me.Label16.Text = "Débitos"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDeb
        '
        Me.txtDeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeb.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDeb.ArrowPersonalized = False
        Me.txtDeb.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtDeb.BackColor = System.Drawing.Color.Red
        Me.txtDeb.BorderColor = System.Drawing.Color.Red
        Me.txtDeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeb.Font = New System.Drawing.Font("Segoe UI", 16.25!)
        Me.txtDeb.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtDeb.ForeColor = System.Drawing.Color.White
        Me.txtDeb.Location = New System.Drawing.Point(656, 620)
        Me.txtDeb.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDeb.MEUDecimais = 2
        Me.txtDeb.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDeb.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDeb.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDeb.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDeb.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDeb.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal13
        Me.txtDeb.Name = "txtDeb"
        Me.txtDeb.PassaFoco = Nothing
        Me.txtDeb.Size = New System.Drawing.Size(179, 36)
        Me.txtDeb.SizeHeight = 25
        Me.txtDeb.TabIndex = 78403
        Me.txtDeb.Text = "0,00"
        Me.txtDeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDeb, resources.GetString("txtDeb.ToolTip"))
        Me.txtDeb.UF = Nothing
        Me.txtDeb.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDeb.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Value
        Me.txtDeb.WaterMarkText = "Obrigatório"
        '
        'frmFolhadePagamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.txtTCred)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtDeb)
        Me.Controls.Add(Me.lblSaldo)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.cboTComis)
        Me.Controls.Add(Me.cboTSal)
        Me.Controls.Add(Me.MetroLabel128)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtSalReg)
        Me.Controls.Add(Me.dasdsa)
        Me.Controls.Add(Me.txtSalNor)
        Me.Controls.Add(Me.optNGerar)
        Me.Controls.Add(Me.optGerar)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt13Salario)
        Me.Controls.Add(Me.btnImprimirConciliacao)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.dgvFolha)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pnBusca)
        Me.Controls.Add(Me.txtHPPagamento)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.txtHPSalario)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SolarSeparator2)
        Me.Controls.Add(Me.Label14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1024, 718)
        Me.Name = "frmFolhadePagamento"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folha de Pagamento"
        CType(Me.dgvFolha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
