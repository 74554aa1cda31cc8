Partial Class frmEtiqueta
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEtiqueta))
        Me.FocusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtNota = New Solar.Core.SolarTextBox_()
        Me.txtCprod = New Solar.Core.SolarTextBox_()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.chParcelar = New System.Windows.Forms.CheckBox()
        Me.chkDescricao = New System.Windows.Forms.CheckBox()
        Me.dgEtiqueta = New System.Windows.Forms.DataGridView()
        Me.Cprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ref = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PFISICO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Etiquetas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VVista = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Venda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Local = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fornecedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.optNota = New System.Windows.Forms.RadioButton()
        Me.optCadastro = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnMarcado = New Solar.Core.SolarPanel()
        Me.barras0400X0200X5 = New System.Windows.Forms.RadioButton()
        Me.optzebra33x22 = New System.Windows.Forms.RadioButton()
        Me.barras0310X0170X6 = New System.Windows.Forms.RadioButton()
        Me.optZebra_3x35_3X = New System.Windows.Forms.RadioButton()
        Me.optZebra_5x3_2X = New System.Windows.Forms.RadioButton()
        Me.optBAR6103103 = New System.Windows.Forms.RadioButton()
        Me.optZebra_3x4_3X = New System.Windows.Forms.RadioButton()
        Me.optZebra_4x8_8X = New System.Windows.Forms.RadioButton()
        Me.optZebra_5x25_2X = New System.Windows.Forms.RadioButton()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.chkPrecos = New System.Windows.Forms.CheckBox()
        Me.chkPrazo = New System.Windows.Forms.CheckBox()
        Me.chkVista = New System.Windows.Forms.CheckBox()
        Me.SolarSeparator2 = New Solar.Core.SolarSeparator()
        Me.chkReferencia = New System.Windows.Forms.CheckBox()
        Me.chkInterno = New System.Windows.Forms.CheckBox()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.barras0450X0106X4 = New System.Windows.Forms.RadioButton()
        CType(Me.dgEtiqueta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.pnMarcado.SuspendLayout()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.add_to_queue_button_16
        Me.Button3.Location = New System.Drawing.Point(986, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(29, 28)
        Me.Button3.TabIndex = 78166
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Adicionar Nota ao Grid")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.add_to_queue_button_16
        Me.Button2.Location = New System.Drawing.Point(604, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(29, 28)
        Me.Button2.TabIndex = 78165
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Adicionar Produto ao Grid")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'txtCClifor
        '
        Me.txtCClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.eDown
        Me.txtCClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Fonte_Media_10
        Me.txtCClifor.Location = New System.Drawing.Point(899, 26)
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nunerico
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(81, 27)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78169
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Código do Fornecedor")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Fornecedor
        Me.txtCClifor.WaterMarkText = "Fornecedor"
        '
        'txtNota
        '
        Me.txtNota.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNota.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNota.ArrowPersonalized = False
        Me.txtNota.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.eDown
        Me.txtNota.BackColor = System.Drawing.SystemColors.Window
        Me.txtNota.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNota.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNota.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Fonte_Media_10
        Me.txtNota.Location = New System.Drawing.Point(729, 26)
        Me.txtNota.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtNota.MEUDecimais = 2
        Me.txtNota.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNota.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNota.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNota.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNota.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtNota.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtNota.Name = "txtNota"
        Me.txtNota.PassaFoco = Nothing
        Me.txtNota.Size = New System.Drawing.Size(99, 27)
        Me.txtNota.SizeHeight = 25
        Me.txtNota.TabIndex = 78162
        Me.ToolTip1.SetToolTip(Me.txtNota, "Se informar o número da Nota de Compra" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Os produtos dela serão relacionados abaixo")
        Me.txtNota.UF = Nothing
        Me.txtNota.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNota.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Fornecedor
        Me.txtNota.WaterMarkText = "Nota Fiscal"
        '
        'txtCprod
        '
        Me.txtCprod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCprod.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCprod.ArrowPersonalized = False
        Me.txtCprod.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.eDown
        Me.txtCprod.BackColor = System.Drawing.SystemColors.Window
        Me.txtCprod.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCprod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCprod.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCprod.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Fonte_Media_10
        Me.txtCprod.Location = New System.Drawing.Point(288, 26)
        Me.txtCprod.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Cprod
        Me.txtCprod.MEUDecimais = 2
        Me.txtCprod.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCprod.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCprod.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCprod.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCprod.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCprod.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtCprod.Name = "txtCprod"
        Me.txtCprod.PassaFoco = Nothing
        Me.txtCprod.Size = New System.Drawing.Size(310, 27)
        Me.txtCprod.SizeHeight = 25
        Me.txtCprod.TabIndex = 78160
        Me.ToolTip1.SetToolTip(Me.txtCprod, "Se a busca for pelo cadastro do produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Digite o código do produto" & _
        " neste campo e pressione Enter para incluí-lo na relação")
        Me.txtCprod.UF = Nothing
        Me.txtCprod.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCprod.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Fornecedor
        Me.txtCprod.WaterMarkText = "Coloque aqui o produto e pressione Enter.... ou"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CheckBox1.Location = New System.Drawing.Point(80, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox1.TabIndex = 78175
        Me.CheckBox1.Text = "Visualizar?"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Visualizar antes de Imprimir" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alguns modelos" & _
        " de etiqueta marcar ou desmarcar não fará diferença")
        '
        'chParcelar
        '
        Me.chParcelar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chParcelar.Location = New System.Drawing.Point(80, 24)
        Me.chParcelar.Name = "chParcelar"
        Me.chParcelar.Size = New System.Drawing.Size(68, 17)
        Me.chParcelar.TabIndex = 78174
        Me.chParcelar.Text = "Parcelar?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alguns modelos de etiqueta marcar ou desmarc" & _
    "ar não fará diferença"
        Me.ToolTip1.SetToolTip(Me.chParcelar, "Perguntar se quer parcelar o valor a prazo em X parcelar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Só configurado para im" & _
        "pressão Código de Barras")
        '
        'chkDescricao
        '
        Me.chkDescricao.Checked = True
        Me.chkDescricao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkDescricao.Location = New System.Drawing.Point(0, 3)
        Me.chkDescricao.Name = "chkDescricao"
        Me.chkDescricao.Size = New System.Drawing.Size(172, 17)
        Me.chkDescricao.TabIndex = 78174
        Me.chkDescricao.Text = "Descricao"
        Me.ToolTip1.SetToolTip(Me.chkDescricao, "Para alguns modelos de etiqueta marcar ou desmarcar não fará diferença")
        '
        'dgEtiqueta
        '
        Me.dgEtiqueta.AllowUserToAddRows = False
        Me.dgEtiqueta.AllowUserToDeleteRows = False
        Me.dgEtiqueta.AllowUserToResizeRows = False
        Me.dgEtiqueta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgEtiqueta.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgEtiqueta.BackgroundColor = System.Drawing.Color.White
        Me.dgEtiqueta.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEtiqueta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgEtiqueta.ColumnHeadersHeight = 31
        Me.dgEtiqueta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cprod, Me.Ref, Me.Nprod, Me.PFISICO, Me.Etiquetas, Me.Quant, Me.VVista, Me.Venda, Me.Local, Me.CClifor, Me.Fornecedor})
        Me.dgEtiqueta.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgEtiqueta.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgEtiqueta.EnableHeadersVisualStyles = False
        Me.dgEtiqueta.GridColor = System.Drawing.Color.White
        Me.dgEtiqueta.Location = New System.Drawing.Point(0, 102)
        Me.dgEtiqueta.MultiSelect = False
        Me.dgEtiqueta.Name = "dgEtiqueta"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgEtiqueta.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgEtiqueta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgEtiqueta.Size = New System.Drawing.Size(1022, 499)
        Me.dgEtiqueta.TabIndex = 78151
        '
        'Cprod
        '
        Me.Cprod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cprod.DataPropertyName = "Cprod"
        Me.Cprod.HeaderText = "Código"
        Me.Cprod.Name = "Cprod"
        Me.Cprod.ReadOnly = True
        '
        'Ref
        '
        Me.Ref.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ref.DataPropertyName = "Ref"
        Me.Ref.HeaderText = "Referência"
        Me.Ref.Name = "Ref"
        Me.Ref.ReadOnly = True
        Me.Ref.Width = 150
        '
        'Nprod
        '
        Me.Nprod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nprod.DataPropertyName = "Nprod"
        Me.Nprod.HeaderText = "Descrição"
        Me.Nprod.Name = "Nprod"
        Me.Nprod.ReadOnly = True
        '
        'PFISICO
        '
        Me.PFISICO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PFISICO.DataPropertyName = "PFISICO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.PFISICO.DefaultCellStyle = DataGridViewCellStyle4
        Me.PFISICO.HeaderText = "Fisico"
        Me.PFISICO.Name = "PFISICO"
        Me.PFISICO.ReadOnly = True
        Me.PFISICO.Width = 110
        '
        'Etiquetas
        '
        Me.Etiquetas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Etiquetas.DataPropertyName = "Etiquetas"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Etiquetas.DefaultCellStyle = DataGridViewCellStyle5
        Me.Etiquetas.HeaderText = "Etiquetas"
        Me.Etiquetas.Name = "Etiquetas"
        '
        'Quant
        '
        Me.Quant.DataPropertyName = "Quant"
        Me.Quant.HeaderText = "Quant"
        Me.Quant.Name = "Quant"
        Me.Quant.Visible = False
        Me.Quant.Width = 74
        '
        'VVista
        '
        Me.VVista.DataPropertyName = "VVista"
        Me.VVista.HeaderText = "VVista"
        Me.VVista.Name = "VVista"
        Me.VVista.Visible = False
        Me.VVista.Width = 75
        '
        'Venda
        '
        Me.Venda.DataPropertyName = "Venda"
        Me.Venda.HeaderText = "Venda"
        Me.Venda.Name = "Venda"
        Me.Venda.Visible = False
        Me.Venda.Width = 75
        '
        'Local
        '
        Me.Local.DataPropertyName = "Local"
        Me.Local.HeaderText = "Local"
        Me.Local.Name = "Local"
        Me.Local.Visible = False
        Me.Local.Width = 69
        '
        'CClifor
        '
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "CClifor"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.Visible = False
        Me.CClifor.Width = 79
        '
        'Fornecedor
        '
        Me.Fornecedor.DataPropertyName = "Fornecedor"
        Me.Fornecedor.HeaderText = "Fornecedor"
        Me.Fornecedor.Name = "Fornecedor"
        Me.Fornecedor.Visible = False
        Me.Fornecedor.Width = 109
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.txtCClifor)
        Me.NsGroupBox2.Controls.Add(Me.Label5)
        Me.NsGroupBox2.Controls.Add(Me.Label3)
        Me.NsGroupBox2.Controls.Add(Me.Button3)
        Me.NsGroupBox2.Controls.Add(Me.Button2)
        Me.NsGroupBox2.Controls.Add(Me.Label1)
        Me.NsGroupBox2.Controls.Add(Me.txtNota)
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Controls.Add(Me.txtCprod)
        Me.NsGroupBox2.Controls.Add(Me.optNota)
        Me.NsGroupBox2.Controls.Add(Me.optCadastro)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(0, 42)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(1022, 59)
        Me.NsGroupBox2.TabIndex = 78152
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Filtros"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Navy
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(834, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 27)
        Me.Label5.TabIndex = 78168
        Me.Label5.Text = "Código"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(448, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 16)
        Me.Label3.TabIndex = 78167
        Me.Label3.Text = "Use a tecla  (DEL) para remover"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(639, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 27)
        Me.Label1.TabIndex = 78163
        Me.Label1.Text = "Nº da Nota"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Navy
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(218, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 28)
        Me.Label2.TabIndex = 78161
        Me.Label2.Text = "Produto"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optNota
        '
        Me.optNota.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNota.Location = New System.Drawing.Point(90, 31)
        Me.optNota.Name = "optNota"
        Me.optNota.Size = New System.Drawing.Size(122, 16)
        Me.optNota.TabIndex = 1
        Me.optNota.Text = "Nota de Compra"
        '
        'optCadastro
        '
        Me.optCadastro.Checked = True
        Me.optCadastro.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCadastro.Location = New System.Drawing.Point(7, 31)
        Me.optCadastro.Name = "optCadastro"
        Me.optCadastro.Size = New System.Drawing.Size(81, 16)
        Me.optCadastro.TabIndex = 0
        Me.optCadastro.TabStop = True
        Me.optCadastro.Text = "Cadastro"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.pnMarcado)
        Me.NsGroupBox1.Controls.Add(Me.SolarPanel3)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator2)
        Me.NsGroupBox1.Controls.Add(Me.chkReferencia)
        Me.NsGroupBox1.Controls.Add(Me.chkInterno)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator1)
        Me.NsGroupBox1.Controls.Add(Me.Button1)
        Me.NsGroupBox1.Controls.Add(Me.btnGravar)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 602)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(1022, 125)
        Me.NsGroupBox1.TabIndex = 77954
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Opções (Defina o modelo para impressão)"
        '
        'pnMarcado
        '
        Me.pnMarcado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMarcado.BackColor = System.Drawing.Color.White
        Me.pnMarcado.Controls.Add(Me.barras0450X0106X4)
        Me.pnMarcado.Controls.Add(Me.barras0400X0200X5)
        Me.pnMarcado.Controls.Add(Me.optzebra33x22)
        Me.pnMarcado.Controls.Add(Me.barras0310X0170X6)
        Me.pnMarcado.Controls.Add(Me.optZebra_3x35_3X)
        Me.pnMarcado.Controls.Add(Me.optZebra_5x3_2X)
        Me.pnMarcado.Controls.Add(Me.optBAR6103103)
        Me.pnMarcado.Controls.Add(Me.optZebra_3x4_3X)
        Me.pnMarcado.Controls.Add(Me.optZebra_4x8_8X)
        Me.pnMarcado.Controls.Add(Me.optZebra_5x25_2X)
        Me.pnMarcado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnMarcado.Location = New System.Drawing.Point(414, 4)
        Me.pnMarcado.Name = "pnMarcado"
        Me.pnMarcado.Size = New System.Drawing.Size(604, 117)
        Me.pnMarcado.TabIndex = 78171
        '
        'barras0400X0200X5
        '
        Me.barras0400X0200X5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barras0400X0200X5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barras0400X0200X5.Location = New System.Drawing.Point(122, 47)
        Me.barras0400X0200X5.Name = "barras0400X0200X5"
        Me.barras0400X0200X5.Size = New System.Drawing.Size(153, 16)
        Me.barras0400X0200X5.TabIndex = 78178
        Me.barras0400X0200X5.Text = "Barras 04,00 X 02,00 X 5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'optzebra33x22
        '
        Me.optzebra33x22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optzebra33x22.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optzebra33x22.Location = New System.Drawing.Point(288, 4)
        Me.optzebra33x22.Name = "optzebra33x22"
        Me.optzebra33x22.Size = New System.Drawing.Size(153, 16)
        Me.optzebra33x22.TabIndex = 78177
        Me.optzebra33x22.Text = "Zebra 3.3 X 2,2 CM 3 ETQ."
        '
        'barras0310X0170X6
        '
        Me.barras0310X0170X6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barras0310X0170X6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barras0310X0170X6.Location = New System.Drawing.Point(122, 4)
        Me.barras0310X0170X6.Name = "barras0310X0170X6"
        Me.barras0310X0170X6.Size = New System.Drawing.Size(153, 16)
        Me.barras0310X0170X6.TabIndex = 78176
        Me.barras0310X0170X6.Text = "Barras 03,10 X 01,70 X 6"
        '
        'optZebra_3x35_3X
        '
        Me.optZebra_3x35_3X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZebra_3x35_3X.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optZebra_3x35_3X.Location = New System.Drawing.Point(447, 71)
        Me.optZebra_3x35_3X.Name = "optZebra_3x35_3X"
        Me.optZebra_3x35_3X.Size = New System.Drawing.Size(153, 16)
        Me.optZebra_3x35_3X.TabIndex = 78175
        Me.optZebra_3x35_3X.Text = "Zebra 3 X 3,5 CM 3 ETQ."
        '
        'optZebra_5x3_2X
        '
        Me.optZebra_5x3_2X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZebra_5x3_2X.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optZebra_5x3_2X.Location = New System.Drawing.Point(447, 93)
        Me.optZebra_5x3_2X.Name = "optZebra_5x3_2X"
        Me.optZebra_5x3_2X.Size = New System.Drawing.Size(153, 16)
        Me.optZebra_5x3_2X.TabIndex = 78174
        Me.optZebra_5x3_2X.Text = "Zebra 5 X 3 CM 2 ETQ."
        '
        'optBAR6103103
        '
        Me.optBAR6103103.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optBAR6103103.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBAR6103103.Location = New System.Drawing.Point(122, 25)
        Me.optBAR6103103.Name = "optBAR6103103"
        Me.optBAR6103103.Size = New System.Drawing.Size(143, 19)
        Me.optBAR6103103.TabIndex = 78173
        Me.optBAR6103103.Text = "Barras 630 X 310 X 3"
        '
        'optZebra_3x4_3X
        '
        Me.optZebra_3x4_3X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZebra_3x4_3X.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optZebra_3x4_3X.Location = New System.Drawing.Point(447, 49)
        Me.optZebra_3x4_3X.Name = "optZebra_3x4_3X"
        Me.optZebra_3x4_3X.Size = New System.Drawing.Size(153, 16)
        Me.optZebra_3x4_3X.TabIndex = 78172
        Me.optZebra_3x4_3X.Text = "Zebra 3 X 4 CM 3 ETQ."
        '
        'optZebra_4x8_8X
        '
        Me.optZebra_4x8_8X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZebra_4x8_8X.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optZebra_4x8_8X.Location = New System.Drawing.Point(447, 27)
        Me.optZebra_4x8_8X.Name = "optZebra_4x8_8X"
        Me.optZebra_4x8_8X.Size = New System.Drawing.Size(153, 16)
        Me.optZebra_4x8_8X.TabIndex = 78171
        Me.optZebra_4x8_8X.Text = "Zebra 4 X 8 CM 1 ETQ."
        '
        'optZebra_5x25_2X
        '
        Me.optZebra_5x25_2X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optZebra_5x25_2X.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optZebra_5x25_2X.Location = New System.Drawing.Point(447, 5)
        Me.optZebra_5x25_2X.Name = "optZebra_5x25_2X"
        Me.optZebra_5x25_2X.Size = New System.Drawing.Size(153, 16)
        Me.optZebra_5x25_2X.TabIndex = 78170
        Me.optZebra_5x25_2X.Text = "Zebra 5 X 2,5 CM 2 ETQ."
        '
        'SolarPanel3
        '
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.CheckBox1)
        Me.SolarPanel3.Controls.Add(Me.chParcelar)
        Me.SolarPanel3.Controls.Add(Me.chkPrecos)
        Me.SolarPanel3.Controls.Add(Me.chkDescricao)
        Me.SolarPanel3.Controls.Add(Me.chkPrazo)
        Me.SolarPanel3.Controls.Add(Me.chkVista)
        Me.SolarPanel3.Location = New System.Drawing.Point(240, 5)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(164, 70)
        Me.SolarPanel3.TabIndex = 78170
        '
        'chkPrecos
        '
        Me.chkPrecos.Checked = True
        Me.chkPrecos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrecos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPrecos.Location = New System.Drawing.Point(0, 26)
        Me.chkPrecos.Name = "chkPrecos"
        Me.chkPrecos.Size = New System.Drawing.Size(172, 17)
        Me.chkPrecos.TabIndex = 78175
        Me.chkPrecos.Text = "Preços" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alguns modelo" & _
    "s de etiqueta marcar ou desmarcar não fará diferença"
        '
        'chkPrazo
        '
        Me.chkPrazo.Checked = True
        Me.chkPrazo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrazo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPrazo.Location = New System.Drawing.Point(80, 47)
        Me.chkPrazo.Name = "chkPrazo"
        Me.chkPrazo.Size = New System.Drawing.Size(68, 17)
        Me.chkPrazo.TabIndex = 78173
        Me.chkPrazo.Text = "Prazo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alguns modelos de " & _
    "etiqueta marcar ou desmarcar não fará diferença"
        '
        'chkVista
        '
        Me.chkVista.Checked = True
        Me.chkVista.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVista.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkVista.Location = New System.Drawing.Point(12, 47)
        Me.chkVista.Name = "chkVista"
        Me.chkVista.Size = New System.Drawing.Size(62, 17)
        Me.chkVista.TabIndex = 78172
        Me.chkVista.Text = "Vista" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alguns modelos de e" & _
    "tiqueta marcar ou desmarcar não fará diferença"
        '
        'SolarSeparator2
        '
        Me.SolarSeparator2.AutoSize = True
        Me.SolarSeparator2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator2.Font = New System.Drawing.Font("Microsoft Sans Serif", 75.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator2.Location = New System.Drawing.Point(410, 4)
        Me.SolarSeparator2.Name = "SolarSeparator2"
        Me.SolarSeparator2.Size = New System.Drawing.Size(2, 116)
        Me.SolarSeparator2.TabIndex = 78168
        '
        'chkReferencia
        '
        Me.chkReferencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkReferencia.Location = New System.Drawing.Point(240, 81)
        Me.chkReferencia.Name = "chkReferencia"
        Me.chkReferencia.Size = New System.Drawing.Size(172, 17)
        Me.chkReferencia.TabIndex = 78167
        Me.chkReferencia.Text = "Barras por Rererência" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Para alg" & _
    "uns modelos de etiqueta marcar ou desmarcar não fará diferença"
        '
        'chkInterno
        '
        Me.chkInterno.Checked = True
        Me.chkInterno.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInterno.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkInterno.Location = New System.Drawing.Point(240, 101)
        Me.chkInterno.Name = "chkInterno"
        Me.chkInterno.Size = New System.Drawing.Size(172, 21)
        Me.chkInterno.TabIndex = 78166
        Me.chkInterno.Text = "Barras por Código Interno" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "P" & _
    "ara alguns modelos de etiqueta marcar ou desmarcar não fará diferença"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 75.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarSeparator1.Location = New System.Drawing.Point(232, 2)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 116)
        Me.SolarSeparator1.TabIndex = 78165
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.sair32branco
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(7, 81)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(219, 41)
        Me.Button1.TabIndex = 78164
        Me.Button1.Text = "Quero Desistir."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.DarkGreen
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.processar32Branco
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(5, 38)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(221, 42)
        Me.btnGravar.TabIndex = 78163
        Me.btnGravar.Text = "Clique aqui para iniciar o Processo."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 685)
        Me.lblLeft.TabIndex = 78178
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label4.Location = New System.Drawing.Point(1018, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(4, 685)
        Me.Label4.TabIndex = 78179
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
        Me.lblMensagem.Location = New System.Drawing.Point(102, 198)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(791, 330)
        Me.lblMensagem.TabIndex = 78153
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 727)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1022, 28)
        Me.SolarPanel1.TabIndex = 77953
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(671, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1022, 42)
        Me.SolarBarraMenu.TabIndex = 77952
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(45, 3)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(795, 37)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Etiqueta de Produtos"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(965, 9)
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
        Me.NsControlButton1.Image = CType(resources.GetObject("NsControlButton1.Image"), System.Drawing.Image)
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.etiquetaBranco32
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'barras0450X0106X4
        '
        Me.barras0450X0106X4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barras0450X0106X4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barras0450X0106X4.Location = New System.Drawing.Point(122, 71)
        Me.barras0450X0106X4.Name = "barras0450X0106X4"
        Me.barras0450X0106X4.Size = New System.Drawing.Size(153, 16)
        Me.barras0450X0106X4.TabIndex = 78179
        Me.barras0450X0106X4.Text = "Barras 04,050 X 01,60 X 4"
        '
        'frmEtiqueta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 755)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.dgEtiqueta)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmEtiqueta"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etiquetas de Produtos"
        CType(Me.dgEtiqueta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.pnMarcado.ResumeLayout(False)
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
