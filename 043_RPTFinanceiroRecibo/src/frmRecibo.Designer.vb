Partial Class frmRecibo
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecibo))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEmit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NCliFor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CPF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cheque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Extenso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.juros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descontos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.despesas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optNome = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.SolarTextBox1 = New Solar.Core.SolarTextBox_()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.pnCadastro = New Solar.Core.SolarPanel()
        Me.gpEmitente = New System.Windows.Forms.GroupBox()
        Me.txtreferente = New Solar.Core.SolarTextBox_()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtExtenso = New Solar.Core.SolarTextBox_()
        Me.txtV1 = New Solar.Core.SolarTextBox_()
        Me.txJuros = New Solar.Core.SolarTextBox_()
        Me.tDespesas = New Solar.Core.SolarTextBox_()
        Me.txtDescontos = New Solar.Core.SolarTextBox_()
        Me.txtCBanco = New Solar.Core.SolarTextBox_()
        Me.txtAgencia = New Solar.Core.SolarTextBox_()
        Me.txtCheque = New Solar.Core.SolarTextBox_()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEnd = New Solar.Core.SolarTextBox_()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCPFCNPJ = New Solar.Core.SolarTextBox_()
        Me.txtNClifor = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.gpCabeca = New System.Windows.Forms.GroupBox()
        Me.dtEmissao = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTipo = New Solar.Core.SolarComboBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnCadastro.SuspendLayout()
        Me.gpEmitente.SuspendLayout()
        Me.gpCabeca.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(180, 50)
        Me.TabControl1.Location = New System.Drawing.Point(0, 42)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(6, 12)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(857, 681)
        Me.TabControl1.TabIndex = 77960
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblMensagem)
        Me.TabPage1.Controls.Add(Me.dvDocumentos)
        Me.TabPage1.Controls.Add(Me.SolarPanel3)
        Me.TabPage1.Controls.Add(Me.ShapeContainer2)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(54, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(799, 673)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Relação de Recibos"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.lblMensagem.Location = New System.Drawing.Point(99, 202)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(591, 422)
        Me.lblMensagem.TabIndex = 78189
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dvDocumentos.ColumnHeadersHeight = 43
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tipo, Me.DEmis, Me.Doc, Me.CEmit, Me.NCliFor, Me.CPF, Me.Ende, Me.Valor, Me.Cheque, Me.Banco, Me.Agencia, Me.Extenso, Me.Ref, Me.juros, Me.descontos, Me.despesas, Me.valor1})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(3, 120)
        Me.dvDocumentos.MultiSelect = False
        Me.dvDocumentos.Name = "dvDocumentos"
        Me.dvDocumentos.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dvDocumentos.RowHeadersWidth = 43
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(793, 550)
        Me.dvDocumentos.TabIndex = 78188
        '
        'Tipo
        '
        Me.Tipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        Me.Tipo.Width = 120
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle9
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ReadOnly = True
        Me.DEmis.Width = 90
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Número"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 90
        '
        'CEmit
        '
        Me.CEmit.DataPropertyName = "CEmit"
        Me.CEmit.HeaderText = "CEmit"
        Me.CEmit.Name = "CEmit"
        Me.CEmit.ReadOnly = True
        Me.CEmit.Visible = False
        Me.CEmit.Width = 77
        '
        'NCliFor
        '
        Me.NCliFor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NCliFor.DataPropertyName = "NCliFor"
        Me.NCliFor.HeaderText = "Para quem"
        Me.NCliFor.Name = "NCliFor"
        Me.NCliFor.ReadOnly = True
        '
        'CPF
        '
        Me.CPF.DataPropertyName = "CPF"
        Me.CPF.HeaderText = "CPF"
        Me.CPF.Name = "CPF"
        Me.CPF.ReadOnly = True
        Me.CPF.Visible = False
        Me.CPF.Width = 65
        '
        'Ende
        '
        Me.Ende.DataPropertyName = "End"
        Me.Ende.HeaderText = "End"
        Me.Ende.Name = "Ende"
        Me.Ende.ReadOnly = True
        Me.Ende.Visible = False
        Me.Ende.Width = 63
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle10
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 120
        '
        'Cheque
        '
        Me.Cheque.DataPropertyName = "Cheque"
        Me.Cheque.HeaderText = "Cheque"
        Me.Cheque.Name = "Cheque"
        Me.Cheque.ReadOnly = True
        Me.Cheque.Visible = False
        Me.Cheque.Width = 90
        '
        'Banco
        '
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        Me.Banco.Visible = False
        Me.Banco.Width = 80
        '
        'Agencia
        '
        Me.Agencia.DataPropertyName = "Agencia"
        Me.Agencia.HeaderText = "Agencia"
        Me.Agencia.Name = "Agencia"
        Me.Agencia.ReadOnly = True
        Me.Agencia.Visible = False
        Me.Agencia.Width = 92
        '
        'Extenso
        '
        Me.Extenso.DataPropertyName = "Extenso"
        Me.Extenso.HeaderText = "Extenso"
        Me.Extenso.Name = "Extenso"
        Me.Extenso.ReadOnly = True
        Me.Extenso.Visible = False
        Me.Extenso.Width = 92
        '
        'Ref
        '
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Ref"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Visible = False
        Me.Ref.Width = 60
        '
        'juros
        '
        Me.juros.DataPropertyName = "juros"
        Me.juros.HeaderText = "juros"
        Me.juros.Name = "juros"
        Me.juros.ReadOnly = True
        Me.juros.Visible = False
        Me.juros.Width = 68
        '
        'descontos
        '
        Me.descontos.DataPropertyName = "descontos"
        Me.descontos.HeaderText = "descontos"
        Me.descontos.Name = "descontos"
        Me.descontos.ReadOnly = True
        Me.descontos.Visible = False
        Me.descontos.Width = 108
        '
        'despesas
        '
        Me.despesas.DataPropertyName = "despesas"
        Me.despesas.HeaderText = "despesas"
        Me.despesas.Name = "despesas"
        Me.despesas.ReadOnly = True
        Me.despesas.Visible = False
        Me.despesas.Width = 103
        '
        'valor1
        '
        Me.valor1.DataPropertyName = "valor1"
        Me.valor1.HeaderText = "valor1"
        Me.valor1.Name = "valor1"
        Me.valor1.ReadOnly = True
        Me.valor1.Visible = False
        Me.valor1.Width = 76
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.Button13)
        Me.SolarPanel3.Controls.Add(Me.lblResult)
        Me.SolarPanel3.Controls.Add(Me.optDoc)
        Me.SolarPanel3.Controls.Add(Me.optNome)
        Me.SolarPanel3.Controls.Add(Me.optValor)
        Me.SolarPanel3.Controls.Add(Me.SolarTextBox1)
        Me.SolarPanel3.Controls.Add(Me.txtParametro)
        Me.SolarPanel3.Controls.Add(Me.Label17)
        Me.SolarPanel3.Controls.Add(Me.cboTipo)
        Me.SolarPanel3.Controls.Add(Me.Label16)
        Me.SolarPanel3.Controls.Add(Me.dtFim)
        Me.SolarPanel3.Controls.Add(Me.dtInicio)
        Me.SolarPanel3.Controls.Add(Me.Label4)
        Me.SolarPanel3.Controls.Add(Me.Label3)
        Me.SolarPanel3.Controls.Add(Me.PictureBox2)
        Me.SolarPanel3.Controls.Add(Me.ShapeContainer1)
        Me.SolarPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarPanel3.Location = New System.Drawing.Point(3, 3)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(793, 100)
        Me.SolarPanel3.TabIndex = 0
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.Green
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(703, 4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(82, 61)
        Me.Button13.TabIndex = 78307
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "Exportar Relação acima para Excel")
        Me.Button13.UseVisualStyleBackColor = False
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblResult.Location = New System.Drawing.Point(512, 3)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78153
        Me.lblResult.Text = "Registros Encontrados.."
        Me.lblResult.Visible = False
        '
        'optDoc
        '
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(369, 3)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(114, 16)
        Me.optDoc.TabIndex = 787
        Me.optDoc.Text = "Documento"
        '
        'optNome
        '
        Me.optNome.Checked = True
        Me.optNome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNome.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNome.Location = New System.Drawing.Point(313, 25)
        Me.optNome.Name = "optNome"
        Me.optNome.Size = New System.Drawing.Size(143, 16)
        Me.optNome.TabIndex = 785
        Me.optNome.TabStop = True
        Me.optNome.Text = "Nome da Parte"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(313, 3)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(114, 16)
        Me.optValor.TabIndex = 786
        Me.optValor.Text = "Valor"
        '
        'SolarTextBox1
        '
        Me.SolarTextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox1.ArrowPersonalized = False
        Me.SolarTextBox1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.SolarTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.SolarTextBox1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.SolarTextBox1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.SolarTextBox1.Location = New System.Drawing.Point(644, 70)
        Me.SolarTextBox1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.SolarTextBox1.MEUDecimais = 2
        Me.SolarTextBox1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.SolarTextBox1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.SolarTextBox1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.SolarTextBox1.Name = "SolarTextBox1"
        Me.SolarTextBox1.PassaFoco = Nothing
        Me.SolarTextBox1.Size = New System.Drawing.Size(141, 27)
        Me.SolarTextBox1.SizeHeight = 25
        Me.SolarTextBox1.TabIndex = 784
        Me.ToolTip1.SetToolTip(Me.SolarTextBox1, "Se Deixar em Branco " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema Trará TODOS os documentos de acordo com os outros Filtros Selecionados." & _
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só funciona para o campo Documento.")
        Me.SolarTextBox1.UF = Nothing
        Me.SolarTextBox1.WaterMarkColor = System.Drawing.Color.Silver
        Me.SolarTextBox1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.SolarTextBox1.WaterMarkText = "Buscar no Resultado"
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
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(457, 70)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(181, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 783
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(454, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(141, 16)
        Me.Label17.TabIndex = 78144
        Me.Label17.Text = "Critério para Busca"
        '
        'cboTipo
        '
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 17
        Me.cboTipo.Items.AddRange(New Object() {"Todos", "Recebimento", "Pagamento"})
        Me.cboTipo.Location = New System.Drawing.Point(313, 72)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Todos
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(138, 25)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 782
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Comum
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(310, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 16)
        Me.Label16.TabIndex = 78140
        Me.Label16.Text = "Tipo de Recibo"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(175, 72)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 781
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
        Me.dtInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(175, 41)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 780
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(128, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 16)
        Me.Label4.TabIndex = 78135
        Me.Label4.Text = "O Período ..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(126, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 16)
        Me.Label3.TabIndex = 78134
        Me.Label3.Text = "Que foram emitidos entre..."
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(117, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(793, 100)
        Me.ShapeContainer1.TabIndex = 78138
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 299
        Me.LineShape2.X2 = 301
        Me.LineShape2.Y1 = -6
        Me.LineShape2.Y2 = 106
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(793, 667)
        Me.ShapeContainer2.TabIndex = 78190
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -7
        Me.LineShape1.X2 = 807
        Me.LineShape1.Y1 = 108
        Me.LineShape1.Y2 = 108
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnLimpar)
        Me.TabPage2.Controls.Add(Me.btnImprimir)
        Me.TabPage2.Controls.Add(Me.btnPesquisar)
        Me.TabPage2.Controls.Add(Me.btnExcluir)
        Me.TabPage2.Controls.Add(Me.btnNovo)
        Me.TabPage2.Controls.Add(Me.pnCadastro)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(54, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(799, 673)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dados do Recibo"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        Me.btnLimpar.Location = New System.Drawing.Point(675, 637)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(120, 30)
        Me.btnLimpar.TabIndex = 19
        Me.btnLimpar.Text = "&Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.AutoSize = True
        Me.btnImprimir.BackColor = System.Drawing.Color.LightGray
        Me.btnImprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimir.Enabled = False
        Me.btnImprimir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnImprimir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnImprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImprimir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.Location = New System.Drawing.Point(384, 637)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(120, 30)
        Me.btnImprimir.TabIndex = 18
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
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
        Me.btnPesquisar.Location = New System.Drawing.Point(258, 637)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(120, 30)
        Me.btnPesquisar.TabIndex = 17
        Me.btnPesquisar.Text = "&Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = False
        '
        'btnExcluir
        '
        Me.btnExcluir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExcluir.AutoSize = True
        Me.btnExcluir.BackColor = System.Drawing.Color.LightGray
        Me.btnExcluir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcluir.Enabled = False
        Me.btnExcluir.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnExcluir.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnExcluir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnExcluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExcluir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.ForeColor = System.Drawing.Color.Black
        Me.btnExcluir.Location = New System.Drawing.Point(132, 637)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(120, 30)
        Me.btnExcluir.TabIndex = 16
        Me.btnExcluir.Tag = "nao"
        Me.btnExcluir.Text = "&Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = False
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
        Me.btnNovo.Location = New System.Drawing.Point(6, 637)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(120, 30)
        Me.btnNovo.TabIndex = 15
        Me.btnNovo.Tag = "nao"
        Me.btnNovo.Text = "&Novo"
        Me.btnNovo.UseVisualStyleBackColor = False
        '
        'pnCadastro
        '
        Me.pnCadastro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnCadastro.BackColor = System.Drawing.Color.White
        Me.pnCadastro.Controls.Add(Me.gpEmitente)
        Me.pnCadastro.Controls.Add(Me.gpCabeca)
        Me.pnCadastro.Enabled = False
        Me.pnCadastro.Location = New System.Drawing.Point(3, 2)
        Me.pnCadastro.Name = "pnCadastro"
        Me.pnCadastro.Size = New System.Drawing.Size(793, 624)
        Me.pnCadastro.TabIndex = 0
        '
        'gpEmitente
        '
        Me.gpEmitente.Controls.Add(Me.txtreferente)
        Me.gpEmitente.Controls.Add(Me.Label18)
        Me.gpEmitente.Controls.Add(Me.txtExtenso)
        Me.gpEmitente.Controls.Add(Me.Label15)
        Me.gpEmitente.Controls.Add(Me.txtCheque)
        Me.gpEmitente.Controls.Add(Me.Label14)
        Me.gpEmitente.Controls.Add(Me.txtAgencia)
        Me.gpEmitente.Controls.Add(Me.Label13)
        Me.gpEmitente.Controls.Add(Me.txtCBanco)
        Me.gpEmitente.Controls.Add(Me.txtValor)
        Me.gpEmitente.Controls.Add(Me.Label11)
        Me.gpEmitente.Controls.Add(Me.Label10)
        Me.gpEmitente.Controls.Add(Me.txtDescontos)
        Me.gpEmitente.Controls.Add(Me.Label9)
        Me.gpEmitente.Controls.Add(Me.tDespesas)
        Me.gpEmitente.Controls.Add(Me.Label8)
        Me.gpEmitente.Controls.Add(Me.txJuros)
        Me.gpEmitente.Controls.Add(Me.txtV1)
        Me.gpEmitente.Controls.Add(Me.Label7)
        Me.gpEmitente.Controls.Add(Me.txtEnd)
        Me.gpEmitente.Controls.Add(Me.Label6)
        Me.gpEmitente.Controls.Add(Me.Label5)
        Me.gpEmitente.Controls.Add(Me.txtCPFCNPJ)
        Me.gpEmitente.Controls.Add(Me.txtNClifor)
        Me.gpEmitente.Controls.Add(Me.SolarUIButtonRodape2)
        Me.gpEmitente.Controls.Add(Me.Label12)
        Me.gpEmitente.Controls.Add(Me.ShapeContainer3)
        Me.gpEmitente.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpEmitente.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gpEmitente.Location = New System.Drawing.Point(0, 75)
        Me.gpEmitente.Name = "gpEmitente"
        Me.gpEmitente.Size = New System.Drawing.Size(793, 554)
        Me.gpEmitente.TabIndex = 1
        Me.gpEmitente.TabStop = False
        Me.gpEmitente.Text = "Dados do Recibo"
        '
        'txtreferente
        '
        Me.txtreferente.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtreferente.ArrowPersonalized = False
        Me.txtreferente.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtreferente.BackColor = System.Drawing.Color.Snow
        Me.txtreferente.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtreferente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtreferente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtreferente.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtreferente.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtreferente.Location = New System.Drawing.Point(6, 455)
        Me.txtreferente.MaxLength = 888888
        Me.txtreferente.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtreferente.MEUDecimais = 2
        Me.txtreferente.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtreferente.MEULostFocusColor = System.Drawing.Color.White
        Me.txtreferente.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtreferente.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtreferente.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtreferente.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtreferente.Multiline = True
        Me.txtreferente.Name = "txtreferente"
        Me.txtreferente.PassaFoco = Nothing
        Me.txtreferente.Size = New System.Drawing.Size(781, 93)
        Me.txtreferente.SizeHeight = 25
        Me.txtreferente.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtreferente, "Descreva de forma literal do que se trata este pagamento ou recebimento.")
        Me.txtreferente.UF = Nothing
        Me.txtreferente.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtreferente.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtreferente.WaterMarkText = "Referente a .."
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(2, 434)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(190, 19)
        Me.Label18.TabIndex = 78143
        Me.Label18.Text = "O recibo é referente ao que ?"
        '
        'txtExtenso
        '
        Me.txtExtenso.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtExtenso.ArrowPersonalized = False
        Me.txtExtenso.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtExtenso.BackColor = System.Drawing.Color.Snow
        Me.txtExtenso.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtExtenso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtenso.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExtenso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtExtenso.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtExtenso.Location = New System.Drawing.Point(6, 256)
        Me.txtExtenso.MaxLength = 888888
        Me.txtExtenso.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao._Nao
        Me.txtExtenso.MEUDecimais = 2
        Me.txtExtenso.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtExtenso.MEULostFocusColor = System.Drawing.Color.White
        Me.txtExtenso.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtExtenso.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtExtenso.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtExtenso.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtExtenso.Multiline = True
        Me.txtExtenso.Name = "txtExtenso"
        Me.txtExtenso.PassaFoco = Me.txtV1
        Me.txtExtenso.Size = New System.Drawing.Size(781, 93)
        Me.txtExtenso.SizeHeight = 25
        Me.txtExtenso.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtExtenso, "Enredeço da Pessoa")
        Me.txtExtenso.UF = Nothing
        Me.txtExtenso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtExtenso.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtExtenso.WaterMarkText = "Valor literal."
        '
        'txtV1
        '
        Me.txtV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtV1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtV1.ArrowPersonalized = False
        Me.txtV1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtV1.BackColor = System.Drawing.SystemColors.Window
        Me.txtV1.BorderColor = System.Drawing.Color.Red
        Me.txtV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtV1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtV1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtV1.Location = New System.Drawing.Point(6, 200)
        Me.txtV1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtV1.MEUDecimais = 4
        Me.txtV1.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtV1.MEULostFocusColor = System.Drawing.Color.White
        Me.txtV1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txtV1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtV1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtV1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtV1.Name = "txtV1"
        Me.txtV1.PassaFoco = Me.txJuros
        Me.txtV1.Size = New System.Drawing.Size(119, 27)
        Me.txtV1.SizeHeight = 25
        Me.txtV1.TabIndex = 5
        Me.txtV1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtV1, "Informar o Valor do Recibo")
        Me.txtV1.UF = Nothing
        Me.txtV1.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtV1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtV1.WaterMarkText = "Valor"
        '
        'txJuros
        '
        Me.txJuros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txJuros.ArrowPersonalized = False
        Me.txJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txJuros.BackColor = System.Drawing.SystemColors.Window
        Me.txJuros.BorderColor = System.Drawing.Color.Red
        Me.txJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txJuros.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txJuros.Location = New System.Drawing.Point(131, 200)
        Me.txJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txJuros.MEUDecimais = 4
        Me.txJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txJuros.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txJuros.Name = "txJuros"
        Me.txJuros.PassaFoco = Me.tDespesas
        Me.txJuros.Size = New System.Drawing.Size(119, 27)
        Me.txJuros.SizeHeight = 25
        Me.txJuros.TabIndex = 6
        Me.txJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txJuros, "Juros" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este campo só sairá impresso em recibo no formato Visual")
        Me.txJuros.UF = Nothing
        Me.txJuros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txJuros.WaterMarkText = "Juros"
        '
        'tDespesas
        '
        Me.tDespesas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tDespesas.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.tDespesas.ArrowPersonalized = False
        Me.tDespesas.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.tDespesas.BackColor = System.Drawing.SystemColors.Window
        Me.tDespesas.BorderColor = System.Drawing.Color.Red
        Me.tDespesas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tDespesas.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.tDespesas.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.tDespesas.Location = New System.Drawing.Point(255, 200)
        Me.tDespesas.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.tDespesas.MEUDecimais = 4
        Me.tDespesas.MEUFocusColor = System.Drawing.Color.Gold
        Me.tDespesas.MEULostFocusColor = System.Drawing.Color.White
        Me.tDespesas.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.tDespesas.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.tDespesas.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.tDespesas.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.tDespesas.Name = "tDespesas"
        Me.tDespesas.PassaFoco = Me.txtDescontos
        Me.tDespesas.Size = New System.Drawing.Size(119, 27)
        Me.tDespesas.SizeHeight = 25
        Me.tDespesas.TabIndex = 7
        Me.tDespesas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tDespesas, "Despesas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este campo só sairá impresso em recibo no formato Visual")
        Me.tDespesas.UF = Nothing
        Me.tDespesas.WaterMarkColor = System.Drawing.Color.Silver
        Me.tDespesas.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.tDespesas.WaterMarkText = "Despesas"
        '
        'txtDescontos
        '
        Me.txtDescontos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescontos.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDescontos.ArrowPersonalized = False
        Me.txtDescontos.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDescontos.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescontos.BorderColor = System.Drawing.Color.Red
        Me.txtDescontos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescontos.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtDescontos.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtDescontos.Location = New System.Drawing.Point(380, 200)
        Me.txtDescontos.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtDescontos.MEUDecimais = 4
        Me.txtDescontos.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDescontos.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDescontos.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txtDescontos.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDescontos.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDescontos.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtDescontos.Name = "txtDescontos"
        Me.txtDescontos.PassaFoco = Me.txtCBanco
        Me.txtDescontos.Size = New System.Drawing.Size(119, 27)
        Me.txtDescontos.SizeHeight = 25
        Me.txtDescontos.TabIndex = 8
        Me.txtDescontos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDescontos, "Descontos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este campo só sairá impresso em recibo no formato Visual")
        Me.txtDescontos.UF = Nothing
        Me.txtDescontos.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDescontos.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtDescontos.WaterMarkText = "Descontos"
        '
        'txtCBanco
        '
        Me.txtCBanco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCBanco.ArrowPersonalized = False
        Me.txtCBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCBanco.BackColor = System.Drawing.Color.Snow
        Me.txtCBanco.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCBanco.Location = New System.Drawing.Point(6, 387)
        Me.txtCBanco.MaxLength = 888888
        Me.txtCBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtCBanco.MEUDecimais = 2
        Me.txtCBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtCBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCBanco.Name = "txtCBanco"
        Me.txtCBanco.PassaFoco = Me.txtAgencia
        Me.txtCBanco.Size = New System.Drawing.Size(264, 25)
        Me.txtCBanco.SizeHeight = 25
        Me.txtCBanco.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtCBanco, "Informe o Nome do Banco")
        Me.txtCBanco.UF = Nothing
        Me.txtCBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtCBanco.WaterMarkText = "Nome do Banco"
        '
        'txtAgencia
        '
        Me.txtAgencia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgencia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgencia.ArrowPersonalized = False
        Me.txtAgencia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtAgencia.BackColor = System.Drawing.Color.Snow
        Me.txtAgencia.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAgencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgencia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgencia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtAgencia.Location = New System.Drawing.Point(276, 387)
        Me.txtAgencia.MaxLength = 888888
        Me.txtAgencia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtAgencia.MEUDecimais = 2
        Me.txtAgencia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgencia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgencia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtAgencia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgencia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgencia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.PassaFoco = Me.txtCheque
        Me.txtAgencia.Size = New System.Drawing.Size(78, 25)
        Me.txtAgencia.SizeHeight = 25
        Me.txtAgencia.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtAgencia, "Agência informada no Cheque")
        Me.txtAgencia.UF = Nothing
        Me.txtAgencia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAgencia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtAgencia.WaterMarkText = "Agência"
        '
        'txtCheque
        '
        Me.txtCheque.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCheque.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCheque.ArrowPersonalized = False
        Me.txtCheque.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCheque.BackColor = System.Drawing.Color.Snow
        Me.txtCheque.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCheque.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCheque.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCheque.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCheque.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCheque.Location = New System.Drawing.Point(360, 387)
        Me.txtCheque.MaxLength = 888888
        Me.txtCheque.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtCheque.MEUDecimais = 2
        Me.txtCheque.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCheque.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCheque.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtCheque.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCheque.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCheque.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCheque.Name = "txtCheque"
        Me.txtCheque.PassaFoco = Me.txtreferente
        Me.txtCheque.Size = New System.Drawing.Size(90, 25)
        Me.txtCheque.SizeHeight = 25
        Me.txtCheque.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtCheque, "Nº do Cheque")
        Me.txtCheque.UF = Nothing
        Me.txtCheque.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCheque.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtCheque.WaterMarkText = "Cheque"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Location = New System.Drawing.Point(356, 364)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 19)
        Me.Label15.TabIndex = 78141
        Me.Label15.Text = "Nº do Cheque"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(272, 364)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 19)
        Me.Label14.TabIndex = 78139
        Me.Label14.Text = "Agência"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(2, 364)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 19)
        Me.Label13.TabIndex = 78137
        Me.Label13.Text = "Banco"
        '
        'txtValor
        '
        Me.txtValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtValor.BackColor = System.Drawing.SystemColors.Window
        Me.txtValor.BorderColor = System.Drawing.Color.Red
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtValor.Location = New System.Drawing.Point(507, 200)
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtValor.MEUDecimais = 4
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimal
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtCBanco
        Me.txtValor.Size = New System.Drawing.Size(119, 27)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 9
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtValor, "Valor Calculado")
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtValor.WaterMarkText = "Calculado"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(503, 178)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 19)
        Me.Label11.TabIndex = 78134
        Me.Label11.Text = "Total"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(376, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 19)
        Me.Label10.TabIndex = 78133
        Me.Label10.Text = "Descontos"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(251, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 19)
        Me.Label9.TabIndex = 78131
        Me.Label9.Text = "Despesas"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(127, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 19)
        Me.Label8.TabIndex = 78129
        Me.Label8.Text = "Juros"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(2, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 19)
        Me.Label7.TabIndex = 78126
        Me.Label7.Text = "Valor"
        '
        'txtEnd
        '
        Me.txtEnd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEnd.ArrowPersonalized = False
        Me.txtEnd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtEnd.BackColor = System.Drawing.Color.Snow
        Me.txtEnd.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEnd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEnd.Location = New System.Drawing.Point(6, 128)
        Me.txtEnd.MaxLength = 888888
        Me.txtEnd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtEnd.MEUDecimais = 2
        Me.txtEnd.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEnd.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEnd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtEnd.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEnd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEnd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Endereco
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.PassaFoco = Me.txtV1
        Me.txtEnd.Size = New System.Drawing.Size(781, 25)
        Me.txtEnd.SizeHeight = 25
        Me.txtEnd.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtEnd, "Enredeço da Pessoa")
        Me.txtEnd.UF = Nothing
        Me.txtEnd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEnd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtEnd.WaterMarkText = "Endereço da Pessoa"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(2, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 19)
        Me.Label6.TabIndex = 78124
        Me.Label6.Text = "Endereço"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(614, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 19)
        Me.Label5.TabIndex = 78122
        Me.Label5.Text = "CPF / CNPJ"
        '
        'txtCPFCNPJ
        '
        Me.txtCPFCNPJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPFCNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPFCNPJ.ArrowPersonalized = False
        Me.txtCPFCNPJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCPFCNPJ.BackColor = System.Drawing.Color.Snow
        Me.txtCPFCNPJ.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCPFCNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPFCNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPFCNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPFCNPJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCPFCNPJ.Location = New System.Drawing.Point(618, 53)
        Me.txtCPFCNPJ.MaxLength = 888888
        Me.txtCPFCNPJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtCPFCNPJ.MEUDecimais = 2
        Me.txtCPFCNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPFCNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPFCNPJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtCPFCNPJ.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPFCNPJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPFCNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtCPFCNPJ.Name = "txtCPFCNPJ"
        Me.txtCPFCNPJ.PassaFoco = Me.txtEnd
        Me.txtCPFCNPJ.Size = New System.Drawing.Size(171, 25)
        Me.txtCPFCNPJ.SizeHeight = 25
        Me.txtCPFCNPJ.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtCPFCNPJ, "CPF ou CNPJ da Pessoa")
        Me.txtCPFCNPJ.UF = Nothing
        Me.txtCPFCNPJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCPFCNPJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtCPFCNPJ.WaterMarkText = "CNPJ / CPF"
        '
        'txtNClifor
        '
        Me.txtNClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNClifor.ArrowPersonalized = False
        Me.txtNClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtNClifor.BackColor = System.Drawing.Color.Snow
        Me.txtNClifor.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNClifor.Location = New System.Drawing.Point(6, 52)
        Me.txtNClifor.MaxLength = 888888
        Me.txtNClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtNClifor.MEUDecimais = 2
        Me.txtNClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Nao
        Me.txtNClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Endereco
        Me.txtNClifor.Name = "txtNClifor"
        Me.txtNClifor.PassaFoco = Me.txtCPFCNPJ
        Me.txtNClifor.Size = New System.Drawing.Size(575, 25)
        Me.txtNClifor.SizeHeight = 25
        Me.txtNClifor.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtNClifor, resources.GetString("txtNClifor.ToolTip"))
        Me.txtNClifor.UF = Nothing
        Me.txtNClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtNClifor.WaterMarkText = "Obrigatório (nome da parte envolvida neste recibo)"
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(587, 52)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78120
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 10.25!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(2, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 19)
        Me.Label12.TabIndex = 78119
        Me.Label12.Text = "Nome da Pessoa"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 22)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(787, 529)
        Me.ShapeContainer3.TabIndex = 78123
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape7
        '
        Me.LineShape7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape7.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 3
        Me.LineShape7.X2 = 784
        Me.LineShape7.Y1 = 399
        Me.LineShape7.Y2 = 399
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 3
        Me.LineShape6.X2 = 784
        Me.LineShape6.Y1 = 335
        Me.LineShape6.Y2 = 335
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 3
        Me.LineShape5.X2 = 784
        Me.LineShape5.Y1 = 219
        Me.LineShape5.Y2 = 219
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 3
        Me.LineShape4.X2 = 784
        Me.LineShape4.Y1 = 139
        Me.LineShape4.Y2 = 139
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 3
        Me.LineShape3.X2 = 784
        Me.LineShape3.Y1 = 69
        Me.LineShape3.Y2 = 69
        '
        'gpCabeca
        '
        Me.gpCabeca.Controls.Add(Me.dtEmissao)
        Me.gpCabeca.Controls.Add(Me.Label2)
        Me.gpCabeca.Controls.Add(Me.txtTipo)
        Me.gpCabeca.Controls.Add(Me.Label1)
        Me.gpCabeca.Controls.Add(Me.txtDoc)
        Me.gpCabeca.Controls.Add(Me.Label21)
        Me.gpCabeca.Dock = System.Windows.Forms.DockStyle.Top
        Me.gpCabeca.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gpCabeca.Location = New System.Drawing.Point(0, 0)
        Me.gpCabeca.Name = "gpCabeca"
        Me.gpCabeca.Size = New System.Drawing.Size(793, 75)
        Me.gpCabeca.TabIndex = 0
        Me.gpCabeca.TabStop = False
        Me.gpCabeca.Text = "Controle do Recibo"
        '
        'dtEmissao
        '
        Me.dtEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEmissao.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEmissao.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.dtEmissao.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEmissao.Location = New System.Drawing.Point(498, 35)
        Me.dtEmissao.Name = "dtEmissao"
        Me.dtEmissao.Size = New System.Drawing.Size(144, 34)
        Me.dtEmissao.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.dtEmissao, "Data de Emissão do Recibo")
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(299, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 78153
        Me.Label2.Text = "Tipo de Recibo"
        '
        'txtTipo
        '
        Me.txtTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTipo.ArrowPersonalized = False
        Me.txtTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Normal
        Me.txtTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTipo.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.txtTipo.FormattingEnabled = True
        Me.txtTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtTipo.ItemHeight = 28
        Me.txtTipo.Items.AddRange(New Object() {"Recebimento", "Pagamento"})
        Me.txtTipo.Location = New System.Drawing.Point(302, 33)
        Me.txtTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Todos
        Me.txtTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtTipo.MEUWatermark = "Opcional"
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.PassaFoco = Nothing
        Me.txtTipo.Size = New System.Drawing.Size(190, 36)
        Me.txtTipo.SizeHeight = 24
        Me.txtTipo.TabIndex = 0
        Me.txtTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Comum
        Me.txtTipo.WaterMarkText = "Opcional"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(645, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 78151
        Me.Label1.Text = "Documento"
        '
        'txtDoc
        '
        Me.txtDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtDoc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.Enabled = False
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtDoc.Location = New System.Drawing.Point(648, 35)
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Todos
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio._Sim
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Letras
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(141, 34)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 78150
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Comum
        Me.txtDoc.WaterMarkText = "Nº do Recibo"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(495, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 78115
        Me.Label21.Text = "Emissão"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "relacao32Azul.png")
        Me.ImageList1.Images.SetKeyName(1, "dados32Azul.png")
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 681)
        Me.lblLeft.TabIndex = 78178
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label19.Location = New System.Drawing.Point(853, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(4, 681)
        Me.Label19.TabIndex = 78179
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 723)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(857, 28)
        Me.SolarPanel1.TabIndex = 77959
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(569, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(857, 42)
        Me.SolarBarraMenu.TabIndex = 77958
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(458, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Gerenciador de Recibos"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(800, 9)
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
        Me.NsControlButton2.TabIndex = 78131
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
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.RPT.Financeiro.Recibo.My.Resources.Resources.Recibo128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmRecibo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(857, 751)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRecibo"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnCadastro.ResumeLayout(False)
        Me.gpEmitente.ResumeLayout(False)
        Me.gpEmitente.PerformLayout()
        Me.gpCabeca.ResumeLayout(False)
        Me.gpCabeca.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
