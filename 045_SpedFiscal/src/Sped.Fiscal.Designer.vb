Partial Class frmSpedFiscal
  Inherits System.Windows.Forms.Form

  'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
  'Pode ser modificado usando o Windows Form Designer.  
  'Não o modifique usando o editor de códigos.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpedFiscal))
    Me.Label3 = New System.Windows.Forms.Label()
    Me.lblLeft = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.dtFim = New System.Windows.Forms.DateTimePicker()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.dtInicio = New System.Windows.Forms.DateTimePicker()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
    Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.cmb_Movimento_Inventario = New System.Windows.Forms.ComboBox()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.txtQuanto = New Solar.Core.SolarTextBox_()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.optFisico = New System.Windows.Forms.RadioButton()
    Me.optFiscal = New System.Windows.Forms.RadioButton()
    Me.txtTotalInvent = New Solar.Core.SolarTextBox_()
    Me.Label58 = New System.Windows.Forms.Label()
    Me.optInventN = New System.Windows.Forms.RadioButton()
    Me.optInventS = New System.Windows.Forms.RadioButton()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.btnTransportador = New System.Windows.Forms.Button()
    Me.btnPbs = New System.Windows.Forms.Button()
    Me.btnParcelamento = New System.Windows.Forms.Button()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.cmbCod_Finalidade_Arquivo = New System.Windows.Forms.ComboBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.cmb_Perfil = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.RadioButton2 = New System.Windows.Forms.RadioButton()
    Me.txtSaldoAT = New Solar.Core.SolarTextBox_()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.txtICMD = New Solar.Core.SolarTextBox_()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.txtICMC = New Solar.Core.SolarTextBox_()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.txtApAnt = New Solar.Core.SolarTextBox_()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.tm1 = New System.Windows.Forms.Timer(Me.components)
    Me.Pb = New Solar.Core.ProgressbarWithPercentage()
    Me.txtVersao = New Solar.Core.SolarTextBox_()
    Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
    Me.txtEFD = New Solar.Core.SolarTextBox_()
    Me.btnBuscarFoto = New Solar.Core.SolarUIButtonRodape()
    Me.txtBanco = New Solar.Core.SolarTextBox_()
    Me.SolarPanel1 = New Solar.Core.SolarPanel()
    Me.picInfoCoi = New System.Windows.Forms.PictureBox()
    Me.lblUsuario = New System.Windows.Forms.Label()
    Me.lblVersao = New System.Windows.Forms.Label()
    Me.SolarBarraMenu = New Solar.Core.SolarPanel()
    Me.NsLabel1 = New System.Windows.Forms.Label()
    Me.SolarPanel2 = New Solar.Core.SolarPanel()
    Me.NsControlButton2 = New System.Windows.Forms.Button()
    Me.NsControlButton1 = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.GroupBox1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.SolarPanel1.SuspendLayout()
    CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SolarBarraMenu.SuspendLayout()
    Me.SolarPanel2.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
    Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
    Me.Label3.Location = New System.Drawing.Point(960, 42)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(4, 385)
    Me.Label3.TabIndex = 78191
    '
    'lblLeft
    '
    Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
    Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
    Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
    Me.lblLeft.Location = New System.Drawing.Point(0, 42)
    Me.lblLeft.Name = "lblLeft"
    Me.lblLeft.Size = New System.Drawing.Size(4, 385)
    Me.lblLeft.TabIndex = 78190
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
    Me.Label11.ForeColor = System.Drawing.Color.White
    Me.Label11.Location = New System.Drawing.Point(260, 199)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(235, 21)
    Me.Label11.TabIndex = 78228
    Me.Label11.Text = "Fim"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'dtFim
    '
    Me.dtFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtFim.Location = New System.Drawing.Point(260, 223)
    Me.dtFim.Name = "dtFim"
    Me.dtFim.Size = New System.Drawing.Size(235, 49)
    Me.dtFim.TabIndex = 78226
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.Color.Green
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
    Me.Label10.ForeColor = System.Drawing.Color.White
    Me.Label10.Location = New System.Drawing.Point(22, 199)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(236, 21)
    Me.Label10.TabIndex = 78227
    Me.Label10.Text = "Início"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'dtInicio
    '
    Me.dtInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtInicio.Location = New System.Drawing.Point(23, 223)
    Me.dtInicio.Name = "dtInicio"
    Me.dtInicio.Size = New System.Drawing.Size(235, 49)
    Me.dtInicio.TabIndex = 78225
    '
    'Label18
    '
    Me.Label18.BackColor = System.Drawing.Color.Red
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
    Me.Label18.ForeColor = System.Drawing.Color.White
    Me.Label18.Location = New System.Drawing.Point(22, 163)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(473, 31)
    Me.Label18.TabIndex = 78240
    Me.Label18.Text = "Periodo do Arquivo Fiscal"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label5
    '
    Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
    Me.Label5.Location = New System.Drawing.Point(12, 62)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(4, 348)
    Me.Label5.TabIndex = 78241
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Red
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
    Me.Label1.ForeColor = System.Drawing.Color.White
    Me.Label1.Location = New System.Drawing.Point(22, 45)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(473, 31)
    Me.Label1.TabIndex = 78242
    Me.Label1.Text = "Base de Dados"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.RosyBrown
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
    Me.Label2.ForeColor = System.Drawing.Color.White
    Me.Label2.Location = New System.Drawing.Point(22, 107)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(473, 20)
    Me.Label2.TabIndex = 78265
    Me.Label2.Text = "Destino do Arquivo"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'LineShape5
    '
    Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
    Me.LineShape5.Name = "LineShape5"
    Me.LineShape5.X1 = 510
    Me.LineShape5.X2 = 512
    Me.LineShape5.Y1 = 49
    Me.LineShape5.Y2 = 386
    '
    'ShapeContainer1
    '
    Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
    Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
    Me.ShapeContainer1.Name = "ShapeContainer1"
    Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape5})
    Me.ShapeContainer1.Size = New System.Drawing.Size(964, 455)
    Me.ShapeContainer1.TabIndex = 78268
    Me.ShapeContainer1.TabStop = False
    '
    'LineShape1
    '
    Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDark
    Me.LineShape1.Name = "LineShape1"
    Me.LineShape1.X1 = 523
    Me.LineShape1.X2 = 947
    Me.LineShape1.Y1 = 245
    Me.LineShape1.Y2 = 245
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.ForeColor = System.Drawing.Color.Red
    Me.Label16.Location = New System.Drawing.Point(88, 20)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(327, 16)
    Me.Label16.TabIndex = 78295
    Me.Label16.Text = "Motivo pela inclusão do Inventário no Arquivo:"
    '
    'cmb_Movimento_Inventario
    '
    Me.cmb_Movimento_Inventario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmb_Movimento_Inventario.AutoCompleteCustomSource.AddRange(New String() {"0 - Remessa do arquivo original.", "1 - Remessa do arquivo substituto."})
    Me.cmb_Movimento_Inventario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_Movimento_Inventario.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cmb_Movimento_Inventario.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.cmb_Movimento_Inventario.FormattingEnabled = True
    Me.cmb_Movimento_Inventario.Items.AddRange(New Object() {"01  No final no período", "02  Na mudança de forma de tributação da mercadoria (ICMS)", "03  Na solicitação da baixa cadastral, paralisação temporária e outras situações", "04  Na alteração de regime de pagamento – condição do contribuinte", "05  Por determinação dos fiscos.", "00 Não informar motivo"})
    Me.cmb_Movimento_Inventario.Location = New System.Drawing.Point(91, 43)
    Me.cmb_Movimento_Inventario.Name = "cmb_Movimento_Inventario"
    Me.cmb_Movimento_Inventario.Size = New System.Drawing.Size(324, 25)
    Me.cmb_Movimento_Inventario.TabIndex = 78296
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.txtQuanto)
    Me.GroupBox1.Controls.Add(Me.Panel1)
    Me.GroupBox1.Controls.Add(Me.txtTotalInvent)
    Me.GroupBox1.Controls.Add(Me.Label58)
    Me.GroupBox1.Controls.Add(Me.optInventN)
    Me.GroupBox1.Controls.Add(Me.cmb_Movimento_Inventario)
    Me.GroupBox1.Controls.Add(Me.optInventS)
    Me.GroupBox1.Controls.Add(Me.Label16)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.GroupBox1.Location = New System.Drawing.Point(523, 48)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(423, 141)
    Me.GroupBox1.TabIndex = 78297
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Inventário"
    '
    'Label8
    '
    Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label8.BackColor = System.Drawing.Color.SteelBlue
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
    Me.Label8.ForeColor = System.Drawing.Color.White
    Me.Label8.Location = New System.Drawing.Point(203, 80)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(90, 20)
    Me.Label8.TabIndex = 78425
    Me.Label8.Text = "% Valor"
    '
    'txtQuanto
    '
    Me.txtQuanto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtQuanto.ArrowColor = System.Drawing.Color.Yellow
    Me.txtQuanto.ArrowPersonalized = False
    Me.txtQuanto.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtQuanto.BackColor = System.Drawing.SystemColors.InactiveCaption
    Me.txtQuanto.BorderColor = System.Drawing.Color.Red
    Me.txtQuanto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtQuanto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtQuanto.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Bold)
    Me.txtQuanto.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
    Me.txtQuanto.ForeColor = System.Drawing.Color.Black
    Me.txtQuanto.Location = New System.Drawing.Point(203, 101)
    Me.txtQuanto.MaxLength = 888888
    Me.txtQuanto.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
    Me.txtQuanto.MEUDecimais = CType(2, Short)
    Me.txtQuanto.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtQuanto.MEULostFocusColor = System.Drawing.Color.White
    Me.txtQuanto.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtQuanto.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtQuanto.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
    Me.txtQuanto.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtQuanto.Name = "txtQuanto"
    Me.txtQuanto.PassaFoco = Nothing
    Me.txtQuanto.Size = New System.Drawing.Size(90, 34)
    Me.txtQuanto.SizeHeight = 25
    Me.txtQuanto.TabIndex = 78424
    Me.txtQuanto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtQuanto, "Usar o percentual deste campo como base para o valor do inventário." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "EX :" & _
            " Se seu produto é R$ 100,00 e neste campo usar o valor de 50" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Logo ele usará como base para c" & _
            "alculo o valor de R$ 50,00")
    Me.txtQuanto.UF = Nothing
    Me.txtQuanto.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtQuanto.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
    Me.txtQuanto.WaterMarkText = "0,00"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.optFisico)
    Me.Panel1.Controls.Add(Me.optFiscal)
    Me.Panel1.Location = New System.Drawing.Point(305, 74)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(112, 61)
    Me.Panel1.TabIndex = 78423
    '
    'optFisico
    '
    Me.optFisico.AutoSize = True
    Me.optFisico.ForeColor = System.Drawing.Color.Red
    Me.optFisico.Location = New System.Drawing.Point(3, 39)
    Me.optFisico.Name = "optFisico"
    Me.optFisico.Size = New System.Drawing.Size(113, 22)
    Me.optFisico.TabIndex = 2
    Me.optFisico.Text = "Usar Físico"
    Me.ToolTip1.SetToolTip(Me.optFisico, "Considerar estoque Físico para Geração do Arquivo")
    Me.optFisico.UseVisualStyleBackColor = True
    '
    'optFiscal
    '
    Me.optFiscal.AutoSize = True
    Me.optFiscal.Checked = True
    Me.optFiscal.ForeColor = System.Drawing.Color.Red
    Me.optFiscal.Location = New System.Drawing.Point(3, 6)
    Me.optFiscal.Name = "optFiscal"
    Me.optFiscal.Size = New System.Drawing.Size(112, 22)
    Me.optFiscal.TabIndex = 1
    Me.optFiscal.TabStop = True
    Me.optFiscal.Text = "Usar Fiscal"
    Me.ToolTip1.SetToolTip(Me.optFiscal, "Considerar estoque Fiscal para Geração do Arquivo")
    Me.optFiscal.UseVisualStyleBackColor = True
    '
    'txtTotalInvent
    '
    Me.txtTotalInvent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtTotalInvent.ArrowColor = System.Drawing.Color.Yellow
    Me.txtTotalInvent.ArrowPersonalized = False
    Me.txtTotalInvent.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtTotalInvent.BackColor = System.Drawing.SystemColors.InactiveCaption
    Me.txtTotalInvent.BorderColor = System.Drawing.Color.Red
    Me.txtTotalInvent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtTotalInvent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtTotalInvent.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Bold)
    Me.txtTotalInvent.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
    Me.txtTotalInvent.ForeColor = System.Drawing.Color.Black
    Me.txtTotalInvent.Location = New System.Drawing.Point(6, 101)
    Me.txtTotalInvent.MaxLength = 888888
    Me.txtTotalInvent.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
    Me.txtTotalInvent.MEUDecimais = CType(2, Short)
    Me.txtTotalInvent.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtTotalInvent.MEULostFocusColor = System.Drawing.Color.White
    Me.txtTotalInvent.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtTotalInvent.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtTotalInvent.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
    Me.txtTotalInvent.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtTotalInvent.Name = "txtTotalInvent"
    Me.txtTotalInvent.PassaFoco = Nothing
    Me.txtTotalInvent.Size = New System.Drawing.Size(191, 34)
    Me.txtTotalInvent.SizeHeight = 25
    Me.txtTotalInvent.TabIndex = 78422
    Me.txtTotalInvent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtTotalInvent.UF = Nothing
    Me.txtTotalInvent.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtTotalInvent.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
    Me.txtTotalInvent.WaterMarkText = "0,00"
    '
    'Label58
    '
    Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label58.BackColor = System.Drawing.Color.SteelBlue
    Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
    Me.Label58.ForeColor = System.Drawing.Color.White
    Me.Label58.Location = New System.Drawing.Point(6, 80)
    Me.Label58.Name = "Label58"
    Me.Label58.Size = New System.Drawing.Size(191, 20)
    Me.Label58.TabIndex = 78421
    Me.Label58.Text = "Total Inventário"
    '
    'optInventN
    '
    Me.optInventN.AutoSize = True
    Me.optInventN.Checked = True
    Me.optInventN.Location = New System.Drawing.Point(6, 51)
    Me.optInventN.Name = "optInventN"
    Me.optInventN.Size = New System.Drawing.Size(57, 22)
    Me.optInventN.TabIndex = 1
    Me.optInventN.TabStop = True
    Me.optInventN.Text = "Não"
    Me.optInventN.UseVisualStyleBackColor = True
    '
    'optInventS
    '
    Me.optInventS.AutoSize = True
    Me.optInventS.Location = New System.Drawing.Point(6, 23)
    Me.optInventS.Name = "optInventS"
    Me.optInventS.Size = New System.Drawing.Size(55, 22)
    Me.optInventS.TabIndex = 0
    Me.optInventS.Text = "Sim"
    Me.optInventS.UseVisualStyleBackColor = True
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.Label4.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.Label4.Location = New System.Drawing.Point(887, 191)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(50, 19)
    Me.Label4.TabIndex = 78299
    Me.Label4.Text = "Versão"
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    '
    'btnTransportador
    '
    Me.btnTransportador.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnTransportador.BackColor = System.Drawing.Color.SteelBlue
    Me.btnTransportador.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnTransportador.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnTransportador.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.btnTransportador.ForeColor = System.Drawing.Color.White
    Me.btnTransportador.Image = CType(resources.GetObject("btnTransportador.Image"), System.Drawing.Image)
    Me.btnTransportador.Location = New System.Drawing.Point(522, 245)
    Me.btnTransportador.Name = "btnTransportador"
    Me.btnTransportador.Size = New System.Drawing.Size(141, 142)
    Me.btnTransportador.TabIndex = 78307
    Me.btnTransportador.Text = "Gerar Arquivo"
    Me.btnTransportador.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.ToolTip1.SetToolTip(Me.btnTransportador, "Clique aqui para Gerar Arquivo")
    Me.btnTransportador.UseVisualStyleBackColor = False
    '
    'btnPbs
    '
    Me.btnPbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnPbs.BackColor = System.Drawing.Color.Red
    Me.btnPbs.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnPbs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnPbs.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.btnPbs.ForeColor = System.Drawing.Color.White
    Me.btnPbs.Image = CType(resources.GetObject("btnPbs.Image"), System.Drawing.Image)
    Me.btnPbs.Location = New System.Drawing.Point(666, 245)
    Me.btnPbs.Name = "btnPbs"
    Me.btnPbs.Size = New System.Drawing.Size(141, 142)
    Me.btnPbs.TabIndex = 78306
    Me.btnPbs.Text = " Clique para Fechar"
    Me.btnPbs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.ToolTip1.SetToolTip(Me.btnPbs, "Sair do Módulo")
    Me.btnPbs.UseVisualStyleBackColor = False
    '
    'btnParcelamento
    '
    Me.btnParcelamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnParcelamento.BackColor = System.Drawing.Color.Green
    Me.btnParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnParcelamento.Font = New System.Drawing.Font("Segoe UI Black", 9.25!, System.Drawing.FontStyle.Bold)
    Me.btnParcelamento.ForeColor = System.Drawing.Color.White
    Me.btnParcelamento.Image = CType(resources.GetObject("btnParcelamento.Image"), System.Drawing.Image)
    Me.btnParcelamento.Location = New System.Drawing.Point(810, 245)
    Me.btnParcelamento.Name = "btnParcelamento"
    Me.btnParcelamento.Size = New System.Drawing.Size(141, 142)
    Me.btnParcelamento.TabIndex = 78305
    Me.btnParcelamento.Text = "Enviar para o Contador"
    Me.btnParcelamento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.ToolTip1.SetToolTip(Me.btnParcelamento, "Clique para Enviar o Email para o Contador")
    Me.btnParcelamento.UseVisualStyleBackColor = False
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(728, 190)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(88, 17)
    Me.CheckBox1.TabIndex = 78393
    Me.CheckBox1.Text = "Competência"
    Me.ToolTip1.SetToolTip(Me.CheckBox1, "O Sistema irá gerar o Sped com Base na EMISSÃO da NOTA e não com base em seu MOV" & _
            "IMENTO.")
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'cmbCod_Finalidade_Arquivo
    '
    Me.cmbCod_Finalidade_Arquivo.AutoCompleteCustomSource.AddRange(New String() {"0 - Remessa do arquivo original.", "1 - Remessa do arquivo substituto."})
    Me.cmbCod_Finalidade_Arquivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbCod_Finalidade_Arquivo.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cmbCod_Finalidade_Arquivo.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.cmbCod_Finalidade_Arquivo.FormattingEnabled = True
    Me.cmbCod_Finalidade_Arquivo.Items.AddRange(New Object() {"0 - Remessa do arquivo original.", "1 - Remessa do arquivo substituto."})
    Me.cmbCod_Finalidade_Arquivo.Location = New System.Drawing.Point(523, 210)
    Me.cmbCod_Finalidade_Arquivo.Name = "cmbCod_Finalidade_Arquivo"
    Me.cmbCod_Finalidade_Arquivo.Size = New System.Drawing.Size(293, 25)
    Me.cmbCod_Finalidade_Arquivo.TabIndex = 78301
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.Label15.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.Label15.Location = New System.Drawing.Point(520, 191)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(149, 19)
    Me.Label15.TabIndex = 78300
    Me.Label15.Text = "Finalidade do Arquivo:"
    '
    'cmb_Perfil
    '
    Me.cmb_Perfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmb_Perfil.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.cmb_Perfil.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.cmb_Perfil.FormattingEnabled = True
    Me.cmb_Perfil.Items.AddRange(New Object() {"A", "B", "C"})
    Me.cmb_Perfil.Location = New System.Drawing.Point(822, 210)
    Me.cmb_Perfil.Name = "cmb_Perfil"
    Me.cmb_Perfil.Size = New System.Drawing.Size(63, 25)
    Me.cmb_Perfil.TabIndex = 78302
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
    Me.Label6.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.Label6.Location = New System.Drawing.Point(818, 191)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(42, 19)
    Me.Label6.TabIndex = 78303
    Me.Label6.Text = "Perfil"
    '
    'GroupBox2
    '
    Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.GroupBox2.Controls.Add(Me.GroupBox3)
    Me.GroupBox2.Controls.Add(Me.txtSaldoAT)
    Me.GroupBox2.Controls.Add(Me.Label22)
    Me.GroupBox2.Controls.Add(Me.txtICMD)
    Me.GroupBox2.Controls.Add(Me.Label21)
    Me.GroupBox2.Controls.Add(Me.txtICMC)
    Me.GroupBox2.Controls.Add(Me.Label20)
    Me.GroupBox2.Controls.Add(Me.txtApAnt)
    Me.GroupBox2.Controls.Add(Me.Label7)
    Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox2.ForeColor = System.Drawing.Color.Black
    Me.GroupBox2.Location = New System.Drawing.Point(26, 278)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(472, 107)
    Me.GroupBox2.TabIndex = 78304
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Saldos a Transportar"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.RadioButton1)
    Me.GroupBox3.Controls.Add(Me.RadioButton2)
    Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.GroupBox3.Location = New System.Drawing.Point(5, 20)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(136, 73)
    Me.GroupBox3.TabIndex = 70
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Apurar ICMS"
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Checked = True
    Me.RadioButton1.Location = New System.Drawing.Point(72, 50)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(48, 17)
    Me.RadioButton1.TabIndex = 3
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "Não"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(72, 22)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(45, 17)
    Me.RadioButton2.TabIndex = 2
    Me.RadioButton2.Text = "Sim"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'txtSaldoAT
    '
    Me.txtSaldoAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.txtSaldoAT.ArrowColor = System.Drawing.Color.AliceBlue
    Me.txtSaldoAT.ArrowPersonalized = False
    Me.txtSaldoAT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtSaldoAT.BorderColor = System.Drawing.Color.Empty
    Me.txtSaldoAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSaldoAT.Enabled = False
    Me.txtSaldoAT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtSaldoAT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtSaldoAT.Location = New System.Drawing.Point(318, 26)
    Me.txtSaldoAT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
    Me.txtSaldoAT.MEUDecimais = CType(2, Short)
    Me.txtSaldoAT.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtSaldoAT.MEULostFocusColor = System.Drawing.Color.White
    Me.txtSaldoAT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtSaldoAT.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtSaldoAT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtSaldoAT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtSaldoAT.Name = "txtSaldoAT"
    Me.txtSaldoAT.PassaFoco = Nothing
    Me.txtSaldoAT.Size = New System.Drawing.Size(148, 25)
    Me.txtSaldoAT.SizeHeight = 25
    Me.txtSaldoAT.TabIndex = 69
    Me.txtSaldoAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtSaldoAT.UF = ""
    Me.txtSaldoAT.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtSaldoAT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
    Me.txtSaldoAT.WaterMarkText = "0,00"
    '
    'Label22
    '
    Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label22.AutoSize = True
    Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.ForeColor = System.Drawing.Color.Black
    Me.Label22.Location = New System.Drawing.Point(315, 10)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(141, 13)
    Me.Label22.TabIndex = 68
    Me.Label22.Text = "Apuração a Transportar"
    '
    'txtICMD
    '
    Me.txtICMD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.txtICMD.ArrowColor = System.Drawing.Color.AliceBlue
    Me.txtICMD.ArrowPersonalized = False
    Me.txtICMD.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtICMD.BorderColor = System.Drawing.Color.Empty
    Me.txtICMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtICMD.Enabled = False
    Me.txtICMD.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtICMD.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtICMD.Location = New System.Drawing.Point(317, 76)
    Me.txtICMD.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
    Me.txtICMD.MEUDecimais = CType(2, Short)
    Me.txtICMD.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtICMD.MEULostFocusColor = System.Drawing.Color.White
    Me.txtICMD.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtICMD.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtICMD.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtICMD.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtICMD.Name = "txtICMD"
    Me.txtICMD.PassaFoco = Nothing
    Me.txtICMD.Size = New System.Drawing.Size(149, 25)
    Me.txtICMD.SizeHeight = 25
    Me.txtICMD.TabIndex = 67
    Me.txtICMD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtICMD.UF = ""
    Me.txtICMD.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtICMD.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
    Me.txtICMD.WaterMarkText = "0,00"
    '
    'Label21
    '
    Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label21.AutoSize = True
    Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label21.ForeColor = System.Drawing.Color.Black
    Me.Label21.Location = New System.Drawing.Point(314, 60)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(141, 13)
    Me.Label21.TabIndex = 66
    Me.Label21.Text = "Débito de Icms Período"
    '
    'txtICMC
    '
    Me.txtICMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.txtICMC.ArrowColor = System.Drawing.Color.AliceBlue
    Me.txtICMC.ArrowPersonalized = False
    Me.txtICMC.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtICMC.BorderColor = System.Drawing.Color.Empty
    Me.txtICMC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtICMC.Enabled = False
    Me.txtICMC.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtICMC.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtICMC.Location = New System.Drawing.Point(160, 76)
    Me.txtICMC.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nada
    Me.txtICMC.MEUDecimais = CType(2, Short)
    Me.txtICMC.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtICMC.MEULostFocusColor = System.Drawing.Color.White
    Me.txtICMC.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtICMC.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtICMC.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtICMC.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtICMC.Name = "txtICMC"
    Me.txtICMC.PassaFoco = Nothing
    Me.txtICMC.Size = New System.Drawing.Size(146, 25)
    Me.txtICMC.SizeHeight = 25
    Me.txtICMC.TabIndex = 65
    Me.txtICMC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtICMC.UF = ""
    Me.txtICMC.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtICMC.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
    Me.txtICMC.WaterMarkText = "0,00"
    '
    'Label20
    '
    Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label20.AutoSize = True
    Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.ForeColor = System.Drawing.Color.Black
    Me.Label20.Location = New System.Drawing.Point(157, 61)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(144, 13)
    Me.Label20.TabIndex = 64
    Me.Label20.Text = "Crédito de Icms Período"
    '
    'txtApAnt
    '
    Me.txtApAnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.txtApAnt.ArrowColor = System.Drawing.Color.AliceBlue
    Me.txtApAnt.ArrowPersonalized = False
    Me.txtApAnt.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtApAnt.BorderColor = System.Drawing.Color.Empty
    Me.txtApAnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtApAnt.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtApAnt.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtApAnt.Location = New System.Drawing.Point(160, 26)
    Me.txtApAnt.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
    Me.txtApAnt.MEUDecimais = CType(2, Short)
    Me.txtApAnt.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtApAnt.MEULostFocusColor = System.Drawing.Color.White
    Me.txtApAnt.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Padrao
    Me.txtApAnt.MEUPassaFoco = Solar.Core.SimNao.Sim
    Me.txtApAnt.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtApAnt.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TIPO_MOEDA
    Me.txtApAnt.Name = "txtApAnt"
    Me.txtApAnt.PassaFoco = Nothing
    Me.txtApAnt.Size = New System.Drawing.Size(146, 25)
    Me.txtApAnt.SizeHeight = 25
    Me.txtApAnt.TabIndex = 63
    Me.txtApAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtApAnt.UF = ""
    Me.txtApAnt.WaterMarkColor = System.Drawing.Color.Silver
    Me.txtApAnt.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Nao
    Me.txtApAnt.WaterMarkText = "0,00"
    '
    'Label7
    '
    Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.Location = New System.Drawing.Point(157, 11)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(145, 13)
    Me.Label7.TabIndex = 45
    Me.Label7.Text = "Saldo Apuração Anterior"
    '
    'Pb
    '
    Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Pb.Location = New System.Drawing.Point(23, 391)
    Me.Pb.Name = "Pb"
    Me.Pb.OverlayTextColor = System.Drawing.Color.Black
    Me.Pb.Percentage = 0.0R
    Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.Pb.Size = New System.Drawing.Size(928, 30)
    Me.Pb.Step = 1
    Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
    Me.Pb.TabIndex = 78392
    Me.Pb.TextColor = System.Drawing.Color.DimGray
    '
    'txtVersao
    '
    Me.txtVersao.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.txtVersao.ArrowPersonalized = False
    Me.txtVersao.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtVersao.BackColor = System.Drawing.Color.Snow
    Me.txtVersao.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.txtVersao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtVersao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtVersao.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtVersao.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtVersao.Location = New System.Drawing.Point(891, 210)
    Me.txtVersao.MaxLength = 888888
    Me.txtVersao.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
    Me.txtVersao.MEUDecimais = CType(2, Short)
    Me.txtVersao.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtVersao.MEULostFocusColor = System.Drawing.Color.White
    Me.txtVersao.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
    Me.txtVersao.MEUPassaFoco = Solar.Core.SimNao.Nao
    Me.txtVersao.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtVersao.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TEXTO
    Me.txtVersao.Name = "txtVersao"
    Me.txtVersao.PassaFoco = Nothing
    Me.txtVersao.Size = New System.Drawing.Size(55, 25)
    Me.txtVersao.SizeHeight = 25
    Me.txtVersao.TabIndex = 78298
    Me.txtVersao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtVersao.UF = Nothing
    Me.txtVersao.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.txtVersao.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
    Me.txtVersao.WaterMarkText = "Versão"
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
    Me.SolarUIButtonRodape1.Image = CType(resources.GetObject("SolarUIButtonRodape1.Image"), System.Drawing.Image)
    Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(470, 130)
    Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
    Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
    Me.SolarUIButtonRodape1.TabIndex = 78267
    Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
    '
    'txtEFD
    '
    Me.txtEFD.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.txtEFD.ArrowPersonalized = False
    Me.txtEFD.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtEFD.BackColor = System.Drawing.Color.Snow
    Me.txtEFD.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.txtEFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtEFD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtEFD.Enabled = False
    Me.txtEFD.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtEFD.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtEFD.Location = New System.Drawing.Point(23, 130)
    Me.txtEFD.MaxLength = 888888
    Me.txtEFD.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
    Me.txtEFD.MEUDecimais = CType(2, Short)
    Me.txtEFD.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtEFD.MEULostFocusColor = System.Drawing.Color.White
    Me.txtEFD.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
    Me.txtEFD.MEUPassaFoco = Solar.Core.SimNao.Nao
    Me.txtEFD.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtEFD.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TEXTO
    Me.txtEFD.Name = "txtEFD"
    Me.txtEFD.PassaFoco = Nothing
    Me.txtEFD.Size = New System.Drawing.Size(441, 25)
    Me.txtEFD.SizeHeight = 25
    Me.txtEFD.TabIndex = 78266
    Me.txtEFD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtEFD.UF = Nothing
    Me.txtEFD.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.txtEFD.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
    Me.txtEFD.WaterMarkText = "Local que o Arquivo será Guardado"
    '
    'btnBuscarFoto
    '
    Me.btnBuscarFoto.AutoSize = True
    Me.btnBuscarFoto.BackColor = System.Drawing.Color.LightGray
    Me.btnBuscarFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnBuscarFoto.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnBuscarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
    Me.btnBuscarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
    Me.btnBuscarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnBuscarFoto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBuscarFoto.ForeColor = System.Drawing.Color.Black
    Me.btnBuscarFoto.Image = CType(resources.GetObject("btnBuscarFoto.Image"), System.Drawing.Image)
    Me.btnBuscarFoto.Location = New System.Drawing.Point(470, 79)
    Me.btnBuscarFoto.Name = "btnBuscarFoto"
    Me.btnBuscarFoto.Size = New System.Drawing.Size(25, 25)
    Me.btnBuscarFoto.TabIndex = 78264
    Me.btnBuscarFoto.UseVisualStyleBackColor = False
    '
    'txtBanco
    '
    Me.txtBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
    Me.txtBanco.ArrowPersonalized = False
    Me.txtBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
    Me.txtBanco.BackColor = System.Drawing.Color.Snow
    Me.txtBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.txtBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtBanco.Enabled = False
    Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
    Me.txtBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
    Me.txtBanco.Location = New System.Drawing.Point(23, 79)
    Me.txtBanco.MaxLength = 888888
    Me.txtBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Texto
    Me.txtBanco.MEUDecimais = CType(2, Short)
    Me.txtBanco.MEUFocusColor = System.Drawing.Color.Gold
    Me.txtBanco.MEULostFocusColor = System.Drawing.Color.White
    Me.txtBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
    Me.txtBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
    Me.txtBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
    Me.txtBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TEXTO
    Me.txtBanco.Name = "txtBanco"
    Me.txtBanco.PassaFoco = Nothing
    Me.txtBanco.Size = New System.Drawing.Size(441, 25)
    Me.txtBanco.SizeHeight = 25
    Me.txtBanco.TabIndex = 78263
    Me.txtBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtBanco.UF = Nothing
    Me.txtBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.txtBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Sim
    Me.txtBanco.WaterMarkText = "Escolha um Banco de Dados"
    '
    'SolarPanel1
    '
    Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
    Me.SolarPanel1.Controls.Add(Me.picInfoCoi)
    Me.SolarPanel1.Controls.Add(Me.lblUsuario)
    Me.SolarPanel1.Controls.Add(Me.lblVersao)
    Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.SolarPanel1.Location = New System.Drawing.Point(0, 427)
    Me.SolarPanel1.Name = "SolarPanel1"
    Me.SolarPanel1.Size = New System.Drawing.Size(964, 28)
    Me.SolarPanel1.TabIndex = 78189
    '
    'picInfoCoi
    '
    Me.picInfoCoi.Cursor = System.Windows.Forms.Cursors.Hand
    Me.picInfoCoi.Image = CType(resources.GetObject("picInfoCoi.Image"), System.Drawing.Image)
    Me.picInfoCoi.Location = New System.Drawing.Point(262, 4)
    Me.picInfoCoi.Name = "picInfoCoi"
    Me.picInfoCoi.Size = New System.Drawing.Size(29, 21)
    Me.picInfoCoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picInfoCoi.TabIndex = 78407
    Me.picInfoCoi.TabStop = False
    '
    'lblUsuario
    '
    Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblUsuario.AutoSize = True
    Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
    Me.lblUsuario.ForeColor = System.Drawing.Color.White
    Me.lblUsuario.Location = New System.Drawing.Point(676, 7)
    Me.lblUsuario.Name = "lblUsuario"
    Me.lblUsuario.Size = New System.Drawing.Size(216, 17)
    Me.lblUsuario.TabIndex = 29
    Me.lblUsuario.Text = "VALIDADE DA LICENÇA : __/__/____"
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
    Me.SolarBarraMenu.Size = New System.Drawing.Size(964, 42)
    Me.SolarBarraMenu.TabIndex = 78188
    '
    'NsLabel1
    '
    Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
    Me.NsLabel1.ForeColor = System.Drawing.Color.White
    Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
    Me.NsLabel1.Name = "NsLabel1"
    Me.NsLabel1.Size = New System.Drawing.Size(430, 39)
    Me.NsLabel1.TabIndex = 18
    Me.NsLabel1.Text = "Gerador de Arquivo Sped Fiscal"
    '
    'SolarPanel2
    '
    Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
    Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
    Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
    Me.SolarPanel2.Location = New System.Drawing.Point(907, 9)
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
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(8, 3)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox1.TabIndex = 16
    Me.PictureBox1.TabStop = False
    '
    'frmSpedFiscal
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(964, 455)
    Me.Controls.Add(Me.CheckBox1)
    Me.Controls.Add(Me.Pb)
    Me.Controls.Add(Me.btnTransportador)
    Me.Controls.Add(Me.btnPbs)
    Me.Controls.Add(Me.btnParcelamento)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.cmb_Perfil)
    Me.Controls.Add(Me.cmbCod_Finalidade_Arquivo)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.txtVersao)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.SolarUIButtonRodape1)
    Me.Controls.Add(Me.txtEFD)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.btnBuscarFoto)
    Me.Controls.Add(Me.txtBanco)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label18)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.dtFim)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.dtInicio)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.lblLeft)
    Me.Controls.Add(Me.SolarPanel1)
    Me.Controls.Add(Me.SolarBarraMenu)
    Me.Controls.Add(Me.ShapeContainer1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Name = "frmSpedFiscal"
    Me.Opacity = 0R
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Gerador de Arquivo Sped Fiscal"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.SolarPanel1.ResumeLayout(False)
    Me.SolarPanel1.PerformLayout()
    CType(Me.picInfoCoi, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SolarBarraMenu.ResumeLayout(False)
    Me.SolarPanel2.ResumeLayout(False)
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
