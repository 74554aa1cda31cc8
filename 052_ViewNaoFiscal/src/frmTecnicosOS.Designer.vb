<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTecnicosOS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTecnicosOS))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDigitalizar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.dgTecnicos = New System.Windows.Forms.DataGridView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProdutosVenda = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSaldo = New Solar.Core.SolarTextBox_()
        Me.txtServico = New Solar.Core.SolarTextBox_()
        Me.txtPercent = New Solar.Core.SolarTextBox_()
        Me.txtTecnico = New Solar.Core.SolarTextBox_()
        Me.txtTServ = New Solar.Core.SolarTextBox_()
        Me.txtOS = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CTec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NTec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remover = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.aLinhaID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgTecnicos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 421)
        Me.lblLeft.TabIndex = 78183
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(837, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 421)
        Me.lblRight.TabIndex = 78182
        '
        'btnDigitalizar
        '
        Me.btnDigitalizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDigitalizar.BackColor = System.Drawing.Color.Green
        Me.btnDigitalizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigitalizar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalizar.ForeColor = System.Drawing.Color.White
        Me.btnDigitalizar.Image = CType(resources.GetObject("btnDigitalizar.Image"), System.Drawing.Image)
        Me.btnDigitalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDigitalizar.Location = New System.Drawing.Point(732, 128)
        Me.btnDigitalizar.Name = "btnDigitalizar"
        Me.btnDigitalizar.Size = New System.Drawing.Size(102, 61)
        Me.btnDigitalizar.TabIndex = 78306
        Me.btnDigitalizar.Text = "Adicionar"
        Me.btnDigitalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnDigitalizar, "Clique aqui para Adicionar o Técnico e seu Percentual do Serviço na Relação Abaix" & _
        "o")
        Me.btnDigitalizar.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(605, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(229, 80)
        Me.Button1.TabIndex = 78307
        Me.Button1.Text = "Já Terminei."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique aqui para Salvar os dados da Relação.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tm1
        '
        '
        'dgTecnicos
        '
        Me.dgTecnicos.AllowUserToAddRows = False
        Me.dgTecnicos.AllowUserToDeleteRows = False
        Me.dgTecnicos.AllowUserToResizeRows = False
        Me.dgTecnicos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgTecnicos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgTecnicos.BackgroundColor = System.Drawing.Color.White
        Me.dgTecnicos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTecnicos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgTecnicos.ColumnHeadersHeight = 45
        Me.dgTecnicos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CTec, Me.NTec, Me.VServ, Me.Remover, Me.cServ, Me.aLinhaID, Me.id})
        Me.dgTecnicos.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgTecnicos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgTecnicos.EnableHeadersVisualStyles = False
        Me.dgTecnicos.GridColor = System.Drawing.Color.White
        Me.dgTecnicos.Location = New System.Drawing.Point(7, 190)
        Me.dgTecnicos.MultiSelect = False
        Me.dgTecnicos.Name = "dgTecnicos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTecnicos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgTecnicos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTecnicos.Size = New System.Drawing.Size(827, 208)
        Me.dgTecnicos.TabIndex = 78184
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(6, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(249, 31)
        Me.Label18.TabIndex = 78241
        Me.Label18.Text = "Ordem de Serviço"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Green
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(261, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 31)
        Me.Label1.TabIndex = 78242
        Me.Label1.Text = "Valor do Serviço"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(8, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(591, 21)
        Me.Label11.TabIndex = 78309
        Me.Label11.Text = "Escolha o Técnico e Clique em ADICIONAR"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(605, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 21)
        Me.Label2.TabIndex = 78311
        Me.Label2.Text = "%/R$ Ratear"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 401)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(697, 21)
        Me.Label3.TabIndex = 78313
        Me.Label3.Text = "Descrição do Serviço"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblProdutosVenda
        '
        Me.lblProdutosVenda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblProdutosVenda.BackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.BorderSize = 0
        Me.lblProdutosVenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblProdutosVenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblProdutosVenda.ForeColor = System.Drawing.Color.Gray
        Me.lblProdutosVenda.Image = CType(resources.GetObject("lblProdutosVenda.Image"), System.Drawing.Image)
        Me.lblProdutosVenda.Location = New System.Drawing.Point(65, 245)
        Me.lblProdutosVenda.Name = "lblProdutosVenda"
        Me.lblProdutosVenda.Size = New System.Drawing.Size(716, 126)
        Me.lblProdutosVenda.TabIndex = 78314
        Me.lblProdutosVenda.Text = "Não foi encontrado nenhum registro!"
        Me.lblProdutosVenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblProdutosVenda.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblProdutosVenda.UseVisualStyleBackColor = False
        Me.lblProdutosVenda.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(709, 401)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 21)
        Me.Label4.TabIndex = 78316
        Me.Label4.Text = "Saldo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSaldo
        '
        Me.txtSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSaldo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSaldo.ArrowPersonalized = False
        Me.txtSaldo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtSaldo.BackColor = System.Drawing.Color.Snow
        Me.txtSaldo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaldo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSaldo.Enabled = False
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtSaldo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtSaldo.Location = New System.Drawing.Point(709, 425)
        Me.txtSaldo.MaxLength = 888888
        Me.txtSaldo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtSaldo.MEUDecimais = 2
        Me.txtSaldo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSaldo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSaldo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtSaldo.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSaldo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSaldo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Moeda
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.PassaFoco = Nothing
        Me.txtSaldo.Size = New System.Drawing.Size(124, 29)
        Me.txtSaldo.SizeHeight = 25
        Me.txtSaldo.TabIndex = 78315
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSaldo, "Saldo para Rateio")
        Me.txtSaldo.UF = Nothing
        Me.txtSaldo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSaldo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtSaldo.WaterMarkText = "0,00"
        '
        'txtServico
        '
        Me.txtServico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServico.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtServico.ArrowPersonalized = False
        Me.txtServico.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtServico.BackColor = System.Drawing.Color.Snow
        Me.txtServico.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtServico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtServico.Enabled = False
        Me.txtServico.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtServico.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtServico.Location = New System.Drawing.Point(6, 425)
        Me.txtServico.MaxLength = 888888
        Me.txtServico.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtServico.MEUDecimais = 2
        Me.txtServico.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtServico.MEULostFocusColor = System.Drawing.Color.White
        Me.txtServico.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtServico.MEUPassaFoco = Solar.Core.SimNao.[Nao]
        Me.txtServico.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtServico.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Alfanumerico
        Me.txtServico.Name = "txtServico"
        Me.txtServico.PassaFoco = Nothing
        Me.txtServico.Size = New System.Drawing.Size(697, 29)
        Me.txtServico.SizeHeight = 25
        Me.txtServico.TabIndex = 78312
        Me.txtServico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtServico, "Serviço Selecionado")
        Me.txtServico.UF = Nothing
        Me.txtServico.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtServico.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtServico.WaterMarkText = "Descrição do Serviço"
        '
        'txtPercent
        '
        Me.txtPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPercent.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtPercent.ArrowPersonalized = False
        Me.txtPercent.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtPercent.BackColor = System.Drawing.Color.Snow
        Me.txtPercent.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPercent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPercent.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.txtPercent.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtPercent.Location = New System.Drawing.Point(605, 155)
        Me.txtPercent.MaxLength = 888888
        Me.txtPercent.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtPercent.MEUDecimais = 2
        Me.txtPercent.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtPercent.MEULostFocusColor = System.Drawing.Color.White
        Me.txtPercent.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtPercent.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtPercent.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtPercent.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Percent
        Me.txtPercent.Name = "txtPercent"
        Me.txtPercent.PassaFoco = Nothing
        Me.txtPercent.Size = New System.Drawing.Size(121, 32)
        Me.txtPercent.SizeHeight = 25
        Me.txtPercent.TabIndex = 78310
        Me.txtPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtPercent, "Percentual ou Valor R$ que Este Técnico tem do Serviço")
        Me.txtPercent.UF = Nothing
        Me.txtPercent.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPercent.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtPercent.WaterMarkText = "0,00"
        '
        'txtTecnico
        '
        Me.txtTecnico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTecnico.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTecnico.ArrowPersonalized = False
        Me.txtTecnico.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtTecnico.BackColor = System.Drawing.Color.Snow
        Me.txtTecnico.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTecnico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTecnico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTecnico.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.txtTecnico.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtTecnico.Location = New System.Drawing.Point(7, 155)
        Me.txtTecnico.MaxLength = 888888
        Me.txtTecnico.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtTecnico.MEUDecimais = 2
        Me.txtTecnico.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTecnico.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTecnico.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtTecnico.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTecnico.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTecnico.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Alfanumerico
        Me.txtTecnico.Name = "txtTecnico"
        Me.txtTecnico.PassaFoco = Nothing
        Me.txtTecnico.Size = New System.Drawing.Size(592, 32)
        Me.txtTecnico.SizeHeight = 25
        Me.txtTecnico.TabIndex = 78308
        Me.txtTecnico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTecnico, "Nome do Técnico Responsável pelo Serviço.")
        Me.txtTecnico.UF = Nothing
        Me.txtTecnico.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTecnico.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtTecnico.WaterMarkText = "Técnico Responsável pelo Serviço."
        '
        'txtTServ
        '
        Me.txtTServ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTServ.ArrowPersonalized = False
        Me.txtTServ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtTServ.BackColor = System.Drawing.Color.Snow
        Me.txtTServ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtTServ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTServ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTServ.Enabled = False
        Me.txtTServ.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtTServ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtTServ.Location = New System.Drawing.Point(261, 82)
        Me.txtTServ.MaxLength = 888888
        Me.txtTServ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtTServ.MEUDecimais = 2
        Me.txtTServ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTServ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTServ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtTServ.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtTServ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtTServ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Moeda
        Me.txtTServ.Name = "txtTServ"
        Me.txtTServ.PassaFoco = Nothing
        Me.txtTServ.Size = New System.Drawing.Size(251, 43)
        Me.txtTServ.SizeHeight = 25
        Me.txtTServ.TabIndex = 78243
        Me.txtTServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtTServ, "Valor do Serviço da O.S")
        Me.txtTServ.UF = Nothing
        Me.txtTServ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTServ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtTServ.WaterMarkText = "0,00"
        '
        'txtOS
        '
        Me.txtOS.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOS.ArrowPersonalized = False
        Me.txtOS.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Empty
        Me.txtOS.BackColor = System.Drawing.Color.Snow
        Me.txtOS.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtOS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOS.Enabled = False
        Me.txtOS.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtOS.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Bigger
        Me.txtOS.Location = New System.Drawing.Point(7, 82)
        Me.txtOS.MaxLength = 888888
        Me.txtOS.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtOS.MEUDecimais = 2
        Me.txtOS.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtOS.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOS.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
        Me.txtOS.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtOS.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOS.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Campo_Alfanumerico
        Me.txtOS.Name = "txtOS"
        Me.txtOS.PassaFoco = Nothing
        Me.txtOS.Size = New System.Drawing.Size(248, 43)
        Me.txtOS.SizeHeight = 25
        Me.txtOS.TabIndex = 78240
        Me.txtOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtOS, "Código da Ordem de Serviço")
        Me.txtOS.UF = Nothing
        Me.txtOS.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOS.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Clear
        Me.txtOS.WaterMarkText = "O.S"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 463)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(841, 28)
        Me.SolarPanel1.TabIndex = 78181
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(490, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(841, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(404, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Técnico(s) da Ordem de Serviço"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(784, 9)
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
        Me.NsControlButton2.Image = My.Resources.Resources.minimize16Branco1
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.tecnicoOS128Branco
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'CTec
        '
        Me.CTec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CTec.DataPropertyName = "CTec"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CTec.DefaultCellStyle = DataGridViewCellStyle4
        Me.CTec.HeaderText = "Código"
        Me.CTec.Name = "CTec"
        Me.CTec.Width = 70
        '
        'NTec
        '
        Me.NTec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NTec.DataPropertyName = "NTec"
        Me.NTec.HeaderText = "Nome"
        Me.NTec.Name = "NTec"
        '
        'VServ
        '
        Me.VServ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VServ.DataPropertyName = "VServ"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.VServ.DefaultCellStyle = DataGridViewCellStyle5
        Me.VServ.HeaderText = "Valor"
        Me.VServ.Name = "VServ"
        '
        'Remover
        '
        Me.Remover.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Remover.DataPropertyName = "Remover"
        Me.Remover.HeaderText = "#"
        Me.Remover.Image = My.Resources.Resources.lixeira16Preto
        Me.Remover.Name = "Remover"
        Me.Remover.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Remover.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Remover.Width = 30
        '
        'cServ
        '
        Me.cServ.DataPropertyName = "cServ"
        Me.cServ.HeaderText = "cServ"
        Me.cServ.Name = "cServ"
        Me.cServ.Visible = False
        Me.cServ.Width = 75
        '
        'aLinhaID
        '
        Me.aLinhaID.DataPropertyName = "aLinhaID"
        Me.aLinhaID.HeaderText = "aLinhaID"
        Me.aLinhaID.Name = "aLinhaID"
        Me.aLinhaID.Visible = False
        Me.aLinhaID.Width = 96
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        Me.id.Width = 48
        '
        'frmTecnicosOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(841, 491)
        Me.Controls.Add(Me.lblProdutosVenda)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSaldo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtServico)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPercent)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTecnico)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnDigitalizar)
        Me.Controls.Add(Me.txtTServ)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOS)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.dgTecnicos)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmTecnicosOS"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Técnicos da O.S"
        CType(Me.dgTecnicos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Public WithEvents dgTecnicos As System.Windows.Forms.DataGridView
    Public WithEvents txtOS As Solar.Core.SolarTextBox_
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtTServ As Solar.Core.SolarTextBox_
    Friend WithEvents btnDigitalizar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents txtTecnico As Solar.Core.SolarTextBox_
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtPercent As Solar.Core.SolarTextBox_
    Public WithEvents txtServico As Solar.Core.SolarTextBox_
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblProdutosVenda As System.Windows.Forms.Button
    Public WithEvents txtSaldo As Solar.Core.SolarTextBox_
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CTec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NTec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remover As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aLinhaID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
