<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaChequesTerceiros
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaChequesTerceiros))
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.optPortador = New System.Windows.Forms.RadioButton()
        Me.optConta = New System.Windows.Forms.RadioButton()
        Me.optAgencia = New System.Windows.Forms.RadioButton()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optNBanco = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.pnBusca = New Solar.Core.SolarPanel()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optEmitente = New System.Windows.Forms.RadioButton()
        Me.optValor = New System.Windows.Forms.RadioButton()
        Me.optDest = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.dgvFolhas = New System.Windows.Forms.DataGridView()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Agencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel2.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.pnBusca.SuspendLayout()
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblMensagem.Location = New System.Drawing.Point(49, 232)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(897, 147)
        Me.lblMensagem.TabIndex = 78191
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.filtroBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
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
        Me.NsControlButton1.Location = New System.Drawing.Point(27, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'optPortador
        '
        Me.optPortador.Checked = True
        Me.optPortador.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPortador.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPortador.Location = New System.Drawing.Point(247, 30)
        Me.optPortador.Name = "optPortador"
        Me.optPortador.Size = New System.Drawing.Size(143, 20)
        Me.optPortador.TabIndex = 77978
        Me.optPortador.TabStop = True
        Me.optPortador.Text = "Portador do Cheque"
        '
        'optConta
        '
        Me.optConta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optConta.ForeColor = System.Drawing.Color.SteelBlue
        Me.optConta.Location = New System.Drawing.Point(247, 5)
        Me.optConta.Name = "optConta"
        Me.optConta.Size = New System.Drawing.Size(94, 20)
        Me.optConta.TabIndex = 77977
        Me.optConta.Text = "Conta"
        '
        'optAgencia
        '
        Me.optAgencia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAgencia.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAgencia.Location = New System.Drawing.Point(106, 54)
        Me.optAgencia.Name = "optAgencia"
        Me.optAgencia.Size = New System.Drawing.Size(101, 20)
        Me.optAgencia.TabIndex = 77976
        Me.optAgencia.Text = "Agência"
        '
        'optDoc
        '
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(106, 30)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(135, 20)
        Me.optDoc.TabIndex = 77975
        Me.optDoc.Text = "Número do Cheque"
        '
        'optNBanco
        '
        Me.optNBanco.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNBanco.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNBanco.Location = New System.Drawing.Point(106, 5)
        Me.optNBanco.Name = "optNBanco"
        Me.optNBanco.Size = New System.Drawing.Size(135, 20)
        Me.optNBanco.TabIndex = 22
        Me.optNBanco.Text = "Nome do Banco"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(98, 81)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 4)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(473, 35)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Consulta Cheques de Terceiros"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(959, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(4, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1016, 42)
        Me.SolarBarraMenu.TabIndex = 78187
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.ContractCollapse
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Tall
        Me.txtParametro.Location = New System.Drawing.Point(568, 30)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numeros
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TODOS_CARACTERES
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(435, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 1
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Show
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(706, 6)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(4, 464)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1016, 28)
        Me.SolarPanel1.TabIndex = 78188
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
        'tm1
        '
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 492)
        Me.lblLeft.TabIndex = 78192
        '
        'pnBusca
        '
        Me.pnBusca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnBusca.BackColor = System.Drawing.Color.White
        Me.pnBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBusca.Controls.Add(Me.optObs)
        Me.pnBusca.Controls.Add(Me.optEmitente)
        Me.pnBusca.Controls.Add(Me.optValor)
        Me.pnBusca.Controls.Add(Me.optDest)
        Me.pnBusca.Controls.Add(Me.optPortador)
        Me.pnBusca.Controls.Add(Me.optConta)
        Me.pnBusca.Controls.Add(Me.optAgencia)
        Me.pnBusca.Controls.Add(Me.optDoc)
        Me.pnBusca.Controls.Add(Me.optNBanco)
        Me.pnBusca.Controls.Add(Me.PictureBox2)
        Me.pnBusca.Controls.Add(Me.txtParametro)
        Me.pnBusca.Controls.Add(Me.ShapeContainer1)
        Me.pnBusca.Location = New System.Drawing.Point(0, 42)
        Me.pnBusca.Name = "pnBusca"
        Me.pnBusca.Size = New System.Drawing.Size(1018, 85)
        Me.pnBusca.TabIndex = 78189
        '
        'optObs
        '
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObs.Location = New System.Drawing.Point(405, 5)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(131, 21)
        Me.optObs.TabIndex = 77983
        Me.optObs.Text = "Observações"
        '
        'optEmitente
        '
        Me.optEmitente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optEmitente.ForeColor = System.Drawing.Color.SteelBlue
        Me.optEmitente.Location = New System.Drawing.Point(405, 30)
        Me.optEmitente.Name = "optEmitente"
        Me.optEmitente.Size = New System.Drawing.Size(144, 20)
        Me.optEmitente.TabIndex = 77982
        Me.optEmitente.Text = "Emitente do Cheque"
        '
        'optValor
        '
        Me.optValor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optValor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optValor.Location = New System.Drawing.Point(405, 54)
        Me.optValor.Name = "optValor"
        Me.optValor.Size = New System.Drawing.Size(131, 20)
        Me.optValor.TabIndex = 77981
        Me.optValor.Text = "Valor do Cheque"
        '
        'optDest
        '
        Me.optDest.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDest.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDest.Location = New System.Drawing.Point(247, 54)
        Me.optDest.Name = "optDest"
        Me.optDest.Size = New System.Drawing.Size(163, 20)
        Me.optDest.TabIndex = 77980
        Me.optDest.Text = "Destinatário do Cheque"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1016, 83)
        Me.ShapeContainer1.TabIndex = 77979
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 549
        Me.LineShape1.X2 = 549
        Me.LineShape1.Y1 = -7
        Me.LineShape1.Y2 = 81
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1020, 0)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 492)
        Me.lblRight.TabIndex = 78193
        '
        'dgvFolhas
        '
        Me.dgvFolhas.AllowDrop = True
        Me.dgvFolhas.AllowUserToAddRows = False
        Me.dgvFolhas.AllowUserToDeleteRows = False
        Me.dgvFolhas.AllowUserToResizeRows = False
        Me.dgvFolhas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFolhas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFolhas.BackgroundColor = System.Drawing.Color.White
        Me.dgvFolhas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFolhas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolhas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvFolhas.ColumnHeadersHeight = 31
        Me.dgvFolhas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Doc, Me.Agencia, Me.CCor, Me.Banco, Me.Valor, Me.DVenc, Me.NPort, Me.id})
        Me.dgvFolhas.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFolhas.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgvFolhas.EnableHeadersVisualStyles = False
        Me.dgvFolhas.GridColor = System.Drawing.Color.White
        Me.dgvFolhas.Location = New System.Drawing.Point(4, 129)
        Me.dgvFolhas.MultiSelect = False
        Me.dgvFolhas.Name = "dgvFolhas"
        Me.dgvFolhas.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFolhas.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvFolhas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFolhas.Size = New System.Drawing.Size(1014, 338)
        Me.dgvFolhas.TabIndex = 78309
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Cheque"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'Agencia
        '
        Me.Agencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Agencia.DataPropertyName = "Agencia"
        Me.Agencia.HeaderText = "Agencia"
        Me.Agencia.Name = "Agencia"
        Me.Agencia.ReadOnly = True
        '
        'CCor
        '
        Me.CCor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CCor.DataPropertyName = "CCor"
        Me.CCor.HeaderText = "Conta"
        Me.CCor.Name = "CCor"
        Me.CCor.ReadOnly = True
        Me.CCor.Width = 80
        '
        'Banco
        '
        Me.Banco.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.Banco.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle21.Format = "n2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle21
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'DVenc
        '
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle22.Format = "d"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle22
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        Me.DVenc.Visible = False
        Me.DVenc.Width = 112
        '
        'NPort
        '
        Me.NPort.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NPort.DataPropertyName = "NPort"
        Me.NPort.HeaderText = "Portador"
        Me.NPort.Name = "NPort"
        Me.NPort.ReadOnly = True
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 47
        '
        'frmConsultaChequesTerceiros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 492)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.pnBusca)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.dgvFolhas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaChequesTerceiros"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheques de Terceiros"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel2.ResumeLayout(False)
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.pnBusca.ResumeLayout(False)
        Me.pnBusca.PerformLayout()
        CType(Me.dgvFolhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents optPortador As System.Windows.Forms.RadioButton
    Friend WithEvents optConta As System.Windows.Forms.RadioButton
    Friend WithEvents optAgencia As System.Windows.Forms.RadioButton
    Friend WithEvents optDoc As System.Windows.Forms.RadioButton
    Friend WithEvents optNBanco As System.Windows.Forms.RadioButton
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents pnBusca As Solar.Core.SolarPanel
    Friend WithEvents optValor As System.Windows.Forms.RadioButton
    Friend WithEvents optDest As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents optObs As System.Windows.Forms.RadioButton
    Friend WithEvents optEmitente As System.Windows.Forms.RadioButton
    Friend WithEvents dgvFolhas As System.Windows.Forms.DataGridView
    Friend WithEvents Doc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVenc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
