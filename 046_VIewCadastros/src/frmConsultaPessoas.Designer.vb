<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaPessoas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaPessoas))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.lstResultado = New System.Windows.Forms.ListBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.txtEnd_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.txtCid_ = New Solar.Core.SolarTextBox_()
        Me.SolarLabel22 = New Solar.Core.SolarLabel()
        Me.txtCCLifor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtFaxa = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.txtCelulara = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtFonea3 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.txtFonea2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.txtFonea = New Solar.Core.SolarTextBox_()
        Me.txtIE = New Solar.Core.SolarTextBox_()
        Me.txtRG2 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtCGCCPF = New Solar.Core.SolarTextBox_()
        Me.lblCPFCNPJ2 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.txtFant = New Solar.Core.SolarTextBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtNClifor = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.MetroPanel2 = New Solar.Core.SolarPanel()
        Me.MetroPanel8 = New Solar.Core.SolarPanel()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.MetroPanel7 = New Solar.Core.SolarPanel()
        Me.optCidade = New System.Windows.Forms.RadioButton()
        Me.optCelular = New System.Windows.Forms.RadioButton()
        Me.optFone2 = New System.Windows.Forms.RadioButton()
        Me.optFone1 = New System.Windows.Forms.RadioButton()
        Me.optCPF = New System.Windows.Forms.RadioButton()
        Me.optCodigo = New System.Windows.Forms.RadioButton()
        Me.optIE = New System.Windows.Forms.RadioButton()
        Me.optRG = New System.Windows.Forms.RadioButton()
        Me.optCNPJ = New System.Windows.Forms.RadioButton()
        Me.optApelido = New System.Windows.Forms.RadioButton()
        Me.optNome = New System.Windows.Forms.RadioButton()
        Me.MetroPanel6 = New Solar.Core.SolarPanel()
        Me.optBloq = New System.Windows.Forms.RadioButton()
        Me.optAtivos = New System.Windows.Forms.RadioButton()
        Me.optUso = New System.Windows.Forms.RadioButton()
        Me.MetroPanel5 = New Solar.Core.SolarPanel()
        Me.optDesabil = New System.Windows.Forms.RadioButton()
        Me.optHabil = New System.Windows.Forms.RadioButton()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.pnPessoa = New Solar.Core.SolarPanel()
        Me.MetroLabel1 = New Solar.Core.SolarLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.OPTtUDO = New System.Windows.Forms.RadioButton()
        Me.optFun = New System.Windows.Forms.RadioButton()
        Me.optFor = New System.Windows.Forms.RadioButton()
        Me.optCli = New System.Windows.Forms.RadioButton()
        Me.SolarPanel1.SuspendLayout()
        Me.MetroPanel2.SuspendLayout()
        Me.MetroPanel8.SuspendLayout()
        Me.MetroPanel7.SuspendLayout()
        Me.MetroPanel6.SuspendLayout()
        Me.MetroPanel5.SuspendLayout()
        Me.pnPessoa.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstResultado
        '
        Me.lstResultado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstResultado.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstResultado.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResultado.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lstResultado.FormattingEnabled = True
        Me.lstResultado.ItemHeight = 18
        Me.lstResultado.Location = New System.Drawing.Point(0, 145)
        Me.lstResultado.Name = "lstResultado"
        Me.lstResultado.Size = New System.Drawing.Size(1083, 288)
        Me.lstResultado.TabIndex = 77947
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1083, 633)
        Me.ShapeContainer1.TabIndex = 78009
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -20
        Me.LineShape1.X2 = 1117
        Me.LineShape1.Y1 = 434
        Me.LineShape1.Y2 = 434
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.Location = New System.Drawing.Point(33, 184)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(1020, 222)
        Me.lblMensagem.TabIndex = 77948
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ButtonFace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 735
        Me.LineShape2.X2 = 735
        Me.LineShape2.Y1 = 2
        Me.LineShape2.Y2 = 95
        '
        'txtEnd_
        '
        Me.txtEnd_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEnd_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEnd_.ArrowPersonalized = False
        Me.txtEnd_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtEnd_.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnd_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEnd_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnd_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEnd_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtEnd_.Location = New System.Drawing.Point(84, 510)
        Me.txtEnd_.MaxLength = 140
        Me.txtEnd_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtEnd_.MEUDecimais = 2
        Me.txtEnd_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEnd_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEnd_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtEnd_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtEnd_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtEnd_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtEnd_.Multiline = True
        Me.txtEnd_.Name = "txtEnd_"
        Me.txtEnd_.PassaFoco = Nothing
        Me.txtEnd_.Size = New System.Drawing.Size(992, 58)
        Me.txtEnd_.SizeHeight = 25
        Me.txtEnd_.TabIndex = 78006
        Me.txtEnd_.UF = Nothing
        Me.txtEnd_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtEnd_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtEnd_.WaterMarkText = ""
        '
        'SolarLabel1
        '
        Me.SolarLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(6, 512)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(72, 19)
        Me.SolarLabel1.TabIndex = 78007
        Me.SolarLabel1.Text = "Endereço :"
        '
        'txtCid_
        '
        Me.txtCid_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCid_.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCid_.ArrowPersonalized = False
        Me.txtCid_.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtCid_.BackColor = System.Drawing.SystemColors.Window
        Me.txtCid_.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCid_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCid_.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCid_.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCid_.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCid_.Location = New System.Drawing.Point(602, 480)
        Me.txtCid_.MaxLength = 140
        Me.txtCid_.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtCid_.MEUDecimais = 2
        Me.txtCid_.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCid_.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCid_.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCid_.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCid_.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCid_.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCid_.Name = "txtCid_"
        Me.txtCid_.PassaFoco = Nothing
        Me.txtCid_.Size = New System.Drawing.Size(474, 25)
        Me.txtCid_.SizeHeight = 25
        Me.txtCid_.TabIndex = 78004
        Me.txtCid_.UF = Nothing
        Me.txtCid_.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCid_.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtCid_.WaterMarkText = ""
        '
        'SolarLabel22
        '
        Me.SolarLabel22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel22.AutoSize = True
        Me.SolarLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel22.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel22.Location = New System.Drawing.Point(534, 483)
        Me.SolarLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel22.Name = "SolarLabel22"
        Me.SolarLabel22.Size = New System.Drawing.Size(62, 19)
        Me.SolarLabel22.TabIndex = 78005
        Me.SolarLabel22.Text = "Cidade : "
        '
        'txtCCLifor
        '
        Me.txtCCLifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCCLifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCLifor.ArrowPersonalized = False
        Me.txtCCLifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtCCLifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCLifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCLifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCLifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCLifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCLifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCCLifor.Location = New System.Drawing.Point(71, 448)
        Me.txtCCLifor.MaxLength = 14
        Me.txtCCLifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtCCLifor.MEUDecimais = 2
        Me.txtCCLifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCLifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCLifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCCLifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCLifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCCLifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCCLifor.Name = "txtCCLifor"
        Me.txtCCLifor.PassaFoco = Nothing
        Me.txtCCLifor.Size = New System.Drawing.Size(92, 25)
        Me.txtCCLifor.SizeHeight = 25
        Me.txtCCLifor.TabIndex = 78003
        Me.txtCCLifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCLifor.UF = Nothing
        Me.txtCCLifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCCLifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtCCLifor.WaterMarkText = ""
        '
        'SolarLabel13
        '
        Me.SolarLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(6, 450)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(64, 19)
        Me.SolarLabel13.TabIndex = 78002
        Me.SolarLabel13.Text = "Código : "
        '
        'SolarLabel7
        '
        Me.SolarLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(888, 576)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(36, 19)
        Me.SolarLabel7.TabIndex = 78001
        Me.SolarLabel7.Text = "Fax :"
        Me.SolarLabel7.Visible = False
        '
        'txtFaxa
        '
        Me.txtFaxa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFaxa.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFaxa.ArrowPersonalized = False
        Me.txtFaxa.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtFaxa.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxa.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFaxa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaxa.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFaxa.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFaxa.Location = New System.Drawing.Point(929, 574)
        Me.txtFaxa.MaxLength = 20
        Me.txtFaxa.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtFaxa.MEUDecimais = 2
        Me.txtFaxa.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFaxa.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFaxa.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFaxa.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFaxa.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFaxa.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFaxa.Name = "txtFaxa"
        Me.txtFaxa.PassaFoco = Nothing
        Me.txtFaxa.Size = New System.Drawing.Size(147, 25)
        Me.txtFaxa.SizeHeight = 25
        Me.txtFaxa.TabIndex = 77996
        Me.txtFaxa.UF = Nothing
        Me.txtFaxa.Visible = False
        Me.txtFaxa.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFaxa.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtFaxa.WaterMarkText = ""
        '
        'SolarLabel9
        '
        Me.SolarLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(672, 576)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel9.TabIndex = 78000
        Me.SolarLabel9.Text = "Celular :"
        Me.SolarLabel9.Visible = False
        '
        'txtCelulara
        '
        Me.txtCelulara.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCelulara.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCelulara.ArrowPersonalized = False
        Me.txtCelulara.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtCelulara.BackColor = System.Drawing.SystemColors.Window
        Me.txtCelulara.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCelulara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCelulara.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCelulara.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCelulara.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCelulara.Location = New System.Drawing.Point(732, 574)
        Me.txtCelulara.MaxLength = 20
        Me.txtCelulara.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtCelulara.MEUDecimais = 2
        Me.txtCelulara.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCelulara.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCelulara.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCelulara.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCelulara.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCelulara.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCelulara.Name = "txtCelulara"
        Me.txtCelulara.PassaFoco = Me.txtFaxa
        Me.txtCelulara.Size = New System.Drawing.Size(147, 25)
        Me.txtCelulara.SizeHeight = 25
        Me.txtCelulara.TabIndex = 77992
        Me.txtCelulara.UF = Nothing
        Me.txtCelulara.Visible = False
        Me.txtCelulara.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCelulara.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtCelulara.WaterMarkText = ""
        '
        'SolarLabel10
        '
        Me.SolarLabel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(445, 576)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel10.TabIndex = 77999
        Me.SolarLabel10.Text = "Fone 3 :"
        Me.SolarLabel10.Visible = False
        '
        'txtFonea3
        '
        Me.txtFonea3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea3.ArrowPersonalized = False
        Me.txtFonea3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtFonea3.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFonea3.Location = New System.Drawing.Point(505, 574)
        Me.txtFonea3.MaxLength = 20
        Me.txtFonea3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtFonea3.MEUDecimais = 2
        Me.txtFonea3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFonea3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFonea3.Name = "txtFonea3"
        Me.txtFonea3.PassaFoco = Me.txtCelulara
        Me.txtFonea3.Size = New System.Drawing.Size(157, 25)
        Me.txtFonea3.SizeHeight = 25
        Me.txtFonea3.TabIndex = 77995
        Me.txtFonea3.UF = Nothing
        Me.txtFonea3.Visible = False
        Me.txtFonea3.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtFonea3.WaterMarkText = ""
        '
        'SolarLabel11
        '
        Me.SolarLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(225, 576)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel11.TabIndex = 77998
        Me.SolarLabel11.Text = "Fone 2 :"
        Me.SolarLabel11.Visible = False
        '
        'txtFonea2
        '
        Me.txtFonea2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea2.ArrowPersonalized = False
        Me.txtFonea2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtFonea2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFonea2.Location = New System.Drawing.Point(289, 574)
        Me.txtFonea2.MaxLength = 20
        Me.txtFonea2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtFonea2.MEUDecimais = 2
        Me.txtFonea2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFonea2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFonea2.Name = "txtFonea2"
        Me.txtFonea2.PassaFoco = Me.txtFonea3
        Me.txtFonea2.Size = New System.Drawing.Size(150, 25)
        Me.txtFonea2.SizeHeight = 25
        Me.txtFonea2.TabIndex = 77994
        Me.txtFonea2.UF = Nothing
        Me.txtFonea2.Visible = False
        Me.txtFonea2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtFonea2.WaterMarkText = ""
        '
        'SolarLabel12
        '
        Me.SolarLabel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel12.AutoSize = True
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel12.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel12.Location = New System.Drawing.Point(7, 576)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(58, 19)
        Me.SolarLabel12.TabIndex = 77997
        Me.SolarLabel12.Text = "Fone 1 :"
        '
        'txtFonea
        '
        Me.txtFonea.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFonea.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFonea.ArrowPersonalized = False
        Me.txtFonea.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtFonea.BackColor = System.Drawing.SystemColors.Window
        Me.txtFonea.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFonea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFonea.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFonea.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFonea.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFonea.Location = New System.Drawing.Point(71, 574)
        Me.txtFonea.MaxLength = 20
        Me.txtFonea.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtFonea.MEUDecimais = 2
        Me.txtFonea.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFonea.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFonea.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFonea.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFonea.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFonea.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFonea.Name = "txtFonea"
        Me.txtFonea.PassaFoco = Me.txtFonea2
        Me.txtFonea.Size = New System.Drawing.Size(148, 25)
        Me.txtFonea.SizeHeight = 25
        Me.txtFonea.TabIndex = 77993
        Me.txtFonea.UF = Nothing
        Me.txtFonea.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFonea.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtFonea.WaterMarkText = ""
        '
        'txtIE
        '
        Me.txtIE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtIE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtIE.ArrowPersonalized = False
        Me.txtIE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtIE.BackColor = System.Drawing.SystemColors.Window
        Me.txtIE.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtIE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIE.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtIE.Location = New System.Drawing.Point(221, 479)
        Me.txtIE.MaxLength = 14
        Me.txtIE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtIE.MEUDecimais = 2
        Me.txtIE.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtIE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtIE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtIE.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtIE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtIE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.inteiro
        Me.txtIE.Name = "txtIE"
        Me.txtIE.PassaFoco = Nothing
        Me.txtIE.Size = New System.Drawing.Size(119, 25)
        Me.txtIE.SizeHeight = 25
        Me.txtIE.TabIndex = 77988
        Me.txtIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIE.UF = Nothing
        Me.txtIE.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtIE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtIE.WaterMarkText = ""
        '
        'txtRG2
        '
        Me.txtRG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRG2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRG2.ArrowPersonalized = False
        Me.txtRG2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtRG2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRG2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRG2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRG2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRG2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRG2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRG2.Location = New System.Drawing.Point(392, 479)
        Me.txtRG2.MaxLength = 14
        Me.txtRG2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtRG2.MEUDecimais = 2
        Me.txtRG2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRG2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRG2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRG2.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtRG2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtRG2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.inteiro
        Me.txtRG2.Name = "txtRG2"
        Me.txtRG2.PassaFoco = Nothing
        Me.txtRG2.Size = New System.Drawing.Size(134, 25)
        Me.txtRG2.SizeHeight = 25
        Me.txtRG2.TabIndex = 77987
        Me.txtRG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRG2.UF = Nothing
        Me.txtRG2.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRG2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtRG2.WaterMarkText = ""
        '
        'SolarLabel6
        '
        Me.SolarLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(346, 481)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel6.TabIndex = 77991
        Me.SolarLabel6.Text = "R.G. :"
        '
        'txtCGCCPF
        '
        Me.txtCGCCPF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCGCCPF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCGCCPF.ArrowPersonalized = False
        Me.txtCGCCPF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtCGCCPF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCGCCPF.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCGCCPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGCCPF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCGCCPF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGCCPF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCGCCPF.Location = New System.Drawing.Point(63, 479)
        Me.txtCGCCPF.MaxLength = 14
        Me.txtCGCCPF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtCGCCPF.MEUDecimais = 2
        Me.txtCGCCPF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCGCCPF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCGCCPF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCGCCPF.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCGCCPF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCGCCPF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtCGCCPF.Name = "txtCGCCPF"
        Me.txtCGCCPF.PassaFoco = Nothing
        Me.txtCGCCPF.Size = New System.Drawing.Size(113, 25)
        Me.txtCGCCPF.SizeHeight = 25
        Me.txtCGCCPF.TabIndex = 77986
        Me.txtCGCCPF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCGCCPF.UF = Nothing
        Me.txtCGCCPF.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCGCCPF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtCGCCPF.WaterMarkText = ""
        '
        'lblCPFCNPJ2
        '
        Me.lblCPFCNPJ2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPFCNPJ2.AutoSize = True
        Me.lblCPFCNPJ2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCPFCNPJ2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.lblCPFCNPJ2.ForeColor = System.Drawing.Color.Navy
        Me.lblCPFCNPJ2.Location = New System.Drawing.Point(6, 482)
        Me.lblCPFCNPJ2.Name = "lblCPFCNPJ2"
        Me.lblCPFCNPJ2.Size = New System.Drawing.Size(40, 19)
        Me.lblCPFCNPJ2.TabIndex = 77989
        Me.lblCPFCNPJ2.Text = "CPF :"
        '
        'SolarLabel8
        '
        Me.SolarLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(182, 482)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(33, 19)
        Me.SolarLabel8.TabIndex = 77990
        Me.SolarLabel8.Text = "I.E. :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(627, 450)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(66, 19)
        Me.SolarLabel4.TabIndex = 77985
        Me.SolarLabel4.Text = "Fantasia :"
        '
        'txtFant
        '
        Me.txtFant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFant.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFant.ArrowPersonalized = False
        Me.txtFant.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtFant.BackColor = System.Drawing.SystemColors.Window
        Me.txtFant.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFant.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFant.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFant.Location = New System.Drawing.Point(695, 448)
        Me.txtFant.MaxLength = 150
        Me.txtFant.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtFant.MEUDecimais = 2
        Me.txtFant.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFant.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFant.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFant.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtFant.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtFant.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtFant.Name = "txtFant"
        Me.txtFant.PassaFoco = Nothing
        Me.txtFant.Size = New System.Drawing.Size(381, 25)
        Me.txtFant.SizeHeight = 25
        Me.txtFant.TabIndex = 77983
        Me.txtFant.UF = Nothing
        Me.txtFant.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtFant.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtFant.WaterMarkText = ""
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(166, 450)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(53, 19)
        Me.SolarLabel5.TabIndex = 77984
        Me.SolarLabel5.Text = "Nome :"
        '
        'txtNClifor
        '
        Me.txtNClifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNClifor.ArrowPersonalized = False
        Me.txtNClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtNClifor.BackColor = System.Drawing.SystemColors.Window
        Me.txtNClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNClifor.Location = New System.Drawing.Point(221, 448)
        Me.txtNClifor.MaxLength = 150
        Me.txtNClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoBloqueiar
        Me.txtNClifor.MEUDecimais = 2
        Me.txtNClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNClifor.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtNClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNClifor.Name = "txtNClifor"
        Me.txtNClifor.PassaFoco = Nothing
        Me.txtNClifor.Size = New System.Drawing.Size(400, 25)
        Me.txtNClifor.SizeHeight = 25
        Me.txtNClifor.TabIndex = 77982
        Me.txtNClifor.UF = Nothing
        Me.txtNClifor.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtNClifor.WaterMarkText = ""
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 605)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1083, 28)
        Me.SolarPanel1.TabIndex = 77946
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(734, 7)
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
        'MetroPanel2
        '
        Me.MetroPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel2.BackColor = System.Drawing.Color.White
        Me.MetroPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel2.Controls.Add(Me.MetroPanel8)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel7)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel6)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel5)
        Me.MetroPanel2.Controls.Add(Me.pnPessoa)
        Me.MetroPanel2.Controls.Add(Me.MetroLabel1)
        Me.MetroPanel2.Controls.Add(Me.PictureBox2)
        Me.MetroPanel2.Controls.Add(Me.ShapeContainer2)
        Me.MetroPanel2.Location = New System.Drawing.Point(0, 43)
        Me.MetroPanel2.Name = "MetroPanel2"
        Me.MetroPanel2.Size = New System.Drawing.Size(1083, 100)
        Me.MetroPanel2.TabIndex = 77945
        '
        'MetroPanel8
        '
        Me.MetroPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel8.BackColor = System.Drawing.Color.White
        Me.MetroPanel8.Controls.Add(Me.txtParametro)
        Me.MetroPanel8.Location = New System.Drawing.Point(737, -2)
        Me.MetroPanel8.Name = "MetroPanel8"
        Me.MetroPanel8.Size = New System.Drawing.Size(341, 95)
        Me.MetroPanel8.TabIndex = 28
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Oculta
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtParametro.Location = New System.Drawing.Point(5, 37)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloq_Char_Numero
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(327, 25)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 10
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UsarWaterMark
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'MetroPanel7
        '
        Me.MetroPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel7.BackColor = System.Drawing.Color.White
        Me.MetroPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MetroPanel7.Controls.Add(Me.optCidade)
        Me.MetroPanel7.Controls.Add(Me.optCelular)
        Me.MetroPanel7.Controls.Add(Me.optFone2)
        Me.MetroPanel7.Controls.Add(Me.optFone1)
        Me.MetroPanel7.Controls.Add(Me.optCPF)
        Me.MetroPanel7.Controls.Add(Me.optCodigo)
        Me.MetroPanel7.Controls.Add(Me.optIE)
        Me.MetroPanel7.Controls.Add(Me.optRG)
        Me.MetroPanel7.Controls.Add(Me.optCNPJ)
        Me.MetroPanel7.Controls.Add(Me.optApelido)
        Me.MetroPanel7.Controls.Add(Me.optNome)
        Me.MetroPanel7.Location = New System.Drawing.Point(448, 21)
        Me.MetroPanel7.Name = "MetroPanel7"
        Me.MetroPanel7.Size = New System.Drawing.Size(283, 72)
        Me.MetroPanel7.TabIndex = 27
        '
        'optCidade
        '
        Me.optCidade.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCidade.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCidade.Location = New System.Drawing.Point(193, 24)
        Me.optCidade.Name = "optCidade"
        Me.optCidade.Size = New System.Drawing.Size(65, 20)
        Me.optCidade.TabIndex = 10
        Me.optCidade.Text = "Cidade"
        '
        'optCelular
        '
        Me.optCelular.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCelular.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCelular.Location = New System.Drawing.Point(193, 3)
        Me.optCelular.Name = "optCelular"
        Me.optCelular.Size = New System.Drawing.Size(65, 20)
        Me.optCelular.TabIndex = 8
        Me.optCelular.Text = "Celular"
        '
        'optFone2
        '
        Me.optFone2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFone2.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFone2.Location = New System.Drawing.Point(129, 24)
        Me.optFone2.Name = "optFone2"
        Me.optFone2.Size = New System.Drawing.Size(66, 20)
        Me.optFone2.TabIndex = 7
        Me.optFone2.Text = "Fone 2"
        '
        'optFone1
        '
        Me.optFone1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFone1.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFone1.Location = New System.Drawing.Point(129, 3)
        Me.optFone1.Name = "optFone1"
        Me.optFone1.Size = New System.Drawing.Size(66, 20)
        Me.optFone1.TabIndex = 6
        Me.optFone1.Text = "Fone 1"
        '
        'optCPF
        '
        Me.optCPF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCPF.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCPF.Location = New System.Drawing.Point(130, 45)
        Me.optCPF.Name = "optCPF"
        Me.optCPF.Size = New System.Drawing.Size(53, 20)
        Me.optCPF.TabIndex = 2
        Me.optCPF.Text = "CPF"
        '
        'optCodigo
        '
        Me.optCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCodigo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCodigo.Location = New System.Drawing.Point(4, 45)
        Me.optCodigo.Name = "optCodigo"
        Me.optCodigo.Size = New System.Drawing.Size(66, 20)
        Me.optCodigo.TabIndex = 9
        Me.optCodigo.Text = "Código"
        '
        'optIE
        '
        Me.optIE.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optIE.ForeColor = System.Drawing.Color.SteelBlue
        Me.optIE.Location = New System.Drawing.Point(72, 24)
        Me.optIE.Name = "optIE"
        Me.optIE.Size = New System.Drawing.Size(46, 20)
        Me.optIE.TabIndex = 4
        Me.optIE.Text = "I.E"
        '
        'optRG
        '
        Me.optRG.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRG.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRG.Location = New System.Drawing.Point(72, 3)
        Me.optRG.Name = "optRG"
        Me.optRG.Size = New System.Drawing.Size(52, 20)
        Me.optRG.TabIndex = 3
        Me.optRG.Text = "R.G"
        '
        'optCNPJ
        '
        Me.optCNPJ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCNPJ.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCNPJ.Location = New System.Drawing.Point(72, 45)
        Me.optCNPJ.Name = "optCNPJ"
        Me.optCNPJ.Size = New System.Drawing.Size(60, 20)
        Me.optCNPJ.TabIndex = 5
        Me.optCNPJ.Text = "CNPJ"
        '
        'optApelido
        '
        Me.optApelido.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optApelido.ForeColor = System.Drawing.Color.SteelBlue
        Me.optApelido.Location = New System.Drawing.Point(4, 24)
        Me.optApelido.Name = "optApelido"
        Me.optApelido.Size = New System.Drawing.Size(68, 20)
        Me.optApelido.TabIndex = 1
        Me.optApelido.Text = "Apelido"
        '
        'optNome
        '
        Me.optNome.Checked = True
        Me.optNome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNome.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNome.Location = New System.Drawing.Point(4, 3)
        Me.optNome.Name = "optNome"
        Me.optNome.Size = New System.Drawing.Size(61, 20)
        Me.optNome.TabIndex = 0
        Me.optNome.TabStop = True
        Me.optNome.Text = "Nome"
        '
        'MetroPanel6
        '
        Me.MetroPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel6.BackColor = System.Drawing.Color.White
        Me.MetroPanel6.Controls.Add(Me.optBloq)
        Me.MetroPanel6.Controls.Add(Me.optAtivos)
        Me.MetroPanel6.Controls.Add(Me.optUso)
        Me.MetroPanel6.Location = New System.Drawing.Point(336, 21)
        Me.MetroPanel6.Name = "MetroPanel6"
        Me.MetroPanel6.Size = New System.Drawing.Size(106, 72)
        Me.MetroPanel6.TabIndex = 26
        '
        'optBloq
        '
        Me.optBloq.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloq.ForeColor = System.Drawing.Color.SteelBlue
        Me.optBloq.Location = New System.Drawing.Point(3, 45)
        Me.optBloq.Name = "optBloq"
        Me.optBloq.Size = New System.Drawing.Size(89, 20)
        Me.optBloq.TabIndex = 2
        Me.optBloq.Text = "Bloqueados"
        '
        'optAtivos
        '
        Me.optAtivos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAtivos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAtivos.Location = New System.Drawing.Point(3, 24)
        Me.optAtivos.Name = "optAtivos"
        Me.optAtivos.Size = New System.Drawing.Size(62, 20)
        Me.optAtivos.TabIndex = 1
        Me.optAtivos.Text = "Ativos"
        '
        'optUso
        '
        Me.optUso.Checked = True
        Me.optUso.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optUso.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUso.Location = New System.Drawing.Point(3, 3)
        Me.optUso.Name = "optUso"
        Me.optUso.Size = New System.Drawing.Size(63, 20)
        Me.optUso.TabIndex = 0
        Me.optUso.TabStop = True
        Me.optUso.Text = "Todos"
        '
        'MetroPanel5
        '
        Me.MetroPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel5.BackColor = System.Drawing.Color.White
        Me.MetroPanel5.Controls.Add(Me.optDesabil)
        Me.MetroPanel5.Controls.Add(Me.optHabil)
        Me.MetroPanel5.Controls.Add(Me.optTodos)
        Me.MetroPanel5.Location = New System.Drawing.Point(224, 21)
        Me.MetroPanel5.Name = "MetroPanel5"
        Me.MetroPanel5.Size = New System.Drawing.Size(106, 72)
        Me.MetroPanel5.TabIndex = 25
        '
        'optDesabil
        '
        Me.optDesabil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDesabil.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDesabil.Location = New System.Drawing.Point(3, 45)
        Me.optDesabil.Name = "optDesabil"
        Me.optDesabil.Size = New System.Drawing.Size(96, 20)
        Me.optDesabil.TabIndex = 2
        Me.optDesabil.Text = "Desabilitados"
        '
        'optHabil
        '
        Me.optHabil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabil.ForeColor = System.Drawing.Color.SteelBlue
        Me.optHabil.Location = New System.Drawing.Point(3, 24)
        Me.optHabil.Name = "optHabil"
        Me.optHabil.Size = New System.Drawing.Size(85, 20)
        Me.optHabil.TabIndex = 1
        Me.optHabil.Text = "Habilitados"
        '
        'optTodos
        '
        Me.optTodos.Checked = True
        Me.optTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTodos.Location = New System.Drawing.Point(3, 3)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(63, 20)
        Me.optTodos.TabIndex = 0
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        '
        'pnPessoa
        '
        Me.pnPessoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnPessoa.BackColor = System.Drawing.Color.White
        Me.pnPessoa.Controls.Add(Me.OPTtUDO)
        Me.pnPessoa.Controls.Add(Me.optFun)
        Me.pnPessoa.Controls.Add(Me.optFor)
        Me.pnPessoa.Controls.Add(Me.optCli)
        Me.pnPessoa.Location = New System.Drawing.Point(109, 21)
        Me.pnPessoa.Name = "pnPessoa"
        Me.pnPessoa.Size = New System.Drawing.Size(109, 72)
        Me.pnPessoa.TabIndex = 22
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Middle
        Me.MetroLabel1.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel1.Location = New System.Drawing.Point(104, 3)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(550, 19)
        Me.MetroLabel1.TabIndex = 20
        Me.MetroLabel1.Text = "Escolha entre os Filtros disponíveis para Localizar o Cadastro que Procura.     F8" & _
    " TROCAR"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 93)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1081, 98)
        Me.ShapeContainer2.TabIndex = 29
        Me.ShapeContainer2.TabStop = False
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1083, 42)
        Me.SolarBarraMenu.TabIndex = 77944
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(47, 0)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(735, 40)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Consulta Pessoas Clientes / Fornecedores e Funcionários"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1017, 0)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(59, 40)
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
        Me.NsControlButton2.Location = New System.Drawing.Point(9, 12)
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
        Me.NsControlButton1.Location = New System.Drawing.Point(33, 12)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78130
        Me.NsControlButton1.UseVisualStyleBackColor = False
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
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1079, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 563)
        Me.lblRight.TabIndex = 78177
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 563)
        Me.lblLeft.TabIndex = 78178
        '
        'OPTtUDO
        '
        Me.OPTtUDO.Checked = True
        Me.OPTtUDO.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OPTtUDO.ForeColor = System.Drawing.Color.SteelBlue
        Me.OPTtUDO.Location = New System.Drawing.Point(2, 4)
        Me.OPTtUDO.Name = "OPTtUDO"
        Me.OPTtUDO.Size = New System.Drawing.Size(97, 18)
        Me.OPTtUDO.TabIndex = 7
        Me.OPTtUDO.TabStop = True
        Me.OPTtUDO.Text = "Todos"
        '
        'optFun
        '
        Me.optFun.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFun.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFun.Location = New System.Drawing.Point(2, 52)
        Me.optFun.Name = "optFun"
        Me.optFun.Size = New System.Drawing.Size(92, 18)
        Me.optFun.TabIndex = 6
        Me.optFun.Text = "Funcionários"
        '
        'optFor
        '
        Me.optFor.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optFor.ForeColor = System.Drawing.Color.SteelBlue
        Me.optFor.Location = New System.Drawing.Point(2, 36)
        Me.optFor.Name = "optFor"
        Me.optFor.Size = New System.Drawing.Size(97, 18)
        Me.optFor.TabIndex = 5
        Me.optFor.Text = "Fornecedores"
        '
        'optCli
        '
        Me.optCli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optCli.ForeColor = System.Drawing.Color.SteelBlue
        Me.optCli.Location = New System.Drawing.Point(2, 21)
        Me.optCli.Name = "optCli"
        Me.optCli.Size = New System.Drawing.Size(97, 17)
        Me.optCli.TabIndex = 4
        Me.optCli.Text = "Clientes"
        '
        'frmConsultaPessoas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1083, 633)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.txtEnd_)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.txtCid_)
        Me.Controls.Add(Me.SolarLabel22)
        Me.Controls.Add(Me.txtCCLifor)
        Me.Controls.Add(Me.SolarLabel13)
        Me.Controls.Add(Me.SolarLabel7)
        Me.Controls.Add(Me.txtFaxa)
        Me.Controls.Add(Me.SolarLabel9)
        Me.Controls.Add(Me.txtCelulara)
        Me.Controls.Add(Me.SolarLabel10)
        Me.Controls.Add(Me.txtFonea3)
        Me.Controls.Add(Me.SolarLabel11)
        Me.Controls.Add(Me.txtFonea2)
        Me.Controls.Add(Me.SolarLabel12)
        Me.Controls.Add(Me.txtFonea)
        Me.Controls.Add(Me.txtIE)
        Me.Controls.Add(Me.txtRG2)
        Me.Controls.Add(Me.SolarLabel6)
        Me.Controls.Add(Me.txtCGCCPF)
        Me.Controls.Add(Me.lblCPFCNPJ2)
        Me.Controls.Add(Me.SolarLabel8)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.txtFant)
        Me.Controls.Add(Me.SolarLabel5)
        Me.Controls.Add(Me.txtNClifor)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.lstResultado)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.MetroPanel2)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConsultaPessoas"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Pessoas "
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.MetroPanel2.ResumeLayout(False)
        Me.MetroPanel2.PerformLayout()
        Me.MetroPanel8.ResumeLayout(False)
        Me.MetroPanel8.PerformLayout()
        Me.MetroPanel7.ResumeLayout(False)
        Me.MetroPanel6.ResumeLayout(False)
        Me.MetroPanel5.ResumeLayout(False)
        Me.pnPessoa.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MetroPanel2 As Solar.Core.SolarPanel
    Friend WithEvents MetroPanel8 As Solar.Core.SolarPanel
    Private WithEvents txtParametro As Solar.Core.SolarTextBox_
    Friend WithEvents MetroPanel7 As Solar.Core.SolarPanel
    Friend WithEvents optCodigo As System.Windows.Forms.RadioButton
    Friend WithEvents optCelular As System.Windows.Forms.RadioButton
    Friend WithEvents optFone2 As System.Windows.Forms.RadioButton
    Friend WithEvents optFone1 As System.Windows.Forms.RadioButton
    Friend WithEvents optIE As System.Windows.Forms.RadioButton
    Friend WithEvents optRG As System.Windows.Forms.RadioButton
    Friend WithEvents optCNPJ As System.Windows.Forms.RadioButton
    Friend WithEvents optCPF As System.Windows.Forms.RadioButton
    Friend WithEvents optApelido As System.Windows.Forms.RadioButton
    Friend WithEvents optNome As System.Windows.Forms.RadioButton
    Friend WithEvents MetroPanel6 As Solar.Core.SolarPanel
    Friend WithEvents optBloq As System.Windows.Forms.RadioButton
    Friend WithEvents optAtivos As System.Windows.Forms.RadioButton
    Friend WithEvents optUso As System.Windows.Forms.RadioButton
    Friend WithEvents MetroPanel5 As Solar.Core.SolarPanel
    Friend WithEvents optDesabil As System.Windows.Forms.RadioButton
    Friend WithEvents optHabil As System.Windows.Forms.RadioButton
    Friend WithEvents optTodos As System.Windows.Forms.RadioButton
    Friend WithEvents pnPessoa As Solar.Core.SolarPanel
    Private WithEvents MetroLabel1 As Solar.Core.SolarLabel
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lstResultado As System.Windows.Forms.ListBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents lblMensagem As System.Windows.Forms.Button
    Public WithEvents txtCCLifor As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel7 As Solar.Core.SolarLabel
    Private WithEvents txtFaxa As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel9 As Solar.Core.SolarLabel
    Private WithEvents txtCelulara As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel10 As Solar.Core.SolarLabel
    Private WithEvents txtFonea3 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Private WithEvents txtFonea2 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel12 As Solar.Core.SolarLabel
    Private WithEvents txtFonea As Solar.Core.SolarTextBox_
    Public WithEvents txtIE As Solar.Core.SolarTextBox_
    Public WithEvents txtRG2 As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel6 As Solar.Core.SolarLabel
    Public WithEvents txtCGCCPF As Solar.Core.SolarTextBox_
    Private WithEvents lblCPFCNPJ2 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel8 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtFant As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtNClifor As Solar.Core.SolarTextBox_
    Public WithEvents txtCid_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel22 As Solar.Core.SolarLabel
    Public WithEvents txtEnd_ As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents optCidade As System.Windows.Forms.RadioButton
    Friend WithEvents OPTtUDO As System.Windows.Forms.RadioButton
    Friend WithEvents optFun As System.Windows.Forms.RadioButton
    Friend WithEvents optFor As System.Windows.Forms.RadioButton
    Friend WithEvents optCli As System.Windows.Forms.RadioButton
End Class
