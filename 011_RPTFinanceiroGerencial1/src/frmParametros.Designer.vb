<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmParametros
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametros))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkbanco = New System.Windows.Forms.CheckBox()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ChromeCheckbox1 = New System.Windows.Forms.CheckBox()
        Me.NsGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optPpR = New System.Windows.Forms.RadioButton()
        Me.optRpP = New System.Windows.Forms.RadioButton()
        Me.optOriginal = New System.Windows.Forms.RadioButton()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.chkRecebimentos = New System.Windows.Forms.CheckBox()
        Me.chkPagamentos = New System.Windows.Forms.CheckBox()
        Me.chkAgrup = New System.Windows.Forms.CheckBox()
        Me.chkSemM = New System.Windows.Forms.CheckBox()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.KachClazz2 = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optVerN = New System.Windows.Forms.RadioButton()
        Me.optVerS = New System.Windows.Forms.RadioButton()
        Me.KachClazz1 = New System.Windows.Forms.Label()
        Me.cboFiltrar = New Solar.Core.SolarComboBox_()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.dtIni = New Solar.Core.SolarDataPicker_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox3.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.NsGroupBox2.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'chkbanco
        '
        Me.chkbanco.Checked = True
        Me.chkbanco.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbanco.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkbanco.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkbanco.Location = New System.Drawing.Point(7, 255)
        Me.chkbanco.Name = "chkbanco"
        Me.chkbanco.Size = New System.Drawing.Size(166, 20)
        Me.chkbanco.TabIndex = 7
        Me.chkbanco.Text = "Operações Bancárias"
        Me.ToolTip1.SetToolTip(Me.chkbanco, resources.GetString("chkbanco.ToolTip"))
        '
        'txtCConta
        '
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.BackColor = System.Drawing.SystemColors.Window
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCConta.Location = New System.Drawing.Point(117, 152)
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Combinado
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Nothing
        Me.txtCConta.Size = New System.Drawing.Size(474, 27)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 2
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Digite o número da cona gerencial ou clique neste campo e pressione Enter para pe" &
        "squisar pela conta desejada.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCConta.WaterMarkText = "Código - Descrição daConta Gerencial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 18)
        Me.Label1.TabIndex = 77960
        Me.Label1.Text = "Remover da Pesquisa"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ChromeCheckbox1
        '
        Me.ChromeCheckbox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeCheckbox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.ChromeCheckbox1.Location = New System.Drawing.Point(107, 288)
        Me.ChromeCheckbox1.Name = "ChromeCheckbox1"
        Me.ChromeCheckbox1.Size = New System.Drawing.Size(123, 20)
        Me.ChromeCheckbox1.TabIndex = 78083
        Me.ChromeCheckbox1.Text = "Nenhum"
        '
        'NsGroupBox3
        '
        Me.NsGroupBox3.Controls.Add(Me.optPpR)
        Me.NsGroupBox3.Controls.Add(Me.optRpP)
        Me.NsGroupBox3.Controls.Add(Me.optOriginal)
        Me.NsGroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox3.Location = New System.Drawing.Point(349, 191)
        Me.NsGroupBox3.Name = "NsGroupBox3"
        Me.NsGroupBox3.Size = New System.Drawing.Size(241, 76)
        Me.NsGroupBox3.TabIndex = 78082
        Me.NsGroupBox3.TabStop = False
        Me.NsGroupBox3.Text = "Manter na ordem"
        '
        'optPpR
        '
        Me.optPpR.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPpR.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPpR.Location = New System.Drawing.Point(93, 54)
        Me.optPpR.Name = "optPpR"
        Me.optPpR.Size = New System.Drawing.Size(143, 19)
        Me.optPpR.TabIndex = 12
        Me.optPpR.Text = "Pagas para Recebidas"
        '
        'optRpP
        '
        Me.optRpP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRpP.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRpP.Location = New System.Drawing.Point(94, 33)
        Me.optRpP.Name = "optRpP"
        Me.optRpP.Size = New System.Drawing.Size(143, 19)
        Me.optRpP.TabIndex = 11
        Me.optRpP.Text = "Recebidas para Pagas"
        '
        'optOriginal
        '
        Me.optOriginal.Checked = True
        Me.optOriginal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optOriginal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optOriginal.Location = New System.Drawing.Point(94, 15)
        Me.optOriginal.Name = "optOriginal"
        Me.optOriginal.Size = New System.Drawing.Size(143, 20)
        Me.optOriginal.TabIndex = 10
        Me.optOriginal.TabStop = True
        Me.optOriginal.Text = "Classificação"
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
        Me.btnDesistir.Location = New System.Drawing.Point(349, 273)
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
        Me.btnImprimir.Location = New System.Drawing.Point(471, 273)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 3
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'chkRecebimentos
        '
        Me.chkRecebimentos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkRecebimentos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkRecebimentos.Location = New System.Drawing.Point(7, 301)
        Me.chkRecebimentos.Name = "chkRecebimentos"
        Me.chkRecebimentos.Size = New System.Drawing.Size(123, 20)
        Me.chkRecebimentos.TabIndex = 9
        Me.chkRecebimentos.Text = "Recebimentos"
        '
        'chkPagamentos
        '
        Me.chkPagamentos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkPagamentos.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkPagamentos.Location = New System.Drawing.Point(7, 278)
        Me.chkPagamentos.Name = "chkPagamentos"
        Me.chkPagamentos.Size = New System.Drawing.Size(114, 20)
        Me.chkPagamentos.TabIndex = 8
        Me.chkPagamentos.Text = "Pagamentos"
        '
        'chkAgrup
        '
        Me.chkAgrup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkAgrup.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkAgrup.Location = New System.Drawing.Point(7, 232)
        Me.chkAgrup.Name = "chkAgrup"
        Me.chkAgrup.Size = New System.Drawing.Size(166, 20)
        Me.chkAgrup.TabIndex = 6
        Me.chkAgrup.Text = "Agrupadoras"
        '
        'chkSemM
        '
        Me.chkSemM.Checked = True
        Me.chkSemM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSemM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkSemM.ForeColor = System.Drawing.Color.SteelBlue
        Me.chkSemM.Location = New System.Drawing.Point(7, 209)
        Me.chkSemM.Name = "chkSemM"
        Me.chkSemM.Size = New System.Drawing.Size(166, 20)
        Me.chkSemM.TabIndex = 5
        Me.chkSemM.Text = "Contas sem Movimento"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(5, 156)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel1.TabIndex = 77958
        Me.SolarLabel1.Text = "Conta Gerencial"
        '
        'KachClazz2
        '
        Me.KachClazz2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz2.ForeColor = System.Drawing.Color.SteelBlue
        Me.KachClazz2.Location = New System.Drawing.Point(4, 130)
        Me.KachClazz2.Name = "KachClazz2"
        Me.KachClazz2.Size = New System.Drawing.Size(160, 23)
        Me.KachClazz2.TabIndex = 77956
        Me.KachClazz2.Text = "Ou apenas da conta"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.NsGroupBox2)
        Me.NsGroupBox1.Controls.Add(Me.KachClazz1)
        Me.NsGroupBox1.Controls.Add(Me.cboFiltrar)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel5)
        Me.NsGroupBox1.Controls.Add(Me.dtFim)
        Me.NsGroupBox1.Controls.Add(Me.SolarLabel4)
        Me.NsGroupBox1.Controls.Add(Me.dtIni)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(7, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(594, 88)
        Me.NsGroupBox1.TabIndex = 77955
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Que estejam entre o período informado"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optVerN)
        Me.NsGroupBox2.Controls.Add(Me.optVerS)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(359, 0)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(224, 52)
        Me.NsGroupBox2.TabIndex = 77959
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optVerN
        '
        Me.optVerN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerN.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerN.Location = New System.Drawing.Point(158, 28)
        Me.optVerN.Name = "optVerN"
        Me.optVerN.Size = New System.Drawing.Size(58, 16)
        Me.optVerN.TabIndex = 1
        Me.optVerN.Text = "Não"
        '
        'optVerS
        '
        Me.optVerS.Checked = True
        Me.optVerS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optVerS.ForeColor = System.Drawing.Color.SteelBlue
        Me.optVerS.Location = New System.Drawing.Point(96, 28)
        Me.optVerS.Name = "optVerS"
        Me.optVerS.Size = New System.Drawing.Size(58, 16)
        Me.optVerS.TabIndex = 0
        Me.optVerS.TabStop = True
        Me.optVerS.Text = "Sim"
        '
        'KachClazz1
        '
        Me.KachClazz1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.KachClazz1.Location = New System.Drawing.Point(359, 61)
        Me.KachClazz1.Name = "KachClazz1"
        Me.KachClazz1.Size = New System.Drawing.Size(75, 23)
        Me.KachClazz1.TabIndex = 15
        Me.KachClazz1.Text = "Filtrar por"
        '
        'cboFiltrar
        '
        Me.cboFiltrar.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboFiltrar.ArrowPersonalized = False
        Me.cboFiltrar.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Solido
        Me.cboFiltrar.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboFiltrar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiltrar.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboFiltrar.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medium
        Me.cboFiltrar.FormattingEnabled = True
        Me.cboFiltrar.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboFiltrar.Items.AddRange(New Object() {"Movimento", "Emissão", "Vencimento"})
        Me.cboFiltrar.Location = New System.Drawing.Point(433, 58)
        Me.cboFiltrar.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboFiltrar.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboFiltrar.MEULostFocusColor = System.Drawing.Color.White
        Me.cboFiltrar.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboFiltrar.MEUWatermark = "Opcional"
        Me.cboFiltrar.Name = "cboFiltrar"
        Me.cboFiltrar.PassaFoco = Nothing
        Me.cboFiltrar.Size = New System.Drawing.Size(151, 25)
        Me.cboFiltrar.SizeHeight = 27
        Me.cboFiltrar.TabIndex = 13
        Me.cboFiltrar.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboFiltrar.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Sim
        Me.cboFiltrar.WaterMarkText = "Opcional"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel5.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel5.Location = New System.Drawing.Point(186, 61)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(38, 19)
        Me.SolarLabel5.TabIndex = 13
        Me.SolarLabel5.Text = "Fim :"
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Solido
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medium
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(230, 58)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(123, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 1
        Me.dtFim.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Medium
        Me.SolarLabel4.ForeColor = System.Drawing.Color.SteelBlue
        Me.SolarLabel4.Location = New System.Drawing.Point(5, 61)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(48, 19)
        Me.SolarLabel4.TabIndex = 12
        Me.SolarLabel4.Text = "Início :"
        '
        'dtIni
        '
        Me.dtIni.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtIni.ArrowPersonalized = False
        Me.dtIni.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Solido
        Me.dtIni.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtIni.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtIni.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Medium
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(59, 57)
        Me.dtIni.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtIni.MEULostFocusColor = System.Drawing.Color.White
        Me.dtIni.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(123, 25)
        Me.dtIni.SizeHeight = 25
        Me.dtIni.TabIndex = 0
        Me.dtIni.Value = New Date(2017, 6, 16, 0, 0, 0, 0)
        Me.dtIni.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtIni.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 328)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(602, 28)
        Me.SolarPanel1.TabIndex = 77954
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(251, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(602, 42)
        Me.SolarBarraMenu.TabIndex = 77953
        '
        'lblRotulo
        '
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(50, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(460, 33)
        Me.lblRotulo.TabIndex = 18
        Me.lblRotulo.Text = "Relatório Gerencial"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(545, 9)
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
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 286)
        Me.lblLeft.TabIndex = 78178
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label2.Location = New System.Drawing.Point(598, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 286)
        Me.Label2.TabIndex = 78179
        '
        'frmParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(602, 356)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.ChromeCheckbox1)
        Me.Controls.Add(Me.NsGroupBox3)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.chkRecebimentos)
        Me.Controls.Add(Me.chkPagamentos)
        Me.Controls.Add(Me.chkbanco)
        Me.Controls.Add(Me.chkAgrup)
        Me.Controls.Add(Me.chkSemM)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCConta)
        Me.Controls.Add(Me.SolarLabel1)
        Me.Controls.Add(Me.KachClazz2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParametros"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relaório Gerencial"
        Me.NsGroupBox3.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.NsGroupBox1.PerformLayout()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KachClazz2 As System.Windows.Forms.Label
    Friend WithEvents txtCConta As Solar.Core.SolarTextBox_
    Friend WithEvents SolarLabel1 As Solar.Core.SolarLabel
    Friend WithEvents dtIni As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel4 As Solar.Core.SolarLabel
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents SolarLabel5 As Solar.Core.SolarLabel
    Friend WithEvents cboFiltrar As Solar.Core.SolarComboBox_
    Friend WithEvents KachClazz1 As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optVerN As System.Windows.Forms.RadioButton
    Friend WithEvents optVerS As System.Windows.Forms.RadioButton
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSemM As System.Windows.Forms.CheckBox
    Friend WithEvents chkAgrup As System.Windows.Forms.CheckBox
    Friend WithEvents chkbanco As System.Windows.Forms.CheckBox
    Friend WithEvents chkPagamentos As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecebimentos As System.Windows.Forms.CheckBox
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents NsGroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optPpR As System.Windows.Forms.RadioButton
    Friend WithEvents optRpP As System.Windows.Forms.RadioButton
    Friend WithEvents optOriginal As System.Windows.Forms.RadioButton
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ChromeCheckbox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
