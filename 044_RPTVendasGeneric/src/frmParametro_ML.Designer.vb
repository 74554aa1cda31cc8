<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametro_ML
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametro_ML))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optGrafico = New System.Windows.Forms.RadioButton()
        Me.optDetalhado = New System.Windows.Forms.RadioButton()
        Me.optAgrupado = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SolarSeparator1 = New Solar.Core.SolarSeparator()
        Me.txtCVend = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optNão = New System.Windows.Forms.RadioButton()
        Me.optSim = New System.Windows.Forms.RadioButton()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox3.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'optGrafico
        '
        Me.optGrafico.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optGrafico.Location = New System.Drawing.Point(529, 128)
        Me.optGrafico.Name = "optGrafico"
        Me.optGrafico.Size = New System.Drawing.Size(87, 23)
        Me.optGrafico.TabIndex = 25
        Me.optGrafico.Text = "Gráfico"
        Me.ToolTip1.SetToolTip(Me.optGrafico, "Com esta opção marcada" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você tera uma vi" & _
        "são do relatório em forma de Gráficos")
        '
        'optDetalhado
        '
        Me.optDetalhado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDetalhado.Location = New System.Drawing.Point(530, 106)
        Me.optDetalhado.Name = "optDetalhado"
        Me.optDetalhado.Size = New System.Drawing.Size(87, 23)
        Me.optDetalhado.TabIndex = 6
        Me.optDetalhado.Text = "Detalhado"
        Me.ToolTip1.SetToolTip(Me.optDetalhado, "Com esta opção marcada" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Você terá uyma visão" & _
        " item a item das informações que compõe o relatório.")
        '
        'optAgrupado
        '
        Me.optAgrupado.Checked = True
        Me.optAgrupado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAgrupado.Location = New System.Drawing.Point(530, 85)
        Me.optAgrupado.Name = "optAgrupado"
        Me.optAgrupado.Size = New System.Drawing.Size(96, 23)
        Me.optAgrupado.TabIndex = 5
        Me.optAgrupado.TabStop = True
        Me.optAgrupado.Text = "Agrupado"
        Me.ToolTip1.SetToolTip(Me.optAgrupado, "Agrupa o resultado mostrando a margem da venda em uma Linha por venda.")
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(742, 129)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox1.TabIndex = 26
        Me.CheckBox1.Text = "Agrupar"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Remove todo e qualquer detalhamento da Impressão em alguns dos modelos selecionad" & _
        "os.")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tm1
        '
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'tm2
        '
        '
        'btnDesistir
        '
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
        Me.btnDesistir.Location = New System.Drawing.Point(570, 221)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 4
        Me.btnDesistir.Text = "Desistir"
        Me.btnDesistir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnDesistir.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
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
        Me.btnImprimir.Location = New System.Drawing.Point(692, 221)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 3
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.CheckBox1)
        Me.NsGroupBox1.Controls.Add(Me.optGrafico)
        Me.NsGroupBox1.Controls.Add(Me.optDetalhado)
        Me.NsGroupBox1.Controls.Add(Me.optAgrupado)
        Me.NsGroupBox1.Controls.Add(Me.Label1)
        Me.NsGroupBox1.Controls.Add(Me.SolarSeparator1)
        Me.NsGroupBox1.Controls.Add(Me.txtCVend)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel1)
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox3)
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox2)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(811, 172)
        Me.NsGroupBox1.TabIndex = 77957
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Escolha as Opções para este Relatório -Definições como Período,ção podem ser Sele" & _
    "cinadas Abaixo para criação de Seu Relatório"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(526, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 18)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Outras Opções para o Relatório"
        '
        'SolarSeparator1
        '
        Me.SolarSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SolarSeparator1.AutoSize = True
        Me.SolarSeparator1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SolarSeparator1.Font = New System.Drawing.Font("Microsoft Sans Serif", 70.0!)
        Me.SolarSeparator1.Location = New System.Drawing.Point(522, 56)
        Me.SolarSeparator1.Name = "SolarSeparator1"
        Me.SolarSeparator1.Size = New System.Drawing.Size(2, 109)
        Me.SolarSeparator1.TabIndex = 12
        '
        'txtCVend
        '
        Me.txtCVend.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCVend.ArrowPersonalized = False
        Me.txtCVend.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.MSWord
        Me.txtCVend.BackColor = System.Drawing.SystemColors.Window
        Me.txtCVend.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCVend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCVend.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCVend.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Big
        Me.txtCVend.Location = New System.Drawing.Point(11, 77)
        Me.txtCVend.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numero
        Me.txtCVend.MEUDecimais = 2
        Me.txtCVend.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCVend.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCVend.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCVend.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCVend.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCVend.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Cod1
        Me.txtCVend.Name = "txtCVend"
        Me.txtCVend.PassaFoco = Nothing
        Me.txtCVend.Size = New System.Drawing.Size(505, 27)
        Me.txtCVend.SizeHeight = 25
        Me.txtCVend.TabIndex = 0
        Me.txtCVend.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCVend.UF = Nothing
        Me.txtCVend.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCVend.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Automatico
        Me.txtCVend.WaterMarkText = "Selecione o Vendedor (Opcional)"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel1.Location = New System.Drawing.Point(6, 46)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(197, 28)
        Me.SolarLabel1.TabIndex = 4
        Me.SolarLabel1.Text = "Escolha o Vendedor *"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox3.Controls.Add(Me.dtFim)
        Me.NsGroupBox3.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox3.Controls.Add(Me.dtIni)
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(11, 123)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(505, 44)
        Me.NsGroupBox3.TabIndex = 2
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Movimentados Entre os Períodos de"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel5.Location = New System.Drawing.Point(330, 16)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 13
        Me.SolarLabel5.Text = "Fim :"
        '
        'dtFim
        '
        Me.dtFim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.None
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(374, 13)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(123, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 2
        Me.dtFim.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel4.Location = New System.Drawing.Point(149, 16)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 12
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.None
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(201, 13)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(123, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 1
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optNão)
        Me.NsGroupBox2.Controls.Add(Me.optSim)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(515, 19)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(289, 30)
        Me.NsGroupBox2.TabIndex = 1
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de Imprimir"
        '
        'optNão
        '
        Me.optNão.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNão.Location = New System.Drawing.Point(213, 10)
        Me.optNão.Name = "optNão"
        Me.optNão.Size = New System.Drawing.Size(70, 16)
        Me.optNão.TabIndex = 8
        Me.optNão.Text = "Não"
        '
        'optSim
        '
        Me.optSim.Checked = True
        Me.optSim.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optSim.Location = New System.Drawing.Point(137, 10)
        Me.optSim.Name = "optSim"
        Me.optSim.Size = New System.Drawing.Size(70, 16)
        Me.optSim.TabIndex = 7
        Me.optSim.TabStop = True
        Me.optSim.Text = "Sim"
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(818, 42)
        Me.SolarBarraMenu.TabIndex = 77956
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 3)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(384, 37)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Margem de Lucro em Vendas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(761, 9)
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
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 276)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(818, 28)
        Me.SolarPanel1.TabIndex = 77955
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(522, 7)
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
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 234)
        Me.lblLeft.TabIndex = 78178
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(814, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 234)
        Me.Label2.TabIndex = 78179
        '
        'frmParametro_ML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(818, 304)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParametro_ML"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Margem de Lucro - Parâmetros"
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox3.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As PictureBox
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents NsGroupBox1 As GroupBox
    Friend WithEvents NsGroupBox2 As GroupBox
    Friend WithEvents optSim As RadioButton
    Friend WithEvents optNão As RadioButton
    Friend WithEvents NsGroupBox3 As GroupBox
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents txtCVend As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents SolarSeparator1 As Solar.Core.SolarSeparator
    Friend WithEvents Label1 As Label
    Friend WithEvents optDetalhado As RadioButton
    Friend WithEvents optAgrupado As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents tm1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents tm2 As Timer
    Friend WithEvents optGrafico As RadioButton
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents lblLeft As Label
    Friend WithEvents Label2 As Label
End Class
