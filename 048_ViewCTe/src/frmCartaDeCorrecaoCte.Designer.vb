Imports Solar.Fiscal
Imports Solar.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCartaDeCorrecaoCte
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCartaDeCorrecaoCte))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgDocumentos = New System.Windows.Forms.DataGridView()
        Me.RemoveCarga = New System.Windows.Forms.DataGridViewImageColumn()
        Me.grupoAlterado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.campoAlterado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valorAlterado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dGPai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._dGFilho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtProdutoP = New Solar.Core.SolarTextBox_()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.txtCaminProt = New Solar.Core.SolarTextBox_()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboMembro = New Solar.Core.SolarComboBox_()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboGrupo = New Solar.Core.SolarComboBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox3.SuspendLayout()
        CType(Me.dgDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label19.Location = New System.Drawing.Point(0, 197)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 78123
        Me.Label19.Text = "Justificativa"
        '
        'tm1
        '
        '
        'ToolTip1
        '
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
        Me.NsControlButton2.TabIndex = 78131
        Me.ToolTip1.SetToolTip(Me.NsControlButton2, "Minimizar o Formulário")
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
        Me.ToolTip1.SetToolTip(Me.NsControlButton1, "Fechar o Formulário")
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.NumericUpDown1.Location = New System.Drawing.Point(967, 158)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 27)
        Me.NumericUpDown1.TabIndex = 78129
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, "Sequência do Evento")
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.lblMensagem)
        Me.NsGroupBox3.Controls.Add(Me.dgDocumentos)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(0, 329)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(1024, 131)
        Me.NsGroupBox3.TabIndex = 78127
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Correções"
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
        Me.lblMensagem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMensagem.Location = New System.Drawing.Point(219, 57)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(560, 71)
        Me.lblMensagem.TabIndex = 78132
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgDocumentos
        '
        Me.dgDocumentos.AllowUserToAddRows = False
        Me.dgDocumentos.AllowUserToDeleteRows = False
        Me.dgDocumentos.AllowUserToResizeRows = False
        Me.dgDocumentos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dgDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgDocumentos.ColumnHeadersHeight = 31
        Me.dgDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RemoveCarga, Me.grupoAlterado, Me.campoAlterado, Me.valorAlterado, Me._dGPai, Me._dGFilho})
        Me.dgDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgDocumentos.EnableHeadersVisualStyles = False
        Me.dgDocumentos.GridColor = System.Drawing.Color.White
        Me.dgDocumentos.Location = New System.Drawing.Point(7, 27)
        Me.dgDocumentos.MultiSelect = False
        Me.dgDocumentos.Name = "dgDocumentos"
        Me.dgDocumentos.ReadOnly = True
        Me.dgDocumentos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDocumentos.Size = New System.Drawing.Size(1010, 101)
        Me.dgDocumentos.TabIndex = 78131
        '
        'RemoveCarga
        '
        Me.RemoveCarga.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RemoveCarga.DataPropertyName = "RemoveCarga"
        Me.RemoveCarga.HeaderText = "#"
        Me.RemoveCarga.Image = My.Resources.Resources.lixeira16Preto
        Me.RemoveCarga.Name = "RemoveCarga"
        Me.RemoveCarga.ReadOnly = True
        Me.RemoveCarga.Width = 22
        '
        'grupoAlterado
        '
        Me.grupoAlterado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.grupoAlterado.DataPropertyName = "grupoAlterado"
        Me.grupoAlterado.HeaderText = "Grupo"
        Me.grupoAlterado.Name = "grupoAlterado"
        Me.grupoAlterado.ReadOnly = True
        Me.grupoAlterado.Width = 120
        '
        'campoAlterado
        '
        Me.campoAlterado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.campoAlterado.DataPropertyName = "campoAlterado"
        Me.campoAlterado.HeaderText = "Campo"
        Me.campoAlterado.Name = "campoAlterado"
        Me.campoAlterado.ReadOnly = True
        Me.campoAlterado.Width = 120
        '
        'valorAlterado
        '
        Me.valorAlterado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.valorAlterado.DataPropertyName = "valorAlterado"
        Me.valorAlterado.HeaderText = "Valor da Alteração"
        Me.valorAlterado.Name = "valorAlterado"
        Me.valorAlterado.ReadOnly = True
        '
        '_dGPai
        '
        Me._dGPai.DataPropertyName = "_dGPai"
        Me._dGPai.HeaderText = "_dGPai"
        Me._dGPai.Name = "_dGPai"
        Me._dGPai.ReadOnly = True
        Me._dGPai.Visible = False
        Me._dGPai.Width = 93
        '
        '_dGFilho
        '
        Me._dGFilho.DataPropertyName = "_dGFilho"
        Me._dGFilho.HeaderText = "_dGFilho"
        Me._dGFilho.Name = "_dGFilho"
        Me._dGFilho.ReadOnly = True
        Me._dGFilho.Visible = False
        Me._dGFilho.Width = 107
        '
        'txtProdutoP
        '
        Me.txtProdutoP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProdutoP.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtProdutoP.ArrowPersonalized = False
        Me.txtProdutoP.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtProdutoP.BackColor = System.Drawing.Color.Snow
        Me.txtProdutoP.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtProdutoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdutoP.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtProdutoP.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtProdutoP.Location = New System.Drawing.Point(4, 220)
        Me.txtProdutoP.MaxLength = 55555
        Me.txtProdutoP.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtProdutoP.MEUDecimais = 2
        Me.txtProdutoP.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtProdutoP.MEULostFocusColor = System.Drawing.Color.White
        Me.txtProdutoP.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtProdutoP.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtProdutoP.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtProdutoP.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtProdutoP.Multiline = True
        Me.txtProdutoP.Name = "txtProdutoP"
        Me.txtProdutoP.PassaFoco = Nothing
        Me.txtProdutoP.Size = New System.Drawing.Size(975, 96)
        Me.txtProdutoP.SizeHeight = 25
        Me.txtProdutoP.TabIndex = 78124
        Me.txtProdutoP.UF = Nothing
        Me.txtProdutoP.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtProdutoP.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtProdutoP.WaterMarkText = "Obrigatório (Produto Predominante (ex: soja em grãos))"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz1.Location = New System.Drawing.Point(-1, 135)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(243, 23)
        Me.KachClazz1.TabIndex = 77957
        Me.KachClazz1.Text = "Arquivo XML alvo da Correção ..."
        '
        'txtCaminProt
        '
        Me.txtCaminProt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCaminProt.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCaminProt.ArrowPersonalized = False
        Me.txtCaminProt.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Default
        Me.txtCaminProt.BackColor = System.Drawing.SystemColors.Window
        Me.txtCaminProt.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCaminProt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCaminProt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCaminProt.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtCaminProt.Location = New System.Drawing.Point(2, 158)
        Me.txtCaminProt.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCaminProt.MEUDecimais = 2
        Me.txtCaminProt.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCaminProt.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCaminProt.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCaminProt.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCaminProt.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCaminProt.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caminho
        Me.txtCaminProt.Name = "txtCaminProt"
        Me.txtCaminProt.PassaFoco = Nothing
        Me.txtCaminProt.Size = New System.Drawing.Size(953, 27)
        Me.txtCaminProt.SizeHeight = 25
        Me.txtCaminProt.TabIndex = 77956
        Me.txtCaminProt.UF = Nothing
        Me.txtCaminProt.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCaminProt.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Obrigatorio
        Me.txtCaminProt.WaterMarkText = "Arquivo XML da Correção."
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.cboMembro)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(527, 45)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(497, 87)
        Me.NsGroupBox2.TabIndex = 77954
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Membro do Grupo (Defina qual campo precisa fazer a correção)"
        '
        'cboMembro
        '
        Me.cboMembro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMembro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboMembro.ArrowPersonalized = False
        Me.cboMembro.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboMembro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboMembro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMembro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboMembro.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboMembro.FormattingEnabled = True
        Me.cboMembro.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboMembro.Items.AddRange(New Object() {"NF-e", "CT-e", "Outros"})
        Me.cboMembro.Location = New System.Drawing.Point(8, 43)
        Me.cboMembro.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboMembro.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboMembro.MEULostFocusColor = System.Drawing.Color.White
        Me.cboMembro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboMembro.MEUWatermark = "Opcional"
        Me.cboMembro.Name = "cboMembro"
        Me.cboMembro.PassaFoco = Nothing
        Me.cboMembro.Size = New System.Drawing.Size(482, 25)
        Me.cboMembro.SizeHeight = 27
        Me.cboMembro.TabIndex = 78129
        Me.cboMembro.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboMembro.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboMembro.WaterMarkText = "Opcional"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.cboGrupo)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 45)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(521, 87)
        Me.NsGroupBox1.TabIndex = 77953
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Grupo (Escolha o Grupo da Coreção)"
        '
        'cboGrupo
        '
        Me.cboGrupo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGrupo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboGrupo.ArrowPersonalized = False
        Me.cboGrupo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Default
        Me.cboGrupo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrupo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboGrupo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboGrupo.FormattingEnabled = True
        Me.cboGrupo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboGrupo.Items.AddRange(New Object() {"NF-e", "CT-e", "Outros"})
        Me.cboGrupo.Location = New System.Drawing.Point(7, 43)
        Me.cboGrupo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Nao
        Me.cboGrupo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboGrupo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboGrupo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboGrupo.MEUWatermark = "Opcional"
        Me.cboGrupo.Name = "cboGrupo"
        Me.cboGrupo.PassaFoco = Nothing
        Me.cboGrupo.Size = New System.Drawing.Size(507, 25)
        Me.cboGrupo.SizeHeight = 27
        Me.cboGrupo.TabIndex = 78128
        Me.cboGrupo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboGrupo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Padrao
        Me.cboGrupo.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 501)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1024, 28)
        Me.SolarPanel1.TabIndex = 77952
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(673, 7)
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
        Me.SolarBarraMenu.TabIndex = 77951
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(495, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Carta de Correção"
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
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.correcao_cte128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.AutoSize = True
        Me.btnGravar.BackColor = System.Drawing.Color.LightGray
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Image = My.Resources.Resources.transmitir_Correcao_CtePreto24
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(12, 464)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(207, 32)
        Me.btnGravar.TabIndex = 78128
        Me.btnGravar.Tag = "nao"
        Me.btnGravar.Text = "&Transmitir Carta de Correção"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.DataPropertyName = "RemoveDocumento"
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.lixeira16Preto
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 22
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
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(985, 220)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(32, 96)
        Me.SolarUIButtonRodape2.TabIndex = 78125
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 459)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(1020, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 459)
        Me.Label1.TabIndex = 78179
        '
        'frmCartaDeCorrecaoCte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 529)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Controls.Add(Me.txtProdutoP)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.KachClazz1)
        Me.Controls.Add(Me.txtCaminProt)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCartaDeCorrecaoCte"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carta de Correção"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox3.ResumeLayout(False)
        CType(Me.dgDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As SolarPanel
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As SolarPanel
    Public WithEvents PictureBox1 As PictureBox
    Public WithEvents SolarPanel1 As SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Friend WithEvents NsGroupBox1 As GroupBox
    Friend WithEvents NsGroupBox2 As GroupBox
    Friend WithEvents KachClazz1 As Label
    Friend WithEvents cboGrupo As SolarComboBox_
    Friend WithEvents cboMembro As SolarComboBox_
    Public WithEvents txtProdutoP As SolarTextBox_
    Friend WithEvents Label19 As Label
    Private WithEvents SolarUIButtonRodape2 As SolarUIButtonRodape
    Friend WithEvents NsGroupBox3 As GroupBox
    Friend WithEvents dgDocumentos As DataGridView
    Public WithEvents txtCaminProt As SolarTextBox_
    Private WithEvents btnGravar As Button
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents tm1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblMensagem As Button
    Friend WithEvents RemoveCarga As DataGridViewImageColumn
    Friend WithEvents grupoAlterado As DataGridViewTextBoxColumn
    Friend WithEvents campoAlterado As DataGridViewTextBoxColumn
    Friend WithEvents valorAlterado As DataGridViewTextBoxColumn
    Friend WithEvents _dGPai As DataGridViewTextBoxColumn
    Friend WithEvents _dGFilho As DataGridViewTextBoxColumn
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents lblLeft As Label
    Friend WithEvents Label1 As Label
End Class
