<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametroInvent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametroInvent))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optFisico = New System.Windows.Forms.RadioButton()
        Me.optFiscal = New System.Windows.Forms.RadioButton()
        Me.optFabrica = New System.Windows.Forms.RadioButton()
        Me.optVenda = New System.Windows.Forms.RadioButton()
        Me.optAmbos = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.txtLocal2 = New Solar.Core.SolarTextBox_()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.txtLocal = New Solar.Core.SolarTextBox_()
        Me.txtCSec = New Solar.Core.SolarTextBox_()
        Me.txtCSub = New Solar.Core.SolarTextBox_()
        Me.txtCGru = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.optLocalN = New System.Windows.Forms.RadioButton()
        Me.optLocalS = New System.Windows.Forms.RadioButton()
        Me.optOmitirValor = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtIni = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarLabel25 = New Solar.Core.SolarLabel()
        Me.SolarLabel24 = New Solar.Core.SolarLabel()
        Me.MetroLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label4.Location = New System.Drawing.Point(594, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(4, 339)
        Me.Label4.TabIndex = 78183
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 339)
        Me.lblLeft.TabIndex = 78182
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(443, 77)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(142, 74)
        Me.NsGroupBox2.TabIndex = 78202
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Location = New System.Drawing.Point(83, 48)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(58, 16)
        Me.optVerN.TabIndex = 10
        Me.optVerN.Text = "Não"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Location = New System.Drawing.Point(21, 48)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(58, 16)
        Me.optVerS.TabIndex = 9
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'optFisico
        '
        Me.optFisico.AutoSize = True
        Me.optFisico.ForeColor = System.Drawing.Color.Red
        Me.optFisico.Location = New System.Drawing.Point(3, 26)
        Me.optFisico.Name = "optFisico"
        Me.optFisico.Size = New System.Drawing.Size(79, 17)
        Me.optFisico.TabIndex = 4
        Me.optFisico.Text = "Usar Físico"
        Me.ToolTip1.SetToolTip(Me.optFisico, "Considerar estoque Físico para Geração do Arquivo")
        Me.optFisico.UseVisualStyleBackColor = True
        '
        'optFiscal
        '
        Me.optFiscal.AutoSize = True
        Me.optFiscal.Checked = True
        Me.optFiscal.ForeColor = System.Drawing.Color.Red
        Me.optFiscal.Location = New System.Drawing.Point(3, 3)
        Me.optFiscal.Name = "optFiscal"
        Me.optFiscal.Size = New System.Drawing.Size(77, 17)
        Me.optFiscal.TabIndex = 3
        Me.optFiscal.TabStop = True
        Me.optFiscal.Text = "Usar Fiscal"
        Me.ToolTip1.SetToolTip(Me.optFiscal, "Considerar estoque Fiscal para Geração do Arquivo")
        Me.optFiscal.UseVisualStyleBackColor = True
        '
        'optFabrica
        '
        Me.optFabrica.AutoSize = True
        Me.optFabrica.Checked = True
        Me.optFabrica.ForeColor = System.Drawing.Color.Red
        Me.optFabrica.Location = New System.Drawing.Point(3, 26)
        Me.optFabrica.Name = "optFabrica"
        Me.optFabrica.Size = New System.Drawing.Size(60, 17)
        Me.optFabrica.TabIndex = 6
        Me.optFabrica.TabStop = True
        Me.optFabrica.Text = "Fábrica"
        Me.ToolTip1.SetToolTip(Me.optFabrica, "Considerar Preço de Compra no Inventário")
        Me.optFabrica.UseVisualStyleBackColor = True
        '
        'optVenda
        '
        Me.optVenda.AutoSize = True
        Me.optVenda.ForeColor = System.Drawing.Color.Red
        Me.optVenda.Location = New System.Drawing.Point(3, 3)
        Me.optVenda.Name = "optVenda"
        Me.optVenda.Size = New System.Drawing.Size(56, 17)
        Me.optVenda.TabIndex = 5
        Me.optVenda.Text = "Venda"
        Me.ToolTip1.SetToolTip(Me.optVenda, "Considerar Preço de Venda à Prazo no Inventário")
        Me.optVenda.UseVisualStyleBackColor = True
        '
        'optAmbos
        '
        Me.optAmbos.AutoSize = True
        Me.optAmbos.ForeColor = System.Drawing.Color.Red
        Me.optAmbos.Location = New System.Drawing.Point(15, 151)
        Me.optAmbos.Name = "optAmbos"
        Me.optAmbos.Size = New System.Drawing.Size(61, 17)
        Me.optAmbos.TabIndex = 5
        Me.optAmbos.Text = "Ambos*"
        Me.ToolTip1.SetToolTip(Me.optAmbos, "Ambos.. apenas para imprimir os dois valores no relatório.")
        Me.optAmbos.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.Red
        Me.RadioButton3.Location = New System.Drawing.Point(74, 153)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 78439
        Me.RadioButton3.TabStop = True
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "Não imprimir ambos")
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'txtLocal2
        '
        Me.txtLocal2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal2.ArrowPersonalized = False
        Me.txtLocal2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Light
        Me.txtLocal2.BackColor = System.Drawing.Color.Snow
        Me.txtLocal2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLocal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtLocal2.Location = New System.Drawing.Point(251, 350)
        Me.txtLocal2.MaxLength = 88888
        Me.txtLocal2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoAceitaNada
        Me.txtLocal2.MEUDecimais = 2
        Me.txtLocal2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtLocal2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLocal2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLocal2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_Sem_Caixa_Alta_Maiuscula
        Me.txtLocal2.Name = "txtLocal2"
        Me.txtLocal2.PassaFoco = Me.btnImprimir
        Me.txtLocal2.Size = New System.Drawing.Size(195, 25)
        Me.txtLocal2.SizeHeight = 25
        Me.txtLocal2.TabIndex = 78438
        Me.txtLocal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLocal2, "Defina em qual Grupo que se encontra seu produto/Serviço . " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : GUARDA ROUPAS...")
        Me.txtLocal2.UF = Nothing
        Me.txtLocal2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtLocal2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForaquandoFocus
        Me.txtLocal2.WaterMarkText = "INFORME O PARÂMETRO"
        '
        'btnImprimir
        '
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnImprimir.Location = New System.Drawing.Point(321, 80)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 71)
        Me.btnImprimir.TabIndex = 0
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'txtLocal
        '
        Me.txtLocal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtLocal.ArrowPersonalized = False
        Me.txtLocal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Light
        Me.txtLocal.BackColor = System.Drawing.Color.Snow
        Me.txtLocal.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLocal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtLocal.Location = New System.Drawing.Point(16, 350)
        Me.txtLocal.MaxLength = 88888
        Me.txtLocal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoAceitaNada
        Me.txtLocal.MEUDecimais = 2
        Me.txtLocal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtLocal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtLocal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtLocal.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtLocal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtLocal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto_Sem_Caixa_Alta_Maiuscula
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.PassaFoco = Me.btnImprimir
        Me.txtLocal.Size = New System.Drawing.Size(195, 25)
        Me.txtLocal.SizeHeight = 25
        Me.txtLocal.TabIndex = 78435
        Me.txtLocal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLocal, "Defina em qual Grupo que se encontra seu produto/Serviço . " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : GUARDA ROUPAS...")
        Me.txtLocal.UF = Nothing
        Me.txtLocal.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtLocal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForaquandoFocus
        Me.txtLocal.WaterMarkText = "INFORME O PARÂMETRO"
        '
        'txtCSec
        '
        Me.txtCSec.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSec.ArrowPersonalized = False
        Me.txtCSec.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Light
        Me.txtCSec.BackColor = System.Drawing.Color.Snow
        Me.txtCSec.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSec.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSec.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCSec.Location = New System.Drawing.Point(295, 265)
        Me.txtCSec.MaxLength = 88888
        Me.txtCSec.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoAceitaNada
        Me.txtCSec.MEUDecimais = 2
        Me.txtCSec.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSec.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSec.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCSec.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCSec.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSec.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo
        Me.txtCSec.Name = "txtCSec"
        Me.txtCSec.PassaFoco = Me.btnImprimir
        Me.txtCSec.Size = New System.Drawing.Size(293, 25)
        Me.txtCSec.SizeHeight = 25
        Me.txtCSec.TabIndex = 78432
        Me.txtCSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSec, "Defina em qual Seção que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : 2 PORTAS...")
        Me.txtCSec.UF = Nothing
        Me.txtCSec.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSec.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForaquandoFocus
        Me.txtCSec.WaterMarkText = "INFORME O PARÂMETRO"
        '
        'txtCSub
        '
        Me.txtCSub.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCSub.ArrowPersonalized = False
        Me.txtCSub.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Light
        Me.txtCSub.BackColor = System.Drawing.Color.Snow
        Me.txtCSub.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSub.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCSub.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCSub.Location = New System.Drawing.Point(183, 222)
        Me.txtCSub.MaxLength = 88888
        Me.txtCSub.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoAceitaNada
        Me.txtCSub.MEUDecimais = 2
        Me.txtCSub.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCSub.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCSub.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCSub.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCSub.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCSub.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo
        Me.txtCSub.Name = "txtCSub"
        Me.txtCSub.PassaFoco = Me.txtCSec
        Me.txtCSub.Size = New System.Drawing.Size(289, 25)
        Me.txtCSub.SizeHeight = 25
        Me.txtCSub.TabIndex = 78430
        Me.txtCSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCSub, "Defina em qual SubGrupo que se encontra seu produto/Serviço .  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : MOVAL ...")
        Me.txtCSub.UF = Nothing
        Me.txtCSub.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCSub.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForaquandoFocus
        Me.txtCSub.WaterMarkText = "INFORME O PARÂMETRO"
        '
        'txtCGru
        '
        Me.txtCGru.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCGru.ArrowPersonalized = False
        Me.txtCGru.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Light
        Me.txtCGru.BackColor = System.Drawing.Color.Snow
        Me.txtCGru.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCGru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGru.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCGru.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCGru.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtCGru.Location = New System.Drawing.Point(74, 179)
        Me.txtCGru.MaxLength = 88888
        Me.txtCGru.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NaoAceitaNada
        Me.txtCGru.MEUDecimais = 2
        Me.txtCGru.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCGru.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCGru.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCGru.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCGru.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCGru.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Codigo
        Me.txtCGru.Name = "txtCGru"
        Me.txtCGru.PassaFoco = Me.txtCSub
        Me.txtCGru.Size = New System.Drawing.Size(288, 25)
        Me.txtCGru.SizeHeight = 25
        Me.txtCGru.TabIndex = 78428
        Me.txtCGru.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCGru, "Defina em qual Grupo que se encontra seu produto/Serviço . " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex : GUARDA ROUPAS...")
        Me.txtCGru.UF = Nothing
        Me.txtCGru.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCGru.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ForaquandoFocus
        Me.txtCGru.WaterMarkText = "INFORME O PARÂMETRO"
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(122, 67)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "No caso de ter escolhido um CHEQUE JÁ CADASTRADO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicando aqui você desfaz sua seleção.")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'optLocalN
        '
        Me.optLocalN.AutoSize = True
        Me.optLocalN.Checked = True
        Me.optLocalN.ForeColor = System.Drawing.Color.Red
        Me.optLocalN.Location = New System.Drawing.Point(3, 26)
        Me.optLocalN.Name = "optLocalN"
        Me.optLocalN.Size = New System.Drawing.Size(80, 17)
        Me.optLocalN.TabIndex = 6
        Me.optLocalN.TabStop = True
        Me.optLocalN.Text = "Local - Não"
        Me.ToolTip1.SetToolTip(Me.optLocalN, "Não Trazer localização do Produto e Referênciaf")
        Me.optLocalN.UseVisualStyleBackColor = True
        '
        'optLocalS
        '
        Me.optLocalS.AutoSize = True
        Me.optLocalS.ForeColor = System.Drawing.Color.Red
        Me.optLocalS.Location = New System.Drawing.Point(3, 3)
        Me.optLocalS.Name = "optLocalS"
        Me.optLocalS.Size = New System.Drawing.Size(77, 17)
        Me.optLocalS.TabIndex = 5
        Me.optLocalS.Text = "Local - Sim"
        Me.ToolTip1.SetToolTip(Me.optLocalS, "Trazer localização do Produto e Referência")
        Me.optLocalS.UseVisualStyleBackColor = True
        '
        'optOmitirValor
        '
        Me.optOmitirValor.AutoSize = True
        Me.optOmitirValor.ForeColor = System.Drawing.Color.Red
        Me.optOmitirValor.Location = New System.Drawing.Point(3, 49)
        Me.optOmitirValor.Name = "optOmitirValor"
        Me.optOmitirValor.Size = New System.Drawing.Size(73, 17)
        Me.optOmitirValor.TabIndex = 7
        Me.optOmitirValor.Text = "Sem Valor"
        Me.ToolTip1.SetToolTip(Me.optOmitirValor, "Não mostrar Valores nem de Venda nem de Fábrica")
        Me.optOmitirValor.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Timer1
        '
        '
        'tm1
        '
        '
        'Timer2
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(591, 270)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(405, 35)
        Me.GroupBox1.TabIndex = 78337
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Imprimir Termo de Abertura e Encerramento"
        Me.GroupBox1.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton1.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton1.Location = New System.Drawing.Point(340, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(58, 16)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.Text = "Não"
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton2.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton2.Location = New System.Drawing.Point(288, 13)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(58, 16)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Sim"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optFisico)
        Me.Panel1.Controls.Add(Me.optFiscal)
        Me.Panel1.Location = New System.Drawing.Point(12, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(87, 48)
        Me.Panel1.TabIndex = 78424
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optFabrica)
        Me.Panel2.Controls.Add(Me.optVenda)
        Me.Panel2.Controls.Add(Me.optOmitirValor)
        Me.Panel2.Location = New System.Drawing.Point(106, 102)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 64)
        Me.Panel2.TabIndex = 78425
        '
        'dtIni
        '
        Me.dtIni.CalendarForeColor = System.Drawing.Color.Black
        Me.dtIni.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtIni.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtIni.Location = New System.Drawing.Point(10, 67)
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(106, 25)
        Me.dtIni.TabIndex = 78426
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(-185, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(968, 16)
        Me.Label5.TabIndex = 78427
        Me.Label5.Text = "------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(-200, 308)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(968, 16)
        Me.Label1.TabIndex = 78434
        Me.Label1.Text = "------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(217, 352)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(28, 19)
        Me.SolarLabel2.TabIndex = 78437
        Me.SolarLabel2.Text = "até"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(12, 327)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(151, 19)
        Me.SolarLabel1.TabIndex = 78436
        Me.SolarLabel1.Text = "Localização do Produto"
        '
        'SolarLabel25
        '
        Me.SolarLabel25.AutoSize = True
        Me.SolarLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel25.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel25.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel25.Location = New System.Drawing.Point(233, 267)
        Me.SolarLabel25.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel25.Name = "SolarLabel25"
        Me.SolarLabel25.Size = New System.Drawing.Size(51, 19)
        Me.SolarLabel25.TabIndex = 78433
        Me.SolarLabel25.Text = "Seção :"
        '
        'SolarLabel24
        '
        Me.SolarLabel24.AutoSize = True
        Me.SolarLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel24.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel24.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel24.Location = New System.Drawing.Point(95, 224)
        Me.SolarLabel24.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel24.Name = "SolarLabel24"
        Me.SolarLabel24.Size = New System.Drawing.Size(78, 19)
        Me.SolarLabel24.TabIndex = 78431
        Me.SolarLabel24.Text = "SubGrupo :"
        '
        'MetroLabel12
        '
        Me.MetroLabel12.AutoSize = True
        Me.MetroLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel12.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel12.Location = New System.Drawing.Point(7, 181)
        Me.MetroLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel12.Name = "MetroLabel12"
        Me.MetroLabel12.Size = New System.Drawing.Size(55, 19)
        Me.MetroLabel12.TabIndex = 78429
        Me.MetroLabel12.Text = "Grupo :"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.Location = New System.Drawing.Point(9, 45)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(100, 19)
        Me.SolarLabel4.TabIndex = 78206
        Me.SolarLabel4.Text = "Inventário até.."
        '
        'btnDesistir
        '
        Me.btnDesistir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnDesistir.Location = New System.Drawing.Point(199, 80)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 71)
        Me.btnDesistir.TabIndex = 78204
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 381)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(598, 28)
        Me.SolarPanel1.TabIndex = 78181
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(247, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.Pb)
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(598, 42)
        Me.SolarBarraMenu.TabIndex = 78180
        '
        'Pb
        '
        Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(322, 7)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(215, 30)
        Me.Pb.Step = 1
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78393
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(45, 3)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(314, 37)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Inventário de Estoque"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(541, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.printerBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optLocalN)
        Me.Panel3.Controls.Add(Me.optLocalS)
        Me.Panel3.Location = New System.Drawing.Point(501, 327)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(87, 48)
        Me.Panel3.TabIndex = 78440
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Location = New System.Drawing.Point(8, 273)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(142, 39)
        Me.GroupBox2.TabIndex = 78441
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Usar Referência"
        '
        'RadioButton4
        '
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton4.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton4.Location = New System.Drawing.Point(72, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(58, 16)
        Me.RadioButton4.TabIndex = 10
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Não"
        Me.ToolTip1.SetToolTip(Me.RadioButton4, "Usar código interno")
        '
        'RadioButton5
        '
        Me.RadioButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadioButton5.ForeColor = System.Drawing.Color.SteelBlue
        Me.RadioButton5.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(58, 16)
        Me.RadioButton5.TabIndex = 9
        Me.RadioButton5.Text = "Sim"
        Me.ToolTip1.SetToolTip(Me.RadioButton5, "Usar referência no lugar do código interno")
        '
        'frmParametroInvent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(598, 409)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.optAmbos)
        Me.Controls.Add(Me.txtLocal2)
        Me.Controls.Add(Me.SolarLabel2)
        Me.Controls.Add(Me.txtLocal)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.txtCSec)
        Me.Controls.Add(Me.SolarLabel25)
        Me.Controls.Add(Me.txtCSub)
        Me.Controls.Add(Me.SolarLabel24)
        Me.Controls.Add(Me.txtCGru)
        Me.Controls.Add(Me.MetroLabel12)
        Me.Controls.Add(Me.dtIni)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SolarUIButtonRodape3)
        Me.Controls.Add(Me.SolarLabel4)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParametroInvent"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.NsGroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Private WithEvents SolarUIButtonRodape3 As Solar.Core.SolarUIButtonRodape
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optFisico As System.Windows.Forms.RadioButton
    Friend WithEvents optFiscal As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optFabrica As System.Windows.Forms.RadioButton
    Friend WithEvents optVenda As System.Windows.Forms.RadioButton
    Friend WithEvents dtIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtCGru As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel12 As Solar.Core.SolarLabel
    Public WithEvents txtCSub As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel24 As Solar.Core.SolarLabel
    Public WithEvents txtCSec As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel25 As Solar.Core.SolarLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtLocal As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Private WithEvents SolarLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtLocal2 As Solar.Core.SolarTextBox_
    Friend WithEvents optAmbos As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optLocalN As System.Windows.Forms.RadioButton
    Friend WithEvents optLocalS As System.Windows.Forms.RadioButton
    Friend WithEvents optOmitirValor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
End Class
