<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportCustom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportCustom))
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnRelCompras = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optEntradaCliente = New System.Windows.Forms.RadioButton()
        Me.optEntradaProduto = New System.Windows.Forms.RadioButton()
        Me.optVendaCliente = New System.Windows.Forms.RadioButton()
        Me.optSaidaProduto = New System.Windows.Forms.RadioButton()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.ttCProd = New Solar.Core.SolarTextBox_()
        Me.dtIniChuva = New Solar.Core.SolarDataPicker_()
        Me.dtFimChuva = New Solar.Core.SolarDataPicker_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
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
        Me.lblRight.Location = New System.Drawing.Point(667, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 288)
        Me.lblRight.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 288)
        Me.lblLeft.TabIndex = 78182
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(15, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 78303
        Me.Label15.Text = "Entre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(13, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 29)
        Me.Label1.TabIndex = 78304
        Me.Label1.Text = "Parâmetros"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.baseline_shopping_bag_white_24dp
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(395, 219)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(254, 47)
        Me.Button1.TabIndex = 78309
        Me.Button1.Text = "Relatório de Entradas"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnRelCompras
        '
        Me.btnRelCompras.AutoSize = True
        Me.btnRelCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCompras.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelCompras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelCompras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCompras.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCompras.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCompras.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelCompras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelCompras.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelCompras.ForeColor = System.Drawing.Color.White
        Me.btnRelCompras.Image = My.Resources.Resources.baseline_receipt_white_24dp
        Me.btnRelCompras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelCompras.Location = New System.Drawing.Point(395, 272)
        Me.btnRelCompras.Name = "btnRelCompras"
        Me.btnRelCompras.Size = New System.Drawing.Size(254, 47)
        Me.btnRelCompras.TabIndex = 78184
        Me.btnRelCompras.Text = "Relatório de Saídas"
        Me.btnRelCompras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRelCompras.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optEntradaCliente)
        Me.GroupBox1.Controls.Add(Me.optEntradaProduto)
        Me.GroupBox1.Controls.Add(Me.optVendaCliente)
        Me.GroupBox1.Controls.Add(Me.optSaidaProduto)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(337, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 80)
        Me.GroupBox1.TabIndex = 78310
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quero um relatório que mostre."
        '
        'optEntradaCliente
        '
        Me.optEntradaCliente.AutoSize = True
        Me.optEntradaCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEntradaCliente.Location = New System.Drawing.Point(129, 42)
        Me.optEntradaCliente.Name = "optEntradaCliente"
        Me.optEntradaCliente.Size = New System.Drawing.Size(125, 17)
        Me.optEntradaCliente.TabIndex = 3
        Me.optEntradaCliente.Text = "Entradas por Clientes"
        Me.optEntradaCliente.UseVisualStyleBackColor = True
        '
        'optEntradaProduto
        '
        Me.optEntradaProduto.AutoSize = True
        Me.optEntradaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEntradaProduto.Location = New System.Drawing.Point(6, 42)
        Me.optEntradaProduto.Name = "optEntradaProduto"
        Me.optEntradaProduto.Size = New System.Drawing.Size(125, 17)
        Me.optEntradaProduto.TabIndex = 2
        Me.optEntradaProduto.Text = "Entradas por Produto"
        Me.optEntradaProduto.UseVisualStyleBackColor = True
        '
        'optVendaCliente
        '
        Me.optVendaCliente.AutoSize = True
        Me.optVendaCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVendaCliente.Location = New System.Drawing.Point(129, 19)
        Me.optVendaCliente.Name = "optVendaCliente"
        Me.optVendaCliente.Size = New System.Drawing.Size(117, 17)
        Me.optVendaCliente.TabIndex = 1
        Me.optVendaCliente.Text = "Saídas por Clientes"
        Me.optVendaCliente.UseVisualStyleBackColor = True
        '
        'optSaidaProduto
        '
        Me.optSaidaProduto.AutoSize = True
        Me.optSaidaProduto.Checked = True
        Me.optSaidaProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSaidaProduto.Location = New System.Drawing.Point(6, 19)
        Me.optSaidaProduto.Name = "optSaidaProduto"
        Me.optSaidaProduto.Size = New System.Drawing.Size(117, 17)
        Me.optSaidaProduto.TabIndex = 0
        Me.optSaidaProduto.TabStop = True
        Me.optSaidaProduto.Text = "Saídas por Produto"
        Me.optSaidaProduto.UseVisualStyleBackColor = True
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(332, 142)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(131, 19)
        Me.SolarLabel2.TabIndex = 78308
        Me.SolarLabel2.Text = "Pesquise um Cliente"
        '
        'txtCClifor
        '
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCClifor.Location = New System.Drawing.Point(337, 164)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.AlfaNumerico
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(312, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 78307
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ENABLED
        Me.txtCClifor.WaterMarkText = "Escolha um Cliente"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(13, 142)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(146, 19)
        Me.SolarLabel1.TabIndex = 78306
        Me.SolarLabel1.Text = "Pesquise por Produtos"
        '
        'ttCProd
        '
        Me.ttCProd.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.ttCProd.ArrowPersonalized = False
        Me.ttCProd.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Normal
        Me.ttCProd.BackColor = System.Drawing.Color.Snow
        Me.ttCProd.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ttCProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ttCProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ttCProd.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ttCProd.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.ttCProd.Location = New System.Drawing.Point(18, 164)
        Me.ttCProd.MaxLength = 888888
        Me.ttCProd.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIM
        Me.ttCProd.MEUDecimais = 2
        Me.ttCProd.MEUFocusColor = System.Drawing.Color.Gold
        Me.ttCProd.MEULostFocusColor = System.Drawing.Color.White
        Me.ttCProd.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.ttCProd.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.ttCProd.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.ttCProd.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.AlfaNumerico
        Me.ttCProd.Name = "ttCProd"
        Me.ttCProd.PassaFoco = Nothing
        Me.ttCProd.Size = New System.Drawing.Size(312, 25)
        Me.ttCProd.SizeHeight = 25
        Me.ttCProd.TabIndex = 78305
        Me.ttCProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ttCProd.UF = Nothing
        Me.ttCProd.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ttCProd.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ENABLED
        Me.ttCProd.WaterMarkText = "Escolha um Produto"
        '
        'dtIniChuva
        '
        Me.dtIniChuva.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIniChuva.ArrowPersonalized = False
        Me.dtIniChuva.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtIniChuva.BackColor = System.Drawing.Color.White
        Me.dtIniChuva.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIniChuva.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIniChuva.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtIniChuva.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIniChuva.Location = New System.Drawing.Point(18, 90)
        Me.dtIniChuva.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIniChuva.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIniChuva.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIniChuva.Name = "dtIniChuva"
        Me.dtIniChuva.Size = New System.Drawing.Size(117, 25)
        Me.dtIniChuva.SizeHeight = 25
        Me.dtIniChuva.TabIndex = 78185
        Me.dtIniChuva.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtIniChuva.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIniChuva.WaterMarkText = "Opcional"
        '
        'dtFimChuva
        '
        Me.dtFimChuva.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFimChuva.ArrowPersonalized = False
        Me.dtFimChuva.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Normal
        Me.dtFimChuva.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFimChuva.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFimChuva.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFimChuva.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFimChuva.Location = New System.Drawing.Point(141, 90)
        Me.dtFimChuva.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFimChuva.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFimChuva.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFimChuva.Name = "dtFimChuva"
        Me.dtFimChuva.Size = New System.Drawing.Size(117, 25)
        Me.dtFimChuva.SizeHeight = 25
        Me.dtFimChuva.TabIndex = 78186
        Me.dtFimChuva.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFimChuva.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFimChuva.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 330)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(671, 28)
        Me.SolarPanel1.TabIndex = 78181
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(671, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(432, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Relatórios Customizados"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(614, 9)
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco1
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78136
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.baseline_dashboard_customize_white_36dp2
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmReportCustom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(671, 358)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtCClifor)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.ttCProd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.dtIniChuva)
        Me.Controls.Add(Me.dtFimChuva)
        Me.Controls.Add(Me.btnRelCompras)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportCustom"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatórios Customizados"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblRight As Label
    Friend WithEvents lblLeft As Label
    Public WithEvents SolarPanel1 As Core.SolarPanel
    Private WithEvents lblVersao As Label
    Public WithEvents SolarBarraMenu As Core.SolarPanel
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As Core.SolarPanel
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Public WithEvents PictureBox1 As PictureBox
    Private WithEvents btnRelCompras As Button
    Friend WithEvents dtIniChuva As Core.SolarDataPicker_
    Friend WithEvents dtFimChuva As Core.SolarDataPicker_
    Friend WithEvents Label15 As Label
    Friend WithEvents Label1 As Label
    Private WithEvents SolarLabel1 As Core.SolarLabel
    Public WithEvents ttCProd As Core.SolarTextBox_
    Private WithEvents SolarLabel2 As Core.SolarLabel
    Public WithEvents txtCClifor As Core.SolarTextBox_
    Private WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents optEntradaCliente As RadioButton
    Friend WithEvents optEntradaProduto As RadioButton
    Friend WithEvents optVendaCliente As RadioButton
    Friend WithEvents optSaidaProduto As RadioButton
End Class
