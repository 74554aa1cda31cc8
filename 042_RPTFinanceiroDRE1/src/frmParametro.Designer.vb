Partial Class frmParametro
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametro))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkCustoSVS = New System.Windows.Forms.CheckBox()
        Me.chkExcluirJuros = New System.Windows.Forms.CheckBox()
        Me.chkMais = New System.Windows.Forms.CheckBox()
        Me.chkMenos = New System.Windows.Forms.CheckBox()
        Me.chkIgual = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.NsGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblMensagemDre = New System.Windows.Forms.Button()
        Me.dgDre = New System.Windows.Forms.DataGridView()
        Me.DescricaoCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpeadorCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CContaCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.daContaMatrizCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xPorCentoCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NatuCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NContaCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_MatrizCDre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Provisao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OP_Provisao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optVerNao = New System.Windows.Forms.RadioButton()
        Me.optVersim = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblID_Matriz = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgModelo = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_Padrao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_matriz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Operador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.daContaMatriz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.xPorCento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Natur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblPadroes = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtContaRedutora = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.btnAddModelo = New Solar.Core.SolarUIButtonRodape()
        Me.txtPercent = New Solar.Core.SolarTextBox_()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtDmatriz = New Solar.Core.SolarTextBox_()
        Me.SolarLabel3 = New Solar.Core.SolarLabel()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.btnPadraoDefinir = New Solar.Core.SolarUIButtonRodape()
        Me.dtnRemovepadrao = New Solar.Core.SolarUIButtonRodape()
        Me.btnAtualizaListaPadrao = New Solar.Core.SolarUIButtonRodape()
        Me.txtNpadrao = New Solar.Core.SolarTextBox_()
        Me.btnGravaPadrao = New Solar.Core.SolarUIButtonRodape()
        Me.btnNPadrao = New Solar.Core.SolarUIButtonRodape()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.cboPadroes = New Solar.Core.SolarComboBox_()
        Me.btnDesistePadrao = New Solar.Core.SolarUIButtonRodape()
        Me.btOperador = New Solar.Core.SolarUIButtonRodape()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.NsGroupBox4.SuspendLayout()
        CType(Me.dgDre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox3.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        CType(Me.dgModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkCustoSVS
        '
        Me.chkCustoSVS.AutoSize = True
        Me.chkCustoSVS.Checked = True
        Me.chkCustoSVS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustoSVS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCustoSVS.Location = New System.Drawing.Point(130, 24)
        Me.chkCustoSVS.Name = "chkCustoSVS"
        Me.chkCustoSVS.Size = New System.Drawing.Size(84, 19)
        Me.chkCustoSVS.TabIndex = 78151
        Me.chkCustoSVS.Text = "(-)Custos"
        Me.ToolTip1.SetToolTip(Me.chkCustoSVS, resources.GetString("chkCustoSVS.ToolTip"))
        Me.chkCustoSVS.UseVisualStyleBackColor = True
        '
        'chkExcluirJuros
        '
        Me.chkExcluirJuros.AutoSize = True
        Me.chkExcluirJuros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExcluirJuros.Location = New System.Drawing.Point(7, 24)
        Me.chkExcluirJuros.Name = "chkExcluirJuros"
        Me.chkExcluirJuros.Size = New System.Drawing.Size(122, 19)
        Me.chkExcluirJuros.TabIndex = 78147
        Me.chkExcluirJuros.Text = "Remover Juros"
        Me.ToolTip1.SetToolTip(Me.chkExcluirJuros, "Se marcado removerá do cálculo contas que tenham o LITERAM juros em seu nome.")
        Me.chkExcluirJuros.UseVisualStyleBackColor = True
        '
        'chkMais
        '
        Me.chkMais.AutoSize = True
        Me.chkMais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMais.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkMais.Location = New System.Drawing.Point(492, 18)
        Me.chkMais.Name = "chkMais"
        Me.chkMais.Size = New System.Drawing.Size(34, 19)
        Me.chkMais.TabIndex = 78146
        Me.chkMais.Text = "+"
        Me.ToolTip1.SetToolTip(Me.chkMais, "Estes sinais de Operadores servem apenas para apontar se sua intenção é definir " &
        "que o lançamento é de receita ou Despesa.")
        Me.chkMais.UseVisualStyleBackColor = True
        '
        'chkMenos
        '
        Me.chkMenos.AutoSize = True
        Me.chkMenos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMenos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkMenos.Location = New System.Drawing.Point(530, 18)
        Me.chkMenos.Name = "chkMenos"
        Me.chkMenos.Size = New System.Drawing.Size(31, 19)
        Me.chkMenos.TabIndex = 78145
        Me.chkMenos.Text = "-"
        Me.ToolTip1.SetToolTip(Me.chkMenos, "Estes sinais de Operadores servem apenas para apontar se sua intenção é definir " &
        "que o lançamento é de receita ou Despesa.")
        Me.chkMenos.UseVisualStyleBackColor = True
        '
        'chkIgual
        '
        Me.chkIgual.AutoSize = True
        Me.chkIgual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgual.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkIgual.Location = New System.Drawing.Point(568, 18)
        Me.chkIgual.Name = "chkIgual"
        Me.chkIgual.Size = New System.Drawing.Size(34, 19)
        Me.chkIgual.TabIndex = 78144
        Me.chkIgual.Text = "="
        Me.ToolTip1.SetToolTip(Me.chkIgual, "Estes sinais de Operadores servem apenas para apontar se sua intenção é definir " &
        "que o lançamento é de receita ou Despesa.")
        Me.chkIgual.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "remover"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.lixeira
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'NsGroupBox4
        '
        Me.NsGroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox4.Controls.Add(Me.SolarUIButtonRodape2)
        Me.NsGroupBox4.Controls.Add(Me.lblMensagemDre)
        Me.NsGroupBox4.Controls.Add(Me.dgDre)
        Me.NsGroupBox4.Controls.Add(Me.ShapeContainer2)
        Me.NsGroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox4.Location = New System.Drawing.Point(623, 45)
        Me.NsGroupBox4.Name = "NsGroupBox4"
        Me.NsGroupBox4.Size = New System.Drawing.Size(493, 583)
        Me.NsGroupBox4.TabIndex = 77972
        Me.NsGroupBox4.TabStop = False
        Me.NsGroupBox4.Text = "Visualização -Mostra uma Prévia do D.R.E de acordo com os parâmetros Informados"
        '
        'lblMensagemDre
        '
        Me.lblMensagemDre.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemDre.BackColor = System.Drawing.Color.White
        Me.lblMensagemDre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemDre.FlatAppearance.BorderSize = 0
        Me.lblMensagemDre.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemDre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemDre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemDre.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemDre.Image = CType(resources.GetObject("lblMensagemDre.Image"), System.Drawing.Image)
        Me.lblMensagemDre.Location = New System.Drawing.Point(28, 117)
        Me.lblMensagemDre.Name = "lblMensagemDre"
        Me.lblMensagemDre.Size = New System.Drawing.Size(433, 332)
        Me.lblMensagemDre.TabIndex = 78140
        Me.lblMensagemDre.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemDre.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemDre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemDre.UseVisualStyleBackColor = False
        Me.lblMensagemDre.Visible = False
        '
        'dgDre
        '
        Me.dgDre.AllowUserToAddRows = False
        Me.dgDre.AllowUserToDeleteRows = False
        Me.dgDre.AllowUserToResizeRows = False
        Me.dgDre.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDre.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgDre.BackgroundColor = System.Drawing.Color.White
        Me.dgDre.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDre.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgDre.ColumnHeadersHeight = 31
        Me.dgDre.ColumnHeadersVisible = False
        Me.dgDre.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescricaoCDre, Me.OpeadorCDre, Me.ValorCDre, Me.CContaCDre, Me.daContaMatrizCDre, Me.xPorCentoCDre, Me.NatuCDre, Me.idCDre, Me.NContaCDre, Me.ID_MatrizCDre, Me.Provisao, Me.OP_Provisao})
        Me.dgDre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDre.EnableHeadersVisualStyles = False
        Me.dgDre.GridColor = System.Drawing.Color.White
        Me.dgDre.Location = New System.Drawing.Point(7, 46)
        Me.dgDre.MultiSelect = False
        Me.dgDre.Name = "dgDre"
        Me.dgDre.ReadOnly = True
        Me.dgDre.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDre.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgDre.RowHeadersWidth = 31
        Me.dgDre.RowTemplate.Height = 24
        Me.dgDre.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDre.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDre.Size = New System.Drawing.Size(474, 529)
        Me.dgDre.TabIndex = 78150
        '
        'DescricaoCDre
        '
        Me.DescricaoCDre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DescricaoCDre.DataPropertyName = "DescricaoCDre"
        Me.DescricaoCDre.HeaderText = "DescricaoCDre"
        Me.DescricaoCDre.Name = "DescricaoCDre"
        Me.DescricaoCDre.ReadOnly = True
        '
        'OpeadorCDre
        '
        Me.OpeadorCDre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OpeadorCDre.DataPropertyName = "OpeadorCDre"
        Me.OpeadorCDre.HeaderText = "OpeadorCDre"
        Me.OpeadorCDre.Name = "OpeadorCDre"
        Me.OpeadorCDre.ReadOnly = True
        Me.OpeadorCDre.Width = 30
        '
        'ValorCDre
        '
        Me.ValorCDre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ValorCDre.DataPropertyName = "ValorCDre"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.ValorCDre.DefaultCellStyle = DataGridViewCellStyle9
        Me.ValorCDre.HeaderText = "ValorCDre"
        Me.ValorCDre.Name = "ValorCDre"
        Me.ValorCDre.ReadOnly = True
        Me.ValorCDre.Width = 200
        '
        'CContaCDre
        '
        Me.CContaCDre.DataPropertyName = "CContaCDre"
        Me.CContaCDre.HeaderText = "CContaCDre"
        Me.CContaCDre.Name = "CContaCDre"
        Me.CContaCDre.ReadOnly = True
        Me.CContaCDre.Visible = False
        Me.CContaCDre.Width = 5
        '
        'daContaMatrizCDre
        '
        Me.daContaMatrizCDre.DataPropertyName = "daContaMatrizCDre"
        Me.daContaMatrizCDre.HeaderText = "daContaMatrizCDre"
        Me.daContaMatrizCDre.Name = "daContaMatrizCDre"
        Me.daContaMatrizCDre.ReadOnly = True
        Me.daContaMatrizCDre.Visible = False
        Me.daContaMatrizCDre.Width = 5
        '
        'xPorCentoCDre
        '
        Me.xPorCentoCDre.DataPropertyName = "xPorCentoCDre"
        Me.xPorCentoCDre.HeaderText = "xPorCentoCDre"
        Me.xPorCentoCDre.Name = "xPorCentoCDre"
        Me.xPorCentoCDre.ReadOnly = True
        Me.xPorCentoCDre.Visible = False
        Me.xPorCentoCDre.Width = 5
        '
        'NatuCDre
        '
        Me.NatuCDre.DataPropertyName = "NatuCDre"
        Me.NatuCDre.HeaderText = "NatuCDre"
        Me.NatuCDre.Name = "NatuCDre"
        Me.NatuCDre.ReadOnly = True
        Me.NatuCDre.Visible = False
        Me.NatuCDre.Width = 5
        '
        'idCDre
        '
        Me.idCDre.DataPropertyName = "idCDre"
        Me.idCDre.HeaderText = "idCDre"
        Me.idCDre.Name = "idCDre"
        Me.idCDre.ReadOnly = True
        Me.idCDre.Visible = False
        Me.idCDre.Width = 5
        '
        'NContaCDre
        '
        Me.NContaCDre.DataPropertyName = "NContaCDre"
        Me.NContaCDre.HeaderText = "NContaCDre"
        Me.NContaCDre.Name = "NContaCDre"
        Me.NContaCDre.ReadOnly = True
        Me.NContaCDre.Visible = False
        Me.NContaCDre.Width = 5
        '
        'ID_MatrizCDre
        '
        Me.ID_MatrizCDre.DataPropertyName = "ID_MatrizCDre"
        Me.ID_MatrizCDre.HeaderText = "ID_MatrizCDre"
        Me.ID_MatrizCDre.Name = "ID_MatrizCDre"
        Me.ID_MatrizCDre.ReadOnly = True
        Me.ID_MatrizCDre.Visible = False
        Me.ID_MatrizCDre.Width = 5
        '
        'Provisao
        '
        Me.Provisao.DataPropertyName = "Provisao"
        Me.Provisao.HeaderText = "Provisao"
        Me.Provisao.Name = "Provisao"
        Me.Provisao.ReadOnly = True
        Me.Provisao.Visible = False
        Me.Provisao.Width = 5
        '
        'OP_Provisao
        '
        Me.OP_Provisao.DataPropertyName = "OP_Provisao"
        Me.OP_Provisao.HeaderText = "OP_Provisao"
        Me.OP_Provisao.Name = "OP_Provisao"
        Me.OP_Provisao.ReadOnly = True
        Me.OP_Provisao.Visible = False
        Me.OP_Provisao.Width = 5
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(487, 564)
        Me.ShapeContainer2.TabIndex = 78151
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -2
        Me.LineShape3.X2 = 490
        Me.LineShape3.Y1 = 18
        Me.LineShape3.Y2 = 18
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -4
        Me.LineShape2.X2 = 486
        Me.LineShape2.Y1 = 28
        Me.LineShape2.Y2 = 28
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.chkCustoSVS)
        Me.NsGroupBox3.Controls.Add(Me.SolarUIButtonRodape3)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel7)
        Me.NsGroupBox3.Controls.Add(Me.optVerNao)
        Me.NsGroupBox3.Controls.Add(Me.optVersim)
        Me.NsGroupBox3.Controls.Add(Me.chkExcluirJuros)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel6)
        Me.NsGroupBox3.Controls.Add(Me.dtFim)
        Me.NsGroupBox3.Controls.Add(Me.dtInicio)
        Me.NsGroupBox3.Controls.Add(Me.btnDesistir)
        Me.NsGroupBox3.Controls.Add(Me.btnImprimir)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(623, 634)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(493, 100)
        Me.NsGroupBox3.TabIndex = 77971
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Definição dos Parãmetros para Confecção do DR-e"
        '
        'optVerNao
        '
        Me.optVerNao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optVerNao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerNao.Location = New System.Drawing.Point(381, 26)
        Me.optVerNao.Name = "optVerNao"
        Me.optVerNao.Size = New System.Drawing.Size(49, 16)
        Me.optVerNao.TabIndex = 78149
        Me.optVerNao.Text = "Não"
        '
        'optVersim
        '
        Me.optVersim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optVersim.Checked = True
        Me.optVersim.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVersim.Location = New System.Drawing.Point(436, 26)
        Me.optVersim.Name = "optVersim"
        Me.optVersim.Size = New System.Drawing.Size(49, 16)
        Me.optVersim.TabIndex = 78148
        Me.optVersim.TabStop = True
        Me.optVersim.Text = "Sim"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox2.Controls.Add(Me.txtContaRedutora)
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox2.Controls.Add(Me.chkMais)
        Me.NsGroupBox2.Controls.Add(Me.chkMenos)
        Me.NsGroupBox2.Controls.Add(Me.chkIgual)
        Me.NsGroupBox2.Controls.Add(Me.SolarUIButtonRodape1)
        Me.NsGroupBox2.Controls.Add(Me.lblID_Matriz)
        Me.NsGroupBox2.Controls.Add(Me.btnAddModelo)
        Me.NsGroupBox2.Controls.Add(Me.lblMensagem)
        Me.NsGroupBox2.Controls.Add(Me.dgModelo)
        Me.NsGroupBox2.Controls.Add(Me.txtPercent)
        Me.NsGroupBox2.Controls.Add(Me.txtCConta)
        Me.NsGroupBox2.Controls.Add(Me.txtDmatriz)
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel3)
        Me.NsGroupBox2.Controls.Add(Me.SolarLabel2)
        Me.NsGroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(0, 141)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(617, 593)
        Me.NsGroupBox2.TabIndex = 77970
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Estrutura"
        '
        'lblID_Matriz
        '
        Me.lblID_Matriz.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblID_Matriz.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblID_Matriz.Location = New System.Drawing.Point(174, 17)
        Me.lblID_Matriz.Name = "lblID_Matriz"
        Me.lblID_Matriz.Size = New System.Drawing.Size(28, 23)
        Me.lblID_Matriz.TabIndex = 78142
        Me.lblID_Matriz.Text = "KachClazz1"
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
        Me.lblMensagem.Location = New System.Drawing.Point(38, 200)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(523, 332)
        Me.lblMensagem.TabIndex = 78139
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgModelo
        '
        Me.dgModelo.AllowUserToAddRows = False
        Me.dgModelo.AllowUserToDeleteRows = False
        Me.dgModelo.AllowUserToResizeRows = False
        Me.dgModelo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgModelo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgModelo.BackgroundColor = System.Drawing.Color.White
        Me.dgModelo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgModelo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgModelo.ColumnHeadersHeight = 31
        Me.dgModelo.ColumnHeadersVisible = False
        Me.dgModelo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.ID_Padrao, Me.id_matriz, Me.CConta, Me.Descricao, Me.Operador, Me.remover, Me.daContaMatriz, Me.NConta, Me.xPorCento, Me.Natur})
        Me.dgModelo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgModelo.EnableHeadersVisualStyles = False
        Me.dgModelo.GridColor = System.Drawing.Color.White
        Me.dgModelo.Location = New System.Drawing.Point(7, 133)
        Me.dgModelo.MultiSelect = False
        Me.dgModelo.Name = "dgModelo"
        Me.dgModelo.ReadOnly = True
        Me.dgModelo.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgModelo.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgModelo.RowHeadersWidth = 31
        Me.dgModelo.RowTemplate.Height = 24
        Me.dgModelo.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgModelo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgModelo.Size = New System.Drawing.Size(599, 455)
        Me.dgModelo.TabIndex = 78138
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 5
        '
        'ID_Padrao
        '
        Me.ID_Padrao.DataPropertyName = "ID_Padrao"
        Me.ID_Padrao.HeaderText = "ID_Padrao"
        Me.ID_Padrao.Name = "ID_Padrao"
        Me.ID_Padrao.ReadOnly = True
        Me.ID_Padrao.Visible = False
        Me.ID_Padrao.Width = 5
        '
        'id_matriz
        '
        Me.id_matriz.DataPropertyName = "id_matriz"
        Me.id_matriz.HeaderText = "id_matriz"
        Me.id_matriz.Name = "id_matriz"
        Me.id_matriz.ReadOnly = True
        Me.id_matriz.Visible = False
        Me.id_matriz.Width = 5
        '
        'CConta
        '
        Me.CConta.DataPropertyName = "CConta"
        Me.CConta.HeaderText = "CConta"
        Me.CConta.Name = "CConta"
        Me.CConta.ReadOnly = True
        Me.CConta.Visible = False
        Me.CConta.Width = 5
        '
        'Descricao
        '
        Me.Descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Descricao.DataPropertyName = "Descricao"
        Me.Descricao.HeaderText = "Descricao"
        Me.Descricao.Name = "Descricao"
        Me.Descricao.ReadOnly = True
        '
        'Operador
        '
        Me.Operador.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Operador.DataPropertyName = "Operador"
        Me.Operador.HeaderText = "Operador"
        Me.Operador.Name = "Operador"
        Me.Operador.ReadOnly = True
        Me.Operador.Width = 40
        '
        'remover
        '
        Me.remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.remover.DataPropertyName = "remover"
        Me.remover.HeaderText = "#"
        Me.remover.Image = My.Resources.Resources.lixeira
        Me.remover.Name = "remover"
        Me.remover.ReadOnly = True
        Me.remover.Width = 40
        '
        'daContaMatriz
        '
        Me.daContaMatriz.DataPropertyName = "daContaMatriz"
        Me.daContaMatriz.HeaderText = "daContaMatriz"
        Me.daContaMatriz.Name = "daContaMatriz"
        Me.daContaMatriz.ReadOnly = True
        Me.daContaMatriz.Visible = False
        Me.daContaMatriz.Width = 5
        '
        'NConta
        '
        Me.NConta.DataPropertyName = "NConta"
        Me.NConta.HeaderText = "NConta"
        Me.NConta.Name = "NConta"
        Me.NConta.ReadOnly = True
        Me.NConta.Visible = False
        Me.NConta.Width = 5
        '
        'xPorCento
        '
        Me.xPorCento.DataPropertyName = "xPorCento"
        Me.xPorCento.HeaderText = "xPorCento"
        Me.xPorCento.Name = "xPorCento"
        Me.xPorCento.ReadOnly = True
        Me.xPorCento.Visible = False
        Me.xPorCento.Width = 5
        '
        'Natur
        '
        Me.Natur.DataPropertyName = "Natur"
        Me.Natur.HeaderText = "Natur"
        Me.Natur.Name = "Natur"
        Me.Natur.ReadOnly = True
        Me.Natur.Visible = False
        Me.Natur.Width = 5
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 22)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(611, 568)
        Me.ShapeContainer1.TabIndex = 78150
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 602
        Me.LineShape1.Y1 = 101
        Me.LineShape1.Y2 = 101
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.btnPadraoDefinir)
        Me.NsGroupBox1.Controls.Add(Me.lblPadroes)
        Me.NsGroupBox1.Controls.Add(Me.dtnRemovepadrao)
        Me.NsGroupBox1.Controls.Add(Me.btnAtualizaListaPadrao)
        Me.NsGroupBox1.Controls.Add(Me.txtNpadrao)
        Me.NsGroupBox1.Controls.Add(Me.btnNPadrao)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel1)
        Me.NsGroupBox1.Controls.Add(Me.cboPadroes)
        Me.NsGroupBox1.Controls.Add(Me.btnDesistePadrao)
        Me.NsGroupBox1.Controls.Add(Me.btnGravaPadrao)
        Me.NsGroupBox1.Controls.Add(Me.btOperador)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 45)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(617, 90)
        Me.NsGroupBox1.TabIndex = 77960
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Modelo - Definição do Padrão"
        '
        'lblPadroes
        '
        Me.lblPadroes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblPadroes.Location = New System.Drawing.Point(333, 28)
        Me.lblPadroes.Name = "lblPadroes"
        Me.lblPadroes.Size = New System.Drawing.Size(140, 23)
        Me.lblPadroes.TabIndex = 78136
        Me.lblPadroes.Text = "Nº de padrões : "
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 698)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1112, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 698)
        Me.Label1.TabIndex = 78179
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
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.atualizar16Verde
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(462, 9)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 24)
        Me.SolarUIButtonRodape2.TabIndex = 78148
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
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
        Me.SolarUIButtonRodape3.Image = My.Resources.Resources.atualizar16Verde
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(222, 32)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape3.TabIndex = 78151
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "Clique aqui para Processar.")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SolarLabel7.Location = New System.Drawing.Point(309, 23)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(66, 19)
        Me.SolarLabel7.TabIndex = 78150
        Me.SolarLabel7.Text = "Visualizar"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel6.Location = New System.Drawing.Point(3, 46)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(201, 19)
        Me.SolarLabel6.TabIndex = 77972
        Me.SolarLabel6.Text = "Resultados entre o(s) Período(s)"
        '
        'dtFim
        '
        Me.dtFim.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.style01
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(130, 65)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77971
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.style01
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(7, 65)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77970
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'btnDesistir
        '
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesistir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDesistir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistir.FlatAppearance.BorderSize = 0
        Me.btnDesistir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDesistir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistir.ForeColor = System.Drawing.Color.White
        Me.btnDesistir.Image = My.Resources.Resources.sair32branco
        Me.btnDesistir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDesistir.Location = New System.Drawing.Point(259, 47)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(109, 48)
        Me.btnDesistir.TabIndex = 77969
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.BackColor = System.Drawing.Color.SteelBlue
        Me.btnImprimir.ColorMouseClick = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.ColorMouseEnter = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.FlatAppearance.BorderSize = 0
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.White
        Me.btnImprimir.Image = My.Resources.Resources.okBranco32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(370, 47)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(116, 48)
        Me.btnImprimir.TabIndex = 77968
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(399, 71)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(20, 19)
        Me.SolarLabel5.TabIndex = 78149
        Me.SolarLabel5.Text = "%"
        '
        'txtContaRedutora
        '
        Me.txtContaRedutora.AllowDrop = True
        Me.txtContaRedutora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContaRedutora.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtContaRedutora.ArrowPersonalized = False
        Me.txtContaRedutora.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.style01
        Me.txtContaRedutora.BackColor = System.Drawing.SystemColors.Window
        Me.txtContaRedutora.BorderColor = System.Drawing.Color.Red
        Me.txtContaRedutora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContaRedutora.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContaRedutora.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtContaRedutora.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtContaRedutora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtContaRedutora.Location = New System.Drawing.Point(8, 93)
        Me.txtContaRedutora.MaxLength = 888888
        Me.txtContaRedutora.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtContaRedutora.MEUDecimais = 2
        Me.txtContaRedutora.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtContaRedutora.MEULostFocusColor = System.Drawing.Color.White
        Me.txtContaRedutora.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtContaRedutora.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtContaRedutora.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtContaRedutora.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.str
        Me.txtContaRedutora.Name = "txtContaRedutora"
        Me.txtContaRedutora.PassaFoco = Nothing
        Me.txtContaRedutora.Size = New System.Drawing.Size(389, 27)
        Me.txtContaRedutora.SizeHeight = 25
        Me.txtContaRedutora.TabIndex = 78147
        Me.ToolTip1.SetToolTip(Me.txtContaRedutora, resources.GetString("txtContaRedutora.ToolTip"))
        Me.txtContaRedutora.UF = Nothing
        Me.txtContaRedutora.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtContaRedutora.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtContaRedutora.WaterMarkText = "Conta Matriz que será ABATIDA"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(4, 71)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(198, 19)
        Me.SolarLabel4.TabIndex = 78148
        Me.SolarLabel4.Text = "Abater Valor da Conta Matriz ?"
        '
        'SolarUIButtonRodape1
        '
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.vassoura_16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(493, 93)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 27)
        Me.SolarUIButtonRodape1.TabIndex = 78143
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "Limpar Tudo")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'btnAddModelo
        '
        Me.btnAddModelo.AutoSize = True
        Me.btnAddModelo.BackColor = System.Drawing.Color.White
        Me.btnAddModelo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddModelo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddModelo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAddModelo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAddModelo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddModelo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddModelo.ForeColor = System.Drawing.Color.Black
        Me.btnAddModelo.Image = My.Resources.Resources.add16Preto
        Me.btnAddModelo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddModelo.Location = New System.Drawing.Point(524, 93)
        Me.btnAddModelo.Name = "btnAddModelo"
        Me.btnAddModelo.Size = New System.Drawing.Size(82, 27)
        Me.btnAddModelo.TabIndex = 78134
        Me.btnAddModelo.Text = "Adicioar"
        Me.btnAddModelo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddModelo.UseVisualStyleBackColor = False
        '
        'txtPercent
        '
        Me.txtPercent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPercent.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPercent.ArrowPersonalized = False
        Me.txtPercent.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.style01
        Me.txtPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtPercent.BorderColor = System.Drawing.Color.Red
        Me.txtPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPercent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtPercent.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtPercent.Location = New System.Drawing.Point(403, 93)
        Me.txtPercent.MaxLength = 888888
        Me.txtPercent.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtPercent.MEUDecimais = 2
        Me.txtPercent.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPercent.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPercent.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtPercent.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtPercent.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPercent.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.disable
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.PassaFoco = Nothing
        Me.txtPercent.Size = New System.Drawing.Size(70, 27)
        Me.txtPercent.SizeHeight = 25
        Me.txtPercent.TabIndex = 78136
        Me.txtPercent.Text = "100"
        Me.txtPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPercent, "Utilizar este campo apenas e SOMENTE quando tiver o interesse de REDUZIR o result" &
        "ado de uma conta MATRIZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "na criação de uma SubConta que tenha sido criada para es" &
        "ta finalidade.")
        Me.txtPercent.UF = Nothing
        Me.txtPercent.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtPercent.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtPercent.WaterMarkText = "100%"
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.style01
        Me.txtCConta.BackColor = System.Drawing.SystemColors.Window
        Me.txtCConta.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtCConta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtCConta.Location = New System.Drawing.Point(245, 43)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.str
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.Size = New System.Drawing.Size(361, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 78133
        Me.ToolTip1.SetToolTip(Me.txtCConta, resources.GetString("txtCConta.ToolTip"))
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtCConta.WaterMarkText = "Conta Gerencial"
        '
        'txtDmatriz
        '
        Me.txtDmatriz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDmatriz.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDmatriz.ArrowPersonalized = False
        Me.txtDmatriz.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.style01
        Me.txtDmatriz.BackColor = System.Drawing.SystemColors.Window
        Me.txtDmatriz.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDmatriz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDmatriz.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDmatriz.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDmatriz.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtDmatriz.Location = New System.Drawing.Point(8, 43)
        Me.txtDmatriz.MaxLength = 888888
        Me.txtDmatriz.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDmatriz.MEUDecimais = 2
        Me.txtDmatriz.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDmatriz.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDmatriz.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDmatriz.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDmatriz.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDmatriz.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.str
        Me.txtDmatriz.Name = "txtDmatriz"
        Me.txtDmatriz.PassaFoco = Me.txtCConta
        Me.txtDmatriz.Size = New System.Drawing.Size(231, 25)
        Me.txtDmatriz.SizeHeight = 25
        Me.txtDmatriz.TabIndex = 78132
        Me.ToolTip1.SetToolTip(Me.txtDmatriz, "Aqui você da o nome do Rótulo / Cabeçalho do grupo que será utilizado para agrupa" &
        "r as contas filhas." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A primeira conta geralmente é a conta que será o Agrupador de s" &
        "uas Receitas")
        Me.txtDmatriz.UF = Nothing
        Me.txtDmatriz.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDmatriz.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtDmatriz.WaterMarkText = "Ex: Receita operacional Bruta"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(241, 21)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(86, 19)
        Me.SolarLabel3.TabIndex = 78133
        Me.SolarLabel3.Text = "Conta (Filha)"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(4, 21)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(163, 19)
        Me.SolarLabel2.TabIndex = 2
        Me.SolarLabel2.Text = "Rótulo do Grupo (Matriz)"
        '
        'btnPadraoDefinir
        '
        Me.btnPadraoDefinir.AutoSize = True
        Me.btnPadraoDefinir.BackColor = System.Drawing.Color.LightGray
        Me.btnPadraoDefinir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPadraoDefinir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPadraoDefinir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnPadraoDefinir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPadraoDefinir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPadraoDefinir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPadraoDefinir.ForeColor = System.Drawing.Color.Black
        Me.btnPadraoDefinir.Image = My.Resources.Resources.padrao16Preto
        Me.btnPadraoDefinir.Location = New System.Drawing.Point(488, 28)
        Me.btnPadraoDefinir.Name = "btnPadraoDefinir"
        Me.btnPadraoDefinir.Size = New System.Drawing.Size(25, 27)
        Me.btnPadraoDefinir.TabIndex = 78137
        Me.ToolTip1.SetToolTip(Me.btnPadraoDefinir, "Clique aqui caso deseje que este padrão seja o seu padrão de DR-e para impressão.")
        Me.btnPadraoDefinir.UseVisualStyleBackColor = False
        '
        'dtnRemovepadrao
        '
        Me.dtnRemovepadrao.AutoSize = True
        Me.dtnRemovepadrao.BackColor = System.Drawing.Color.LightGray
        Me.dtnRemovepadrao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.dtnRemovepadrao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtnRemovepadrao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.dtnRemovepadrao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.dtnRemovepadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dtnRemovepadrao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtnRemovepadrao.ForeColor = System.Drawing.Color.Black
        Me.dtnRemovepadrao.Image = My.Resources.Resources.lixeira16Preto
        Me.dtnRemovepadrao.Location = New System.Drawing.Point(581, 59)
        Me.dtnRemovepadrao.Name = "dtnRemovepadrao"
        Me.dtnRemovepadrao.Size = New System.Drawing.Size(25, 26)
        Me.dtnRemovepadrao.TabIndex = 78135
        Me.dtnRemovepadrao.UseVisualStyleBackColor = False
        '
        'btnAtualizaListaPadrao
        '
        Me.btnAtualizaListaPadrao.AutoSize = True
        Me.btnAtualizaListaPadrao.BackColor = System.Drawing.Color.LightGray
        Me.btnAtualizaListaPadrao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAtualizaListaPadrao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAtualizaListaPadrao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnAtualizaListaPadrao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnAtualizaListaPadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtualizaListaPadrao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizaListaPadrao.ForeColor = System.Drawing.Color.Black
        Me.btnAtualizaListaPadrao.Image = My.Resources.Resources.atualizar16Verde
        Me.btnAtualizaListaPadrao.Location = New System.Drawing.Point(519, 58)
        Me.btnAtualizaListaPadrao.Name = "btnAtualizaListaPadrao"
        Me.btnAtualizaListaPadrao.Size = New System.Drawing.Size(25, 27)
        Me.btnAtualizaListaPadrao.TabIndex = 78134
        Me.btnAtualizaListaPadrao.UseVisualStyleBackColor = False
        '
        'txtNpadrao
        '
        Me.txtNpadrao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNpadrao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNpadrao.ArrowPersonalized = False
        Me.txtNpadrao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.style01
        Me.txtNpadrao.BackColor = System.Drawing.SystemColors.Window
        Me.txtNpadrao.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNpadrao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNpadrao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNpadrao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNpadrao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNpadrao.Location = New System.Drawing.Point(12, 58)
        Me.txtNpadrao.MaxLength = 888888
        Me.txtNpadrao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtNpadrao.MEUDecimais = 2
        Me.txtNpadrao.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNpadrao.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNpadrao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNpadrao.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNpadrao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNpadrao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.str
        Me.txtNpadrao.Name = "txtNpadrao"
        Me.txtNpadrao.PassaFoco = Me.btnGravaPadrao
        Me.txtNpadrao.Size = New System.Drawing.Size(501, 27)
        Me.txtNpadrao.SizeHeight = 25
        Me.txtNpadrao.TabIndex = 78131
        Me.ToolTip1.SetToolTip(Me.txtNpadrao, "Digite o nome do Novo padrão a ser incluído." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Geralmente da-s" &
        "e ao padrão o nome de quem o criou, ou" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "da instituição ao qual o criador do mesmo faz parte " &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EX: Contabilidade Exemplo.")
        Me.txtNpadrao.UF = Nothing
        Me.txtNpadrao.Visible = False
        Me.txtNpadrao.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNpadrao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
        Me.txtNpadrao.WaterMarkText = "Informe um Rótulo para o Padrão"
        '
        'btnGravaPadrao
        '
        Me.btnGravaPadrao.AutoSize = True
        Me.btnGravaPadrao.BackColor = System.Drawing.Color.LightGray
        Me.btnGravaPadrao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGravaPadrao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravaPadrao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnGravaPadrao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnGravaPadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravaPadrao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravaPadrao.ForeColor = System.Drawing.Color.Black
        Me.btnGravaPadrao.Image = My.Resources.Resources.check16
        Me.btnGravaPadrao.Location = New System.Drawing.Point(581, 59)
        Me.btnGravaPadrao.Name = "btnGravaPadrao"
        Me.btnGravaPadrao.Size = New System.Drawing.Size(25, 26)
        Me.btnGravaPadrao.TabIndex = 78132
        Me.btnGravaPadrao.UseVisualStyleBackColor = False
        Me.btnGravaPadrao.Visible = False
        '
        'btnNPadrao
        '
        Me.btnNPadrao.AutoSize = True
        Me.btnNPadrao.BackColor = System.Drawing.Color.LightGray
        Me.btnNPadrao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNPadrao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNPadrao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnNPadrao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNPadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNPadrao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNPadrao.ForeColor = System.Drawing.Color.Black
        Me.btnNPadrao.Image = CType(resources.GetObject("btnNPadrao.Image"), System.Drawing.Image)
        Me.btnNPadrao.Location = New System.Drawing.Point(550, 59)
        Me.btnNPadrao.Name = "btnNPadrao"
        Me.btnNPadrao.Size = New System.Drawing.Size(25, 26)
        Me.btnNPadrao.TabIndex = 78130
        Me.btnNPadrao.UseVisualStyleBackColor = False
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(8, 36)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(183, 19)
        Me.SolarLabel1.TabIndex = 1
        Me.SolarLabel1.Text = "Escolha um Padrão Existente"
        '
        'cboPadroes
        '
        Me.cboPadroes.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboPadroes.ArrowPersonalized = False
        Me.cboPadroes.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.style01
        Me.cboPadroes.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboPadroes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPadroes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboPadroes.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboPadroes.FormattingEnabled = True
        Me.cboPadroes.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboPadroes.Location = New System.Drawing.Point(12, 58)
        Me.cboPadroes.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboPadroes.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboPadroes.MEULostFocusColor = System.Drawing.Color.White
        Me.cboPadroes.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboPadroes.MEUWatermark = "Opcional"
        Me.cboPadroes.Name = "cboPadroes"
        Me.cboPadroes.PassaFoco = Me.btnAtualizaListaPadrao
        Me.cboPadroes.Size = New System.Drawing.Size(501, 25)
        Me.cboPadroes.SizeHeight = 27
        Me.cboPadroes.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboPadroes, "Escolha um padrão nesta lista ou clique no sinal de MAIS (+) ao lado para incluir " &
        "um novo padrão.")
        Me.cboPadroes.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboPadroes.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Nao
        Me.cboPadroes.WaterMarkText = "Opcional"
        '
        'btnDesistePadrao
        '
        Me.btnDesistePadrao.AutoSize = True
        Me.btnDesistePadrao.BackColor = System.Drawing.Color.LightGray
        Me.btnDesistePadrao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDesistePadrao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDesistePadrao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnDesistePadrao.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnDesistePadrao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesistePadrao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesistePadrao.ForeColor = System.Drawing.Color.Black
        Me.btnDesistePadrao.Image = My.Resources.Resources.vassoura_16
        Me.btnDesistePadrao.Location = New System.Drawing.Point(550, 59)
        Me.btnDesistePadrao.Name = "btnDesistePadrao"
        Me.btnDesistePadrao.Size = New System.Drawing.Size(25, 26)
        Me.btnDesistePadrao.TabIndex = 78133
        Me.btnDesistePadrao.UseVisualStyleBackColor = False
        Me.btnDesistePadrao.Visible = False
        '
        'btOperador
        '
        Me.btOperador.AutoSize = True
        Me.btOperador.BackColor = System.Drawing.Color.White
        Me.btOperador.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btOperador.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btOperador.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btOperador.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btOperador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOperador.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOperador.ForeColor = System.Drawing.Color.Black
        Me.btOperador.Image = My.Resources.Resources.addPreto16
        Me.btOperador.Location = New System.Drawing.Point(581, 28)
        Me.btOperador.Name = "btOperador"
        Me.btOperador.Size = New System.Drawing.Size(25, 27)
        Me.btOperador.TabIndex = 78140
        Me.btOperador.Tag = "add"
        Me.ToolTip1.SetToolTip(Me.btOperador, "Operador.." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É opcional e é aplicado à conta gerencial escolhida." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opcional porque" &
        " caso você não escolha nada ele utilizará por padrão a natureza da conta." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btOperador.UseVisualStyleBackColor = False
        Me.btOperador.Visible = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1116, 42)
        Me.SolarBarraMenu.TabIndex = 77959
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(900, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Construtor de D.R E (Demonstratido do Resultado do Exercício)"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1059, 9)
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
        Me.NsControlButton2.Image = CType(resources.GetObject("NsControlButton2.Image"), System.Drawing.Image)
        Me.NsControlButton2.Location = New System.Drawing.Point(2, 1)
        Me.NsControlButton2.Name = "NsControlButton2"
        Me.NsControlButton2.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton2.TabIndex = 78141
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 740)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1116, 28)
        Me.SolarPanel1.TabIndex = 77958
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(765, 7)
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
        'frmParametro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1116, 768)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.NsGroupBox4)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParametro"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "D.R.E"
        Me.NsGroupBox4.ResumeLayout(False)
        Me.NsGroupBox4.PerformLayout()
        CType(Me.dgDre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        CType(Me.dgModelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
