Partial Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConcChequeTerceiros))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDigitalizar = New System.Windows.Forms.Button()
        Me.dtEnv = New System.Windows.Forms.DateTimePicker()
        Me.lblDTEmis = New System.Windows.Forms.Label()
        Me.lblOrigem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.dtDTEmis = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgvScanner = New System.Windows.Forms.DataGridView()
        Me.DOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caminho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.picImagemX = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picEditDEmis = New System.Windows.Forms.PictureBox()
        Me.picEditOrigem = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.txtEnv = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.cboStatus = New Solar.Core.SolarComboBox_()
        Me.SolarLabel12 = New Solar.Core.SolarLabel()
        Me.SolarLabel8 = New Solar.Core.SolarLabel()
        Me.txtCEmit = New Solar.Core.SolarTextBox_()
        Me.SolarLabel10 = New Solar.Core.SolarLabel()
        Me.txtCPort = New Solar.Core.SolarTextBox_()
        Me.txtCCor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel7 = New Solar.Core.SolarLabel()
        Me.txtAgencia = New Solar.Core.SolarTextBox_()
        Me.SolarLabel6 = New Solar.Core.SolarLabel()
        Me.txtValor = New Solar.Core.SolarTextBox_()
        Me.SolarLabel9 = New Solar.Core.SolarLabel()
        Me.SolarLabel5 = New Solar.Core.SolarLabel()
        Me.txtBanco = New Solar.Core.SolarTextBox_()
        Me.SolarLabel4 = New Solar.Core.SolarLabel()
        Me.mskDVenc = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel2 = New Solar.Core.SolarLabel()
        Me.mskDMov = New Solar.Core.SolarDataPicker_()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.SolarLabel1 = New Solar.Core.SolarLabel()
        Me.SolarTextBox_1 = New Solar.Core.SolarTextBox_()
        Me.SolarLabel16 = New Solar.Core.SolarLabel()
        Me.SolarLabel15 = New Solar.Core.SolarLabel()
        Me.txtDocBanco = New Solar.Core.SolarTextBox_()
        Me.SolarLabel14 = New Solar.Core.SolarLabel()
        Me.txtObsBanco = New Solar.Core.SolarTextBox_()
        Me.mskdEnvj = New Solar.Core.SolarLabel()
        Me.mskDEnv = New Solar.Core.SolarDataPicker_()
        Me.SolarLabel13 = New Solar.Core.SolarLabel()
        Me.txtCDest = New Solar.Core.SolarTextBox_()
        Me.SolarLabel11 = New Solar.Core.SolarLabel()
        Me.cboBanco = New Solar.Core.SolarComboBox_()
        Me.txtOrigem = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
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
        Me.Label3.Location = New System.Drawing.Point(894, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 524)
        Me.Label3.TabIndex = 78203
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 524)
        Me.lblLeft.TabIndex = 78202
        '
        'tm1
        '
        Me.tm1.Enabled = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(34, 66)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 36)
        Me.Button4.TabIndex = 78320
        Me.Button4.Tag = "t"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button4, "Trocar Imagem")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.okBranco32
        Me.Button3.Location = New System.Drawing.Point(150, 195)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(58, 74)
        Me.Button3.TabIndex = 78319
        Me.Button3.Tag = "t"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para CONFIRMAR A FOTO.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(28, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 36)
        Me.Button2.TabIndex = 78318
        Me.Button2.Tag = "t"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou " &
        "Recebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Maroon
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(18, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 80)
        Me.Button1.TabIndex = 78317
        Me.Button1.Text = "Apagar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique aqui para apagar a Digitalização referente ao Documento Selecionado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTA.: isto apagará també" &
        "m o arquivo na pasta.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnDigitalizar
        '
        Me.btnDigitalizar.BackColor = System.Drawing.Color.Olive
        Me.btnDigitalizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigitalizar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalizar.ForeColor = System.Drawing.Color.White
        Me.btnDigitalizar.Image = CType(resources.GetObject("btnDigitalizar.Image"), System.Drawing.Image)
        Me.btnDigitalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDigitalizar.Location = New System.Drawing.Point(18, 300)
        Me.btnDigitalizar.Name = "btnDigitalizar"
        Me.btnDigitalizar.Size = New System.Drawing.Size(116, 82)
        Me.btnDigitalizar.TabIndex = 78316
        Me.btnDigitalizar.Text = "Digitalizar"
        Me.btnDigitalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnDigitalizar, "Clique aqui para DIGITALIZAR o documento  que  IDENTIFICA o Pagamento ou Recebime" &
        "nto")
        Me.btnDigitalizar.UseVisualStyleBackColor = False
        '
        'dtEnv
        '
        Me.dtEnv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEnv.CustomFormat = " "
        Me.dtEnv.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEnv.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEnv.Location = New System.Drawing.Point(493, 133)
        Me.dtEnv.Name = "dtEnv"
        Me.dtEnv.Size = New System.Drawing.Size(113, 25)
        Me.dtEnv.TabIndex = 78338
        Me.ToolTip1.SetToolTip(Me.dtEnv, "Só preencher isso em caso de ENVIO para SEU BANCO , caso contrário não altere nad" &
        "a aqui.")
        '
        'lblDTEmis
        '
        Me.lblDTEmis.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblDTEmis.ForeColor = System.Drawing.Color.Red
        Me.lblDTEmis.Location = New System.Drawing.Point(664, 46)
        Me.lblDTEmis.Name = "lblDTEmis"
        Me.lblDTEmis.Size = New System.Drawing.Size(166, 36)
        Me.lblDTEmis.TabIndex = 78225
        Me.lblDTEmis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOrigem
        '
        Me.lblOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblOrigem.ForeColor = System.Drawing.Color.Red
        Me.lblOrigem.Location = New System.Drawing.Point(309, 46)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(252, 36)
        Me.lblOrigem.TabIndex = 78223
        Me.lblOrigem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(190, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 36)
        Me.Label1.TabIndex = 78222
        Me.Label1.Text = "ORIGEM:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(50, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 36)
        Me.Label14.TabIndex = 78221
        Me.Label14.Text = "ID:"
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(98, 46)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(92, 36)
        Me.lblID.TabIndex = 78220
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dtDTEmis
        '
        Me.dtDTEmis.CalendarFont = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Font = New System.Drawing.Font("Segoe UI", 15.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDTEmis.Location = New System.Drawing.Point(664, 46)
        Me.dtDTEmis.Name = "dtDTEmis"
        Me.dtDTEmis.Size = New System.Drawing.Size(158, 35)
        Me.dtDTEmis.TabIndex = 78229
        Me.dtDTEmis.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(581, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 36)
        Me.Label2.TabIndex = 78224
        Me.Label2.Text = "DATA:"
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -6
        Me.LineShape1.X2 = 948
        Me.LineShape1.Y1 = 86
        Me.LineShape1.Y2 = 86
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(898, 594)
        Me.ShapeContainer1.TabIndex = 78230
        Me.ShapeContainer1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dtEnv)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtEnv)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape9)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.btnGravar)
        Me.Panel1.Controls.Add(Me.lblMensagem)
        Me.Panel1.Controls.Add(Me.dgvScanner)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnDigitalizar)
        Me.Panel1.Controls.Add(Me.SolarLabel12)
        Me.Panel1.Controls.Add(Me.txtObs)
        Me.Panel1.Controls.Add(Me.SolarLabel8)
        Me.Panel1.Controls.Add(Me.txtCEmit)
        Me.Panel1.Controls.Add(Me.SolarLabel10)
        Me.Panel1.Controls.Add(Me.txtCPort)
        Me.Panel1.Controls.Add(Me.txtCCor)
        Me.Panel1.Controls.Add(Me.SolarLabel7)
        Me.Panel1.Controls.Add(Me.txtAgencia)
        Me.Panel1.Controls.Add(Me.SolarLabel6)
        Me.Panel1.Controls.Add(Me.txtValor)
        Me.Panel1.Controls.Add(Me.SolarLabel9)
        Me.Panel1.Controls.Add(Me.SolarLabel5)
        Me.Panel1.Controls.Add(Me.txtBanco)
        Me.Panel1.Controls.Add(Me.SolarLabel4)
        Me.Panel1.Controls.Add(Me.mskDVenc)
        Me.Panel1.Controls.Add(Me.SolarLabel2)
        Me.Panel1.Controls.Add(Me.mskDMov)
        Me.Panel1.Controls.Add(Me.txtDoc)
        Me.Panel1.Controls.Add(Me.SolarLabel1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(29, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(837, 466)
        Me.Panel1.TabIndex = 78231
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(440, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 78337
        Me.Label5.Text = "Envio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(15, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 78334
        Me.Label4.Text = "Destino"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(612, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 78327
        Me.Label16.Text = "Status"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Green
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.okBranco32
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(610, 210)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(213, 85)
        Me.btnGravar.TabIndex = 78274
        Me.btnGravar.Text = "Gravar Alterações."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'lblMensagem
        '
        Me.lblMensagem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem.BackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.BorderSize = 0
        Me.lblMensagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem.Image = CType(resources.GetObject("lblMensagem.Image"), System.Drawing.Image)
        Me.lblMensagem.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMensagem.Location = New System.Drawing.Point(310, 381)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(383, 70)
        Me.lblMensagem.TabIndex = 78309
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgvScanner
        '
        Me.dgvScanner.AllowDrop = True
        Me.dgvScanner.AllowUserToAddRows = False
        Me.dgvScanner.AllowUserToDeleteRows = False
        Me.dgvScanner.AllowUserToResizeRows = False
        Me.dgvScanner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvScanner.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvScanner.BackgroundColor = System.Drawing.Color.White
        Me.dgvScanner.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScanner.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvScanner.ColumnHeadersHeight = 31
        Me.dgvScanner.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOC, Me.ORIGEM, Me.Caminho, Me.DMov, Me.TipoAnexo})
        Me.dgvScanner.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScanner.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvScanner.EnableHeadersVisualStyles = False
        Me.dgvScanner.GridColor = System.Drawing.Color.White
        Me.dgvScanner.Location = New System.Drawing.Point(140, 300)
        Me.dgvScanner.Name = "dgvScanner"
        Me.dgvScanner.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScanner.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvScanner.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvScanner.Size = New System.Drawing.Size(683, 163)
        Me.dgvScanner.TabIndex = 78325
        '
        'DOC
        '
        Me.DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOC.DataPropertyName = "DOC"
        Me.DOC.HeaderText = "Documento"
        Me.DOC.Name = "DOC"
        Me.DOC.ReadOnly = True
        Me.DOC.ToolTipText = "Duplo clique abrirá o anexo."
        '
        'ORIGEM
        '
        Me.ORIGEM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEM.DataPropertyName = "ORIGEM"
        Me.ORIGEM.HeaderText = "ID"
        Me.ORIGEM.Name = "ORIGEM"
        Me.ORIGEM.ReadOnly = True
        Me.ORIGEM.ToolTipText = "Duplo clique abrirá o anexo."
        '
        'Caminho
        '
        Me.Caminho.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Caminho.DataPropertyName = "Caminho"
        Me.Caminho.HeaderText = "Caminho"
        Me.Caminho.Name = "Caminho"
        Me.Caminho.ReadOnly = True
        Me.Caminho.ToolTipText = "Duplo clique abrirá o anexo."
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        Me.DMov.HeaderText = "Dada"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.ToolTipText = "Duplo clique abrirá o anexo."
        Me.DMov.Width = 95
        '
        'TipoAnexo
        '
        Me.TipoAnexo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoAnexo.DataPropertyName = "TipoAnexo"
        Me.TipoAnexo.HeaderText = "Tipo "
        Me.TipoAnexo.Name = "TipoAnexo"
        Me.TipoAnexo.ReadOnly = True
        Me.TipoAnexo.ToolTipText = "Duplo clique abrirá o anexo."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SolarTextBox_1)
        Me.GroupBox1.Controls.Add(Me.SolarLabel16)
        Me.GroupBox1.Controls.Add(Me.SolarLabel15)
        Me.GroupBox1.Controls.Add(Me.txtDocBanco)
        Me.GroupBox1.Controls.Add(Me.SolarLabel14)
        Me.GroupBox1.Controls.Add(Me.txtObsBanco)
        Me.GroupBox1.Controls.Add(Me.mskdEnvj)
        Me.GroupBox1.Controls.Add(Me.mskDEnv)
        Me.GroupBox1.Controls.Add(Me.SolarLabel13)
        Me.GroupBox1.Controls.Add(Me.txtCDest)
        Me.GroupBox1.Controls.Add(Me.SolarLabel11)
        Me.GroupBox1.Controls.Add(Me.cboBanco)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(18, 477)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(805, 175)
        Me.GroupBox1.TabIndex = 78324
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mandar para Conta / Depositar"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 22)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(799, 150)
        Me.ShapeContainer2.TabIndex = 78275
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -168
        Me.LineShape3.X2 = 967
        Me.LineShape3.Y1 = -18
        Me.LineShape3.Y2 = -18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(378, 548)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 16)
        Me.Label8.TabIndex = 78329
        Me.Label8.Text = "Conta Gerencial"
        Me.Label8.Visible = False
        '
        'picImagem
        '
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagem.Image = CType(resources.GetObject("picImagem.Image"), System.Drawing.Image)
        Me.picImagem.Location = New System.Drawing.Point(90, 12)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(169, 90)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagem.TabIndex = 78323
        Me.picImagem.TabStop = False
        Me.picImagem.Tag = "v"
        '
        'picImagemX
        '
        Me.picImagemX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagemX.Image = CType(resources.GetObject("picImagemX.Image"), System.Drawing.Image)
        Me.picImagemX.Location = New System.Drawing.Point(133, 105)
        Me.picImagemX.Name = "picImagemX"
        Me.picImagemX.Size = New System.Drawing.Size(332, 33)
        Me.picImagemX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagemX.TabIndex = 78322
        Me.picImagemX.TabStop = False
        Me.picImagemX.Tag = "v"
        Me.picImagemX.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label6.Location = New System.Drawing.Point(14, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 408)
        Me.Label6.TabIndex = 78265
        '
        'picEditDEmis
        '
        Me.picEditDEmis.Image = My.Resources.Resources.lapisPreto16
        Me.picEditDEmis.Location = New System.Drawing.Point(836, 55)
        Me.picEditDEmis.Name = "picEditDEmis"
        Me.picEditDEmis.Size = New System.Drawing.Size(16, 24)
        Me.picEditDEmis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditDEmis.TabIndex = 78227
        Me.picEditDEmis.TabStop = False
        Me.picEditDEmis.Tag = "a"
        Me.picEditDEmis.Visible = False
        '
        'picEditOrigem
        '
        Me.picEditOrigem.Image = My.Resources.Resources.lapisPreto16
        Me.picEditOrigem.Location = New System.Drawing.Point(567, 55)
        Me.picEditOrigem.Name = "picEditOrigem"
        Me.picEditOrigem.Size = New System.Drawing.Size(16, 24)
        Me.picEditOrigem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditOrigem.TabIndex = 78226
        Me.picEditOrigem.TabStop = False
        Me.picEditOrigem.Tag = "a"
        Me.picEditOrigem.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.picImagem)
        Me.Panel2.Controls.Add(Me.picImagemX)
        Me.Panel2.Location = New System.Drawing.Point(885, 358)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(211, 164)
        Me.Panel2.TabIndex = 78339
        Me.Panel2.Visible = False
        '
        'txtCConta
        '
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtCConta.BackColor = System.Drawing.Color.White
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCConta.Location = New System.Drawing.Point(503, 545)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.txtObs
        Me.txtCConta.Size = New System.Drawing.Size(466, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 15
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abr" &
        "ir a caixa de PESQUISA.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.Visible = False
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtCConta.WaterMarkText = "Conta Gerencial"
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtObs.Location = New System.Drawing.Point(18, 211)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.Size = New System.Drawing.Size(588, 83)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 78276
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtObs.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'txtEnv
        '
        Me.txtEnv.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtEnv.ArrowPersonalized = False
        Me.txtEnv.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtEnv.BackColor = System.Drawing.Color.White
        Me.txtEnv.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtEnv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEnv.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEnv.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtEnv.Location = New System.Drawing.Point(82, 133)
        Me.txtEnv.MaxLength = 888888
        Me.txtEnv.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtEnv.MEUDecimais = 2
        Me.txtEnv.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtEnv.MEULostFocusColor = System.Drawing.Color.White
        Me.txtEnv.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtEnv.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtEnv.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtEnv.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtEnv.Name = "txtEnv"
        Me.txtEnv.PassaFoco = Me.txtCConta
        Me.txtEnv.Size = New System.Drawing.Size(352, 25)
        Me.txtEnv.SizeHeight = 25
        Me.txtEnv.TabIndex = 78333
        Me.txtEnv.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEnv, "Quem vai se Creditar com o CHEQUE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Geralmente é SUA EMPRESA")
        Me.txtEnv.UF = Nothing
        Me.txtEnv.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtEnv.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtEnv.WaterMarkText = "Creditado com o CHEQUE"
        '
        'SolarUIButtonRodape2
        '
        Me.SolarUIButtonRodape2.AutoSize = True
        Me.SolarUIButtonRodape2.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape2.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(126, 0)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape2.TabIndex = 78332
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape2, "No caso de ter escolhido um CHEQUE JÁ CADASTRADO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicando aqui você desfaz sua seleção.")
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        Me.SolarUIButtonRodape2.Visible = False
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
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.buscarAnexosPastaPreto16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(175, 0)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78331
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "Usar um Cheque EXISTENTE.")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        Me.SolarUIButtonRodape1.Visible = False
        '
        'SolarUIButtonRodape9
        '
        Me.SolarUIButtonRodape9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape9.AutoSize = True
        Me.SolarUIButtonRodape9.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape9.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape9.Image = My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(685, 42)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape9.TabIndex = 78330
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape9, "Destravar campo BANCO")
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        '
        'cboStatus
        '
        Me.cboStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboStatus.ArrowPersonalized = False
        Me.cboStatus.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Tradicional
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboStatus.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboStatus.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Normal
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboStatus.ItemHeight = 17
        Me.cboStatus.Items.AddRange(New Object() {"CONCILIAR", "CONCILIADO"})
        Me.cboStatus.Location = New System.Drawing.Point(671, 134)
        Me.cboStatus.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NUMEROS
        Me.cboStatus.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboStatus.MEULostFocusColor = System.Drawing.Color.White
        Me.cboStatus.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboStatus.MEUWatermark = "Opcional"
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.PassaFoco = Nothing
        Me.cboStatus.Size = New System.Drawing.Size(152, 25)
        Me.cboStatus.SizeHeight = 25
        Me.cboStatus.TabIndex = 78326
        Me.cboStatus.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboStatus.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.UnderLine
        Me.cboStatus.WaterMarkText = "Opcional"
        '
        'SolarLabel12
        '
        Me.SolarLabel12.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel12.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel12.ForeColor = System.Drawing.Color.White
        Me.SolarLabel12.Location = New System.Drawing.Point(17, 175)
        Me.SolarLabel12.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel12.Name = "SolarLabel12"
        Me.SolarLabel12.Size = New System.Drawing.Size(806, 30)
        Me.SolarLabel12.TabIndex = 78277
        Me.SolarLabel12.Text = "Observações"
        Me.SolarLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SolarLabel8
        '
        Me.SolarLabel8.AutoSize = True
        Me.SolarLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel8.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel8.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel8.Location = New System.Drawing.Point(497, 75)
        Me.SolarLabel8.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel8.Name = "SolarLabel8"
        Me.SolarLabel8.Size = New System.Drawing.Size(134, 19)
        Me.SolarLabel8.TabIndex = 78275
        Me.SolarLabel8.Text = "Emitente do Cheque"
        '
        'txtCEmit
        '
        Me.txtCEmit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCEmit.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCEmit.ArrowPersonalized = False
        Me.txtCEmit.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtCEmit.BackColor = System.Drawing.Color.White
        Me.txtCEmit.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCEmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEmit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCEmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCEmit.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCEmit.Location = New System.Drawing.Point(501, 100)
        Me.txtCEmit.MaxLength = 888888
        Me.txtCEmit.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtCEmit.MEUDecimais = 2
        Me.txtCEmit.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCEmit.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCEmit.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCEmit.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCEmit.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCEmit.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtCEmit.Name = "txtCEmit"
        Me.txtCEmit.PassaFoco = Me.txtEnv
        Me.txtCEmit.Size = New System.Drawing.Size(322, 25)
        Me.txtCEmit.SizeHeight = 25
        Me.txtCEmit.TabIndex = 78271
        Me.txtCEmit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCEmit, "Em nome de QUEM está o CHEQUE")
        Me.txtCEmit.UF = Nothing
        Me.txtCEmit.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCEmit.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtCEmit.WaterMarkText = "Queme é o DONO da conta do Cheque  ?"
        '
        'SolarLabel10
        '
        Me.SolarLabel10.AutoSize = True
        Me.SolarLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel10.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel10.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel10.Location = New System.Drawing.Point(202, 75)
        Me.SolarLabel10.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel10.Name = "SolarLabel10"
        Me.SolarLabel10.Size = New System.Drawing.Size(133, 19)
        Me.SolarLabel10.TabIndex = 78274
        Me.SolarLabel10.Text = "Portador do Cheque"
        '
        'txtCPort
        '
        Me.txtCPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCPort.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPort.ArrowPersonalized = False
        Me.txtCPort.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtCPort.BackColor = System.Drawing.Color.White
        Me.txtCPort.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPort.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPort.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCPort.Location = New System.Drawing.Point(206, 100)
        Me.txtCPort.MaxLength = 888888
        Me.txtCPort.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtCPort.MEUDecimais = 2
        Me.txtCPort.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPort.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPort.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCPort.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPort.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPort.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtCPort.Name = "txtCPort"
        Me.txtCPort.PassaFoco = Me.txtCEmit
        Me.txtCPort.Size = New System.Drawing.Size(289, 25)
        Me.txtCPort.SizeHeight = 25
        Me.txtCPort.TabIndex = 78270
        Me.txtCPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCPort, "Com quem estava o Cheque.")
        Me.txtCPort.UF = Nothing
        Me.txtCPort.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCPort.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtCPort.WaterMarkText = "Quem estava portando o cheque ?"
        '
        'txtCCor
        '
        Me.txtCCor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCor.ArrowPersonalized = False
        Me.txtCCor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtCCor.BackColor = System.Drawing.Color.Snow
        Me.txtCCor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCCor.Location = New System.Drawing.Point(95, 100)
        Me.txtCCor.MaxLength = 12
        Me.txtCCor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtCCor.MEUDecimais = 2
        Me.txtCCor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtCCor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCCor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCCor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtCCor.Name = "txtCCor"
        Me.txtCCor.PassaFoco = Me.txtCPort
        Me.txtCCor.Size = New System.Drawing.Size(105, 25)
        Me.txtCCor.SizeHeight = 25
        Me.txtCCor.TabIndex = 78269
        Me.txtCCor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCCor.UF = Nothing
        Me.txtCCor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtCCor.WaterMarkText = "Conta"
        '
        'SolarLabel7
        '
        Me.SolarLabel7.AutoSize = True
        Me.SolarLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel7.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel7.Location = New System.Drawing.Point(96, 75)
        Me.SolarLabel7.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel7.Name = "SolarLabel7"
        Me.SolarLabel7.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel7.TabIndex = 78273
        Me.SolarLabel7.Text = "Conta"
        '
        'txtAgencia
        '
        Me.txtAgencia.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgencia.ArrowPersonalized = False
        Me.txtAgencia.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtAgencia.BackColor = System.Drawing.Color.Snow
        Me.txtAgencia.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtAgencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgencia.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgencia.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtAgencia.Location = New System.Drawing.Point(18, 100)
        Me.txtAgencia.MaxLength = 12
        Me.txtAgencia.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtAgencia.MEUDecimais = 2
        Me.txtAgencia.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtAgencia.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgencia.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtAgencia.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtAgencia.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtAgencia.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtAgencia.Name = "txtAgencia"
        Me.txtAgencia.PassaFoco = Me.txtCCor
        Me.txtAgencia.Size = New System.Drawing.Size(71, 25)
        Me.txtAgencia.SizeHeight = 25
        Me.txtAgencia.TabIndex = 78268
        Me.txtAgencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAgencia.UF = Nothing
        Me.txtAgencia.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAgencia.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtAgencia.WaterMarkText = "AGencia"
        '
        'SolarLabel6
        '
        Me.SolarLabel6.AutoSize = True
        Me.SolarLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel6.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel6.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel6.Location = New System.Drawing.Point(14, 75)
        Me.SolarLabel6.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel6.Name = "SolarLabel6"
        Me.SolarLabel6.Size = New System.Drawing.Size(57, 19)
        Me.SolarLabel6.TabIndex = 78272
        Me.SolarLabel6.Text = "Agência"
        '
        'txtValor
        '
        Me.txtValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtValor.ArrowPersonalized = False
        Me.txtValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtValor.BackColor = System.Drawing.Color.Snow
        Me.txtValor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtValor.Location = New System.Drawing.Point(716, 42)
        Me.txtValor.MaxLength = 5
        Me.txtValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.TODOS
        Me.txtValor.MEUDecimais = 2
        Me.txtValor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtValor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Valores
        Me.txtValor.Name = "txtValor"
        Me.txtValor.PassaFoco = Me.txtAgencia
        Me.txtValor.Size = New System.Drawing.Size(107, 25)
        Me.txtValor.SizeHeight = 25
        Me.txtValor.TabIndex = 78266
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValor.UF = Nothing
        Me.txtValor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtValor.WaterMarkText = "0,00"
        '
        'SolarLabel9
        '
        Me.SolarLabel9.AutoSize = True
        Me.SolarLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel9.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel9.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel9.Location = New System.Drawing.Point(783, 18)
        Me.SolarLabel9.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel9.Name = "SolarLabel9"
        Me.SolarLabel9.Size = New System.Drawing.Size(40, 19)
        Me.SolarLabel9.TabIndex = 78267
        Me.SolarLabel9.Text = "Valor"
        '
        'SolarLabel5
        '
        Me.SolarLabel5.AutoSize = True
        Me.SolarLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel5.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel5.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel5.Location = New System.Drawing.Point(344, 18)
        Me.SolarLabel5.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel5.Name = "SolarLabel5"
        Me.SolarLabel5.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel5.TabIndex = 77998
        Me.SolarLabel5.Text = "Banco"
        '
        'txtBanco
        '
        Me.txtBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBanco.ArrowPersonalized = False
        Me.txtBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtBanco.BackColor = System.Drawing.Color.Snow
        Me.txtBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtBanco.Location = New System.Drawing.Point(348, 42)
        Me.txtBanco.MaxLength = 50
        Me.txtBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtBanco.MEUDecimais = 2
        Me.txtBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.PassaFoco = Me.txtValor
        Me.txtBanco.Size = New System.Drawing.Size(331, 25)
        Me.txtBanco.SizeHeight = 25
        Me.txtBanco.TabIndex = 77996
        Me.txtBanco.Tag = "s"
        Me.txtBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBanco.UF = Nothing
        Me.txtBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtBanco.WaterMarkText = "Banco"
        '
        'SolarLabel4
        '
        Me.SolarLabel4.AutoSize = True
        Me.SolarLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel4.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel4.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel4.Location = New System.Drawing.Point(233, 18)
        Me.SolarLabel4.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel4.Name = "SolarLabel4"
        Me.SolarLabel4.Size = New System.Drawing.Size(81, 19)
        Me.SolarLabel4.TabIndex = 77997
        Me.SolarLabel4.Text = "Vencimento"
        '
        'mskDVenc
        '
        Me.mskDVenc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDVenc.ArrowPersonalized = False
        Me.mskDVenc.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Tradicional
        Me.mskDVenc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDVenc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDVenc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDVenc.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.mskDVenc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDVenc.Location = New System.Drawing.Point(237, 42)
        Me.mskDVenc.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDVenc.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDVenc.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.mskDVenc.Name = "mskDVenc"
        Me.mskDVenc.Size = New System.Drawing.Size(105, 25)
        Me.mskDVenc.SizeHeight = 25
        Me.mskDVenc.TabIndex = 77995
        Me.mskDVenc.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDVenc.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDVenc.WaterMarkText = "Opcional"
        '
        'SolarLabel2
        '
        Me.SolarLabel2.AutoSize = True
        Me.SolarLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel2.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel2.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel2.Location = New System.Drawing.Point(122, 18)
        Me.SolarLabel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel2.Name = "SolarLabel2"
        Me.SolarLabel2.Size = New System.Drawing.Size(80, 19)
        Me.SolarLabel2.TabIndex = 77992
        Me.SolarLabel2.Text = "Movimento"
        '
        'mskDMov
        '
        Me.mskDMov.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDMov.ArrowPersonalized = False
        Me.mskDMov.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Tradicional
        Me.mskDMov.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDMov.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDMov.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDMov.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.mskDMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mskDMov.Location = New System.Drawing.Point(126, 42)
        Me.mskDMov.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDMov.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDMov.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.mskDMov.Name = "mskDMov"
        Me.mskDMov.Size = New System.Drawing.Size(105, 25)
        Me.mskDMov.SizeHeight = 25
        Me.mskDMov.TabIndex = 77990
        Me.mskDMov.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDMov.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDMov.WaterMarkText = "Opcional"
        '
        'txtDoc
        '
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtDoc.BackColor = System.Drawing.Color.Snow
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Enabled = False
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtDoc.Location = New System.Drawing.Point(18, 42)
        Me.txtDoc.MaxLength = 12
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.TODOS
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.mskDMov
        Me.txtDoc.Size = New System.Drawing.Size(102, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 77989
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtDoc.WaterMarkText = "Número"
        '
        'SolarLabel1
        '
        Me.SolarLabel1.AutoSize = True
        Me.SolarLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel1.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel1.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel1.Location = New System.Drawing.Point(14, 18)
        Me.SolarLabel1.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel1.Name = "SolarLabel1"
        Me.SolarLabel1.Size = New System.Drawing.Size(56, 19)
        Me.SolarLabel1.TabIndex = 77991
        Me.SolarLabel1.Text = "Cheque"
        '
        'SolarTextBox_1
        '
        Me.SolarTextBox_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox_1.ArrowPersonalized = False
        Me.SolarTextBox_1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.SolarTextBox_1.BackColor = System.Drawing.Color.Snow
        Me.SolarTextBox_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SolarTextBox_1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarTextBox_1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.SolarTextBox_1.Location = New System.Drawing.Point(11, 131)
        Me.SolarTextBox_1.MaxLength = 888888
        Me.SolarTextBox_1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.SolarTextBox_1.MEUDecimais = 2
        Me.SolarTextBox_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox_1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.SolarTextBox_1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox_1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox_1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.SolarTextBox_1.Name = "SolarTextBox_1"
        Me.SolarTextBox_1.PassaFoco = Me.txtObs
        Me.SolarTextBox_1.Size = New System.Drawing.Size(466, 25)
        Me.SolarTextBox_1.SizeHeight = 25
        Me.SolarTextBox_1.TabIndex = 78328
        Me.SolarTextBox_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.SolarTextBox_1, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abr" &
        "ir a caixa de PESQUISA.")
        Me.SolarTextBox_1.UF = Nothing
        Me.SolarTextBox_1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SolarTextBox_1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.SolarTextBox_1.WaterMarkText = "Conta Gerencial do Lançamento"
        '
        'SolarLabel16
        '
        Me.SolarLabel16.AutoSize = True
        Me.SolarLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel16.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel16.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel16.Location = New System.Drawing.Point(6, 81)
        Me.SolarLabel16.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel16.Name = "SolarLabel16"
        Me.SolarLabel16.Size = New System.Drawing.Size(106, 19)
        Me.SolarLabel16.TabIndex = 78273
        Me.SolarLabel16.Text = "Conta Gerencial"
        '
        'SolarLabel15
        '
        Me.SolarLabel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel15.AutoSize = True
        Me.SolarLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel15.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel15.Location = New System.Drawing.Point(707, 25)
        Me.SolarLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel15.Name = "SolarLabel15"
        Me.SolarLabel15.Size = New System.Drawing.Size(93, 19)
        Me.SolarLabel15.TabIndex = 78272
        Me.SolarLabel15.Text = "Comprovante"
        '
        'txtDocBanco
        '
        Me.txtDocBanco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocBanco.ArrowPersonalized = False
        Me.txtDocBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtDocBanco.BackColor = System.Drawing.Color.White
        Me.txtDocBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocBanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDocBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtDocBanco.Location = New System.Drawing.Point(696, 50)
        Me.txtDocBanco.MaxLength = 888888
        Me.txtDocBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtDocBanco.MEUDecimais = 2
        Me.txtDocBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtDocBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDocBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDocBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtDocBanco.Name = "txtDocBanco"
        Me.txtDocBanco.PassaFoco = Me.txtCConta
        Me.txtDocBanco.Size = New System.Drawing.Size(103, 25)
        Me.txtDocBanco.SizeHeight = 25
        Me.txtDocBanco.TabIndex = 14
        Me.txtDocBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocBanco, "Número do Comprovante do Depósito")
        Me.txtDocBanco.UF = Nothing
        Me.txtDocBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDocBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtDocBanco.WaterMarkText = "COMPROVANTE"
        '
        'SolarLabel14
        '
        Me.SolarLabel14.BackColor = System.Drawing.Color.Gray
        Me.SolarLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel14.ForeColor = System.Drawing.Color.White
        Me.SolarLabel14.Location = New System.Drawing.Point(288, 83)
        Me.SolarLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel14.Name = "SolarLabel14"
        Me.SolarLabel14.Size = New System.Drawing.Size(125, 25)
        Me.SolarLabel14.TabIndex = 78270
        Me.SolarLabel14.Text = "Observações"
        Me.SolarLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObsBanco
        '
        Me.txtObsBanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObsBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObsBanco.ArrowPersonalized = False
        Me.txtObsBanco.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtObsBanco.BackColor = System.Drawing.Color.White
        Me.txtObsBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObsBanco.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObsBanco.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObsBanco.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtObsBanco.Location = New System.Drawing.Point(288, 110)
        Me.txtObsBanco.MaxLength = 888888
        Me.txtObsBanco.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtObsBanco.MEUDecimais = 2
        Me.txtObsBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObsBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObsBanco.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtObsBanco.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtObsBanco.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObsBanco.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtObsBanco.Multiline = True
        Me.txtObsBanco.Name = "txtObsBanco"
        Me.txtObsBanco.PassaFoco = Nothing
        Me.txtObsBanco.Size = New System.Drawing.Size(511, 62)
        Me.txtObsBanco.SizeHeight = 25
        Me.txtObsBanco.TabIndex = 16
        Me.txtObsBanco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObsBanco.UF = Nothing
        Me.txtObsBanco.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObsBanco.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtObsBanco.WaterMarkText = "Para QUEM esta folha foi ENVIADA"
        '
        'mskdEnvj
        '
        Me.mskdEnvj.AutoSize = True
        Me.mskdEnvj.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskdEnvj.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.mskdEnvj.ForeColor = System.Drawing.Color.Navy
        Me.mskdEnvj.Location = New System.Drawing.Point(579, 25)
        Me.mskdEnvj.Margin = New System.Windows.Forms.Padding(3)
        Me.mskdEnvj.Name = "mskdEnvj"
        Me.mskdEnvj.Size = New System.Drawing.Size(42, 19)
        Me.mskdEnvj.TabIndex = 78264
        Me.mskdEnvj.Text = "Envio"
        '
        'mskDEnv
        '
        Me.mskDEnv.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.mskDEnv.ArrowPersonalized = False
        Me.mskDEnv.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Tradicional
        Me.mskDEnv.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.mskDEnv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mskDEnv.CustomFormat = ""
        Me.mskDEnv.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskDEnv.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.mskDEnv.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mskDEnv.Location = New System.Drawing.Point(583, 50)
        Me.mskDEnv.MEUFocusColor = System.Drawing.Color.Gold
        Me.mskDEnv.MEULostFocusColor = System.Drawing.Color.White
        Me.mskDEnv.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Nao
        Me.mskDEnv.Name = "mskDEnv"
        Me.mskDEnv.Size = New System.Drawing.Size(107, 25)
        Me.mskDEnv.SizeHeight = 25
        Me.mskDEnv.TabIndex = 13
        Me.mskDEnv.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.mskDEnv.WaterMarkColor = System.Drawing.Color.Silver
        Me.mskDEnv.WaterMarkText = "Opcional"
        '
        'SolarLabel13
        '
        Me.SolarLabel13.AutoSize = True
        Me.SolarLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel13.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel13.Location = New System.Drawing.Point(284, 25)
        Me.SolarLabel13.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel13.Name = "SolarLabel13"
        Me.SolarLabel13.Size = New System.Drawing.Size(207, 19)
        Me.SolarLabel13.TabIndex = 78262
        Me.SolarLabel13.Text = "Destino (Para conta de QUEM ?)"
        '
        'txtCDest
        '
        Me.txtCDest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCDest.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCDest.ArrowPersonalized = False
        Me.txtCDest.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtCDest.BackColor = System.Drawing.Color.White
        Me.txtCDest.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCDest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDest.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCDest.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCDest.Location = New System.Drawing.Point(288, 50)
        Me.txtCDest.MaxLength = 888888
        Me.txtCDest.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtCDest.MEUDecimais = 2
        Me.txtCDest.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCDest.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCDest.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtCDest.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCDest.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCDest.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.DDD
        Me.txtCDest.Name = "txtCDest"
        Me.txtCDest.PassaFoco = Me.mskDEnv
        Me.txtCDest.Size = New System.Drawing.Size(289, 25)
        Me.txtCDest.SizeHeight = 25
        Me.txtCDest.TabIndex = 12
        Me.txtCDest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCDest, "Para conta de QUEM vai o Cheque.")
        Me.txtCDest.UF = Nothing
        Me.txtCDest.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCDest.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtCDest.WaterMarkText = "Na conta de quem será depositado ?"
        '
        'SolarLabel11
        '
        Me.SolarLabel11.AutoSize = True
        Me.SolarLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel11.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Tall
        Me.SolarLabel11.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel11.Location = New System.Drawing.Point(7, 25)
        Me.SolarLabel11.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel11.Name = "SolarLabel11"
        Me.SolarLabel11.Size = New System.Drawing.Size(46, 19)
        Me.SolarLabel11.TabIndex = 78251
        Me.SolarLabel11.Text = "Banco"
        '
        'cboBanco
        '
        Me.cboBanco.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboBanco.ArrowPersonalized = False
        Me.cboBanco.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Tradicional
        Me.cboBanco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboBanco.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboBanco.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBanco.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBanco.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Large
        Me.cboBanco.FormattingEnabled = True
        Me.cboBanco.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboBanco.ItemHeight = 17
        Me.cboBanco.Location = New System.Drawing.Point(11, 50)
        Me.cboBanco.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NUMEROS
        Me.cboBanco.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboBanco.MEULostFocusColor = System.Drawing.Color.White
        Me.cboBanco.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboBanco.MEUWatermark = "Opcional"
        Me.cboBanco.Name = "cboBanco"
        Me.cboBanco.PassaFoco = Me.txtCDest
        Me.cboBanco.Size = New System.Drawing.Size(271, 25)
        Me.cboBanco.SizeHeight = 25
        Me.cboBanco.TabIndex = 11
        Me.cboBanco.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboBanco.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.UnderLine
        Me.cboBanco.WaterMarkText = "Opcional"
        '
        'txtOrigem
        '
        Me.txtOrigem.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigem.ArrowPersonalized = False
        Me.txtOrigem.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Tradicional
        Me.txtOrigem.BackColor = System.Drawing.Color.White
        Me.txtOrigem.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtOrigem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!)
        Me.txtOrigem.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtOrigem.Location = New System.Drawing.Point(309, 46)
        Me.txtOrigem.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NUMEROS
        Me.txtOrigem.MEUDecimais = 2
        Me.txtOrigem.MEUFocusColor = System.Drawing.Color.MediumSeaGreen
        Me.txtOrigem.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigem.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NAO
        Me.txtOrigem.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOrigem.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOrigem.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Observacao
        Me.txtOrigem.Name = "txtOrigem"
        Me.txtOrigem.PassaFoco = Nothing
        Me.txtOrigem.Size = New System.Drawing.Size(252, 35)
        Me.txtOrigem.SizeHeight = 25
        Me.txtOrigem.TabIndex = 78228
        Me.txtOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOrigem.UF = Nothing
        Me.txtOrigem.Visible = False
        Me.txtOrigem.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigem.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.UnderLine
        Me.txtOrigem.WaterMarkText = "Origem"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 566)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(898, 28)
        Me.SolarPanel1.TabIndex = 78201
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(610, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(898, 42)
        Me.SolarBarraMenu.TabIndex = 78200
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(694, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Conciliar Cheques de Terceiros"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(841, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.checklist
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmConcChequeTerceiros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(898, 594)
        Me.Controls.Add(Me.txtCConta)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblDTEmis)
        Me.Controls.Add(Me.picEditDEmis)
        Me.Controls.Add(Me.picEditOrigem)
        Me.Controls.Add(Me.lblOrigem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtOrigem)
        Me.Controls.Add(Me.dtDTEmis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConcChequeTerceiros"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conciliar Cheques de Terceiros"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvScanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
