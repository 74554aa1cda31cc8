Partial Class frmConcBanco
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConcBanco))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblDTEmis = New System.Windows.Forms.Label()
        Me.lblOrigem = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.dtDTEmis = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtMov = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.zoomSlider = New System.Windows.Forms.TrackBar()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.dgvScanner = New System.Windows.Forms.DataGridView()
        Me.DOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ORIGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Caminho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoAnexo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtDComp = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtVenc = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.mskHora = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picEditDEmis = New System.Windows.Forms.PictureBox()
        Me.picEditOrigem = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.picImagemX = New System.Windows.Forms.PictureBox()
        Me.picImagem = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDigitalizar = New System.Windows.Forms.Button()
        Me.btnEscolhaCheque = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.txtCConta = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape1 = New Solar.Core.SolarUIButtonRodape()
        Me.txtForma = New Solar.Core.SolarTextBox_()
        Me.txtNatu = New Solar.Core.SolarTextBox_()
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
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape2 = New Solar.Core.SolarUIButtonRodape()
        Me.SolarUIButtonRodape7 = New Solar.Core.SolarUIButtonRodape()
        Me.txtCDestino = New Solar.Core.SolarTextBox_()
        Me.SolarTextBox_1 = New Solar.Core.SolarTextBox_()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.cboStatus = New Solar.Core.SolarComboBox_()
        Me.txtCClifor = New Solar.Core.SolarTextBox_()
        Me.txtDoc = New Solar.Core.SolarTextBox_()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label3.Location = New System.Drawing.Point(829, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 682)
        Me.Label3.TabIndex = 78199
        'lblLeft
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 682)
        Me.lblLeft.TabIndex = 78198
        'lblDTEmis
        Me.lblDTEmis.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblDTEmis.ForeColor = System.Drawing.Color.Red
        Me.lblDTEmis.Location = New System.Drawing.Point(624, 49)
        Me.lblDTEmis.Name = "lblDTEmis"
        Me.lblDTEmis.Size = New System.Drawing.Size(166, 36)
        Me.lblDTEmis.TabIndex = 78215
        Me.lblDTEmis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'lblOrigem
        Me.lblOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblOrigem.ForeColor = System.Drawing.Color.Red
        Me.lblOrigem.Location = New System.Drawing.Point(269, 49)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(252, 36)
        Me.lblOrigem.TabIndex = 78213
        Me.lblOrigem.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(150, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 36)
        Me.Label1.TabIndex = 78212
        Me.Label1.Text = "ORIGEM:"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(10, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 36)
        Me.Label14.TabIndex = 78211
        Me.Label14.Text = "ID:"
        'lblID
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(58, 49)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(92, 36)
        Me.lblID.TabIndex = 78210
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'dtDTEmis
        Me.dtDTEmis.CalendarFont = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Font = New System.Drawing.Font("Segoe UI", 15.25!, System.Drawing.FontStyle.Bold)
        Me.dtDTEmis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDTEmis.Location = New System.Drawing.Point(624, 49)
        Me.dtDTEmis.Name = "dtDTEmis"
        Me.dtDTEmis.Size = New System.Drawing.Size(158, 35)
        Me.dtDTEmis.TabIndex = 78219
        Me.dtDTEmis.Visible = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(541, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 36)
        Me.Label2.TabIndex = 78214
        Me.Label2.Text = "DATA:"
        'LineShape1
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 954
        Me.LineShape1.Y1 = 88
        Me.LineShape1.Y2 = 88
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(833, 752)
        Me.ShapeContainer1.TabIndex = 78220
        Me.ShapeContainer1.TabStop = False
        'Timer1
        Me.Timer1.Interval = 3000
        'tm1
        Me.tm1.Enabled = True
        'dtMov
        Me.dtMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMov.Location = New System.Drawing.Point(9, 227)
        Me.dtMov.Name = "dtMov"
        Me.dtMov.Size = New System.Drawing.Size(235, 49)
        Me.dtMov.TabIndex = 4
        'Panel1
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape9)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape3)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape2)
        Me.Panel1.Controls.Add(Me.lblMensagem)
        Me.Panel1.Controls.Add(Me.SolarUIButtonRodape7)
        Me.Panel1.Controls.Add(Me.dgvScanner)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnDigitalizar)
        Me.Panel1.Controls.Add(Me.btnEscolhaCheque)
        Me.Panel1.Controls.Add(Me.txtCDestino)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.SolarTextBox_1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtValor)
        Me.Panel1.Controls.Add(Me.btnGravar)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtObs)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dtDComp)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.dtVenc)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.dtMov)
        Me.Panel1.Controls.Add(Me.txtCClifor)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtDoc)
        Me.Panel1.Controls.Add(Me.txtNatu)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ShapeContainer2)
        Me.Panel1.Location = New System.Drawing.Point(35, 95)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(766, 622)
        Me.Panel1.TabIndex = 78221
        'Panel2
        Me.Panel2.Controls.Add(Me.zoomSlider)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.picImagemX)
        Me.Panel2.Controls.Add(Me.picImagem)
        Me.Panel2.Controls.Add(Me.ShapeContainer3)
        Me.Panel2.Location = New System.Drawing.Point(772, 339)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(191, 26)
        Me.Panel2.TabIndex = 78337
        Me.Panel2.Visible = False
        'zoomSlider
        Me.zoomSlider.Location = New System.Drawing.Point(22, 153)
        Me.zoomSlider.Name = "zoomSlider"
        Me.zoomSlider.Size = New System.Drawing.Size(223, 45)
        Me.zoomSlider.TabIndex = 78313
        Me.zoomSlider.Visible = False
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(191, 26)
        Me.ShapeContainer3.TabIndex = 78315
        Me.ShapeContainer3.TabStop = False
        'LineShape3
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 64
        Me.LineShape3.X2 = 64
        Me.LineShape3.Y1 = 2
        Me.LineShape3.Y2 = 183
        'dgvScanner
        Me.dgvScanner.AllowDrop = True
        Me.dgvScanner.AllowUserToAddRows = False
        Me.dgvScanner.AllowUserToDeleteRows = False
        Me.dgvScanner.AllowUserToResizeRows = False
        Me.dgvScanner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvScanner.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvScanner.BackgroundColor = System.Drawing.Color.White
        Me.dgvScanner.BorderStyle = System.Windows.Forms.BorderStyle.None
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
        Me.dgvScanner.Location = New System.Drawing.Point(128, 398)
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
        Me.dgvScanner.Size = New System.Drawing.Size(627, 156)
        Me.dgvScanner.TabIndex = 78307
        'DOC
        Me.DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOC.DataPropertyName = "DOC"
        Me.DOC.HeaderText = "Documento"
        Me.DOC.Name = "DOC"
        Me.DOC.ReadOnly = True
        Me.DOC.ToolTipText = "Duplo clique abrirá o anexo."
        'ORIGEM
        Me.ORIGEM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEM.DataPropertyName = "ORIGEM"
        Me.ORIGEM.HeaderText = "ID"
        Me.ORIGEM.Name = "ORIGEM"
        Me.ORIGEM.ReadOnly = True
        Me.ORIGEM.ToolTipText = "Duplo clique abrirá o anexo."
        'Caminho
        Me.Caminho.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Caminho.DataPropertyName = "Caminho"
        Me.Caminho.HeaderText = "Caminho"
        Me.Caminho.Name = "Caminho"
        Me.Caminho.ReadOnly = True
        Me.Caminho.ToolTipText = "Duplo clique abrirá o anexo."
        'DMov
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        Me.DMov.HeaderText = "Dada"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        Me.DMov.ToolTipText = "Duplo clique abrirá o anexo."
        Me.DMov.Width = 95
        'TipoAnexo
        Me.TipoAnexo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoAnexo.DataPropertyName = "TipoAnexo"
        Me.TipoAnexo.HeaderText = "Tipo "
        Me.TipoAnexo.Name = "TipoAnexo"
        Me.TipoAnexo.ReadOnly = True
        Me.TipoAnexo.ToolTipText = "Duplo clique abrirá o anexo."
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(182, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(574, 26)
        Me.Label20.TabIndex = 78242
        Me.Label20.Text = "Destino do Recurso"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label18
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(6, 113)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(750, 31)
        Me.Label18.TabIndex = 78239
        Me.Label18.Text = "Dados da Conta"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'txtValor
        Me.txtValor.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.txtValor.ForeColor = System.Drawing.Color.Red
        Me.txtValor.Location = New System.Drawing.Point(12, 339)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(281, 36)
        Me.txtValor.TabIndex = 78236
        Me.txtValor.Text = "0,00"
        Me.txtValor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(302, 279)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 16)
        Me.Label17.TabIndex = 78234
        Me.Label17.Text = "Observação"
        'Label16
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(9, 279)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 78232
        Me.Label16.Text = "Status"
        'Label12
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Red
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(483, 203)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(273, 21)
        Me.Label12.TabIndex = 78226
        Me.Label12.Text = "Compensar"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'dtDComp
        Me.dtDComp.CalendarForeColor = System.Drawing.Color.Black
        Me.dtDComp.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtDComp.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtDComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDComp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDComp.Location = New System.Drawing.Point(483, 227)
        Me.dtDComp.Name = "dtDComp"
        Me.dtDComp.Size = New System.Drawing.Size(238, 49)
        Me.dtDComp.TabIndex = 6
        'Label11
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(246, 203)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(235, 21)
        Me.Label11.TabIndex = 78224
        Me.Label11.Text = "Vencimento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'dtVenc
        Me.dtVenc.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtVenc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVenc.Location = New System.Drawing.Point(246, 227)
        Me.dtVenc.Name = "dtVenc"
        Me.dtVenc.Size = New System.Drawing.Size(235, 49)
        Me.dtVenc.TabIndex = 5
        'Label10
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Green
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(8, 203)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(236, 21)
        Me.Label10.TabIndex = 78222
        Me.Label10.Text = "Movimento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(392, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 16)
        Me.Label7.TabIndex = 78216
        Me.Label7.Text = "Origem do Recurso"
        Me.Label7.Visible = False
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(5, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 78210
        Me.Label4.Text = "Documento"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(136, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 78213
        Me.Label6.Text = "Tipo"
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape19})
        Me.ShapeContainer2.Size = New System.Drawing.Size(766, 622)
        Me.ShapeContainer2.TabIndex = 78237
        Me.ShapeContainer2.TabStop = False
        'LineShape2
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -182
        Me.LineShape2.X2 = 804
        Me.LineShape2.Y1 = 389
        Me.LineShape2.Y2 = 389
        'LineShape19
        Me.LineShape19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape19.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 126
        Me.LineShape19.X2 = 1199
        Me.LineShape19.Y1 = 567
        Me.LineShape19.Y2 = 567
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(775, 564)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 16)
        Me.Label8.TabIndex = 78218
        Me.Label8.Text = "Conta Gerencial"
        Me.Label8.Visible = False
        'Label19
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label19.Location = New System.Drawing.Point(803, 467)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 16)
        Me.Label19.TabIndex = 78240
        Me.Label19.Text = "Hora"
        Me.Label19.Visible = False
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(801, 514)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 16)
        Me.Label15.TabIndex = 78230
        Me.Label15.Text = "Forma"
        Me.Label15.Visible = False
        'mskHora
        Me.mskHora.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.mskHora.Location = New System.Drawing.Point(806, 486)
        Me.mskHora.Mask = "##:##:##"
        Me.mskHora.Name = "mskHora"
        Me.mskHora.Size = New System.Drawing.Size(56, 25)
        Me.mskHora.TabIndex = 7
        Me.mskHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mskHora.Visible = False
        'Label5
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label5.Location = New System.Drawing.Point(25, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(4, 579)
        Me.Label5.TabIndex = 78222
        'picEditDEmis
        Me.picEditDEmis.Image = My.Resources.Resources.lapisPreto16
        Me.picEditDEmis.Location = New System.Drawing.Point(796, 58)
        Me.picEditDEmis.Name = "picEditDEmis"
        Me.picEditDEmis.Size = New System.Drawing.Size(16, 24)
        Me.picEditDEmis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditDEmis.TabIndex = 78217
        Me.picEditDEmis.TabStop = False
        Me.picEditDEmis.Tag = "a"
        Me.picEditDEmis.Visible = False
        'picEditOrigem
        Me.picEditOrigem.Image = My.Resources.Resources.lapisPreto16
        Me.picEditOrigem.Location = New System.Drawing.Point(527, 58)
        Me.picEditOrigem.Name = "picEditOrigem"
        Me.picEditOrigem.Size = New System.Drawing.Size(16, 24)
        Me.picEditOrigem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEditOrigem.TabIndex = 78216
        Me.picEditOrigem.TabStop = False
        Me.picEditOrigem.Tag = "a"
        Me.picEditOrigem.Visible = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.Green
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.okBranco32
        Me.Button3.Location = New System.Drawing.Point(56, 69)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(58, 74)
        Me.Button3.TabIndex = 78312
        Me.Button3.Tag = "t"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para CONFIRMAR A FOTO.")
        Me.Button3.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(-1, 107)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 36)
        Me.Button2.TabIndex = 78310
        Me.Button2.Tag = "t"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button2, "Clique aqui para CAPTURAR UMA FOTO do documento  que  IDENTIFICA o Pagamento ou " &
        "Recebimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "É NECESSÁRIO UMA WEBCAM")
        Me.Button2.UseVisualStyleBackColor = False
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(-1, 69)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 36)
        Me.Button4.TabIndex = 78315
        Me.Button4.Tag = "t"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button4, "Trocar Imagem")
        Me.Button4.UseVisualStyleBackColor = False
        'picImagemX
        Me.picImagemX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagemX.Image = My.Resources.Resources.sem
        Me.picImagemX.Location = New System.Drawing.Point(89, 16)
        Me.picImagemX.Name = "picImagemX"
        Me.picImagemX.Size = New System.Drawing.Size(242, 182)
        Me.picImagemX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagemX.TabIndex = 78314
        Me.picImagemX.TabStop = False
        Me.picImagemX.Tag = "v"
        Me.picImagemX.Visible = False
        'picImagem
        Me.picImagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImagem.Image = My.Resources.Resources.sem
        Me.picImagem.Location = New System.Drawing.Point(89, 31)
        Me.picImagem.Name = "picImagem"
        Me.picImagem.Size = New System.Drawing.Size(242, 182)
        Me.picImagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImagem.TabIndex = 78311
        Me.picImagem.TabStop = False
        Me.picImagem.Tag = "v"
        'lblMensagem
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
        Me.lblMensagem.Location = New System.Drawing.Point(238, 438)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(367, 113)
        Me.lblMensagem.TabIndex = 78308
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Maroon
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(7, 491)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 77)
        Me.Button1.TabIndex = 78306
        Me.Button1.Text = "Apagar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button1, "Clique aqui para apagar a Digitalização referente ao Documento Selecionado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTA.: i" &
        "sto apagará também o arquivo na pasta.")
        Me.Button1.UseVisualStyleBackColor = False
        'btnDigitalizar
        Me.btnDigitalizar.BackColor = System.Drawing.Color.Olive
        Me.btnDigitalizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigitalizar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalizar.ForeColor = System.Drawing.Color.White
        Me.btnDigitalizar.Image = CType(resources.GetObject("btnDigitalizar.Image"), System.Drawing.Image)
        Me.btnDigitalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDigitalizar.Location = New System.Drawing.Point(6, 398)
        Me.btnDigitalizar.Name = "btnDigitalizar"
        Me.btnDigitalizar.Size = New System.Drawing.Size(116, 77)
        Me.btnDigitalizar.TabIndex = 78305
        Me.btnDigitalizar.Text = "Digitalizar"
        Me.btnDigitalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnDigitalizar, "Clique aqui para DIGITALIZAR o documento  que  IDENTIFICA o Pagamento ou Recebimen" &
        "to")
        Me.btnDigitalizar.UseVisualStyleBackColor = False
        'btnEscolhaCheque
        Me.btnEscolhaCheque.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnEscolhaCheque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEscolhaCheque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEscolhaCheque.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEscolhaCheque.ForeColor = System.Drawing.Color.White
        Me.btnEscolhaCheque.Image = CType(resources.GetObject("btnEscolhaCheque.Image"), System.Drawing.Image)
        Me.btnEscolhaCheque.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEscolhaCheque.Location = New System.Drawing.Point(6, 61)
        Me.btnEscolhaCheque.Name = "btnEscolhaCheque"
        Me.btnEscolhaCheque.Size = New System.Drawing.Size(170, 47)
        Me.btnEscolhaCheque.TabIndex = 78304
        Me.btnEscolhaCheque.Text = "Escolha "
        Me.btnEscolhaCheque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEscolhaCheque, "Em caso de Pagamento com CHEQUE de uma das Contas de SUA EMPRESA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CLIQUE neste botão e escolha o " &
        "número do cheque/folha disponível.")
        Me.btnEscolhaCheque.UseVisualStyleBackColor = False
        'btnGravar
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Green
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.okBranco32
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(545, 573)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(211, 45)
        Me.btnGravar.TabIndex = 11
        Me.btnGravar.Text = "Gravar Alterações."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        'txtCConta
        Me.txtCConta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCConta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCConta.ArrowPersonalized = False
        Me.txtCConta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtCConta.BackColor = System.Drawing.Color.Snow
        Me.txtCConta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCConta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCConta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCConta.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCConta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtCConta.Location = New System.Drawing.Point(778, 583)
        Me.txtCConta.MaxLength = 888888
        Me.txtCConta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCConta.MEUDecimais = 2
        Me.txtCConta.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCConta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCConta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCConta.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCConta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCConta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCConta.Name = "txtCConta"
        Me.txtCConta.PassaFoco = Me.dtMov
        Me.txtCConta.Size = New System.Drawing.Size(717, 25)
        Me.txtCConta.SizeHeight = 25
        Me.txtCConta.TabIndex = 3
        Me.txtCConta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCConta, "Conta Gerencial do pagamento ou recebimento." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apague o Conteúdo e pressione ENTER para abrir a" &
        " caixa de PESQUISA.")
        Me.txtCConta.UF = Nothing
        Me.txtCConta.Visible = False
        Me.txtCConta.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCConta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtCConta.WaterMarkText = "Conta Gerencial do Lançamento"
        'SolarUIButtonRodape1
        Me.SolarUIButtonRodape1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape1.AutoSize = True
        Me.SolarUIButtonRodape1.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape1.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape1.Image = My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape1.Location = New System.Drawing.Point(1501, 583)
        Me.SolarUIButtonRodape1.Name = "SolarUIButtonRodape1"
        Me.SolarUIButtonRodape1.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape1.TabIndex = 78334
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape1, "No caso de ter escolhido um CHEQUE JÁ CADASTRADO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicando aqui você desfaz sua seleção.")
        Me.SolarUIButtonRodape1.UseVisualStyleBackColor = False
        'txtForma
        Me.txtForma.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtForma.ArrowPersonalized = False
        Me.txtForma.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtForma.BackColor = System.Drawing.Color.White
        Me.txtForma.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtForma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForma.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtForma.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtForma.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtForma.Location = New System.Drawing.Point(804, 533)
        Me.txtForma.MaxLength = 888888
        Me.txtForma.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numerico
        Me.txtForma.MEUDecimais = 2
        Me.txtForma.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtForma.MEULostFocusColor = System.Drawing.Color.White
        Me.txtForma.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtForma.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtForma.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtForma.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtForma.Name = "txtForma"
        Me.txtForma.PassaFoco = Me.txtNatu
        Me.txtForma.Size = New System.Drawing.Size(309, 25)
        Me.txtForma.SizeHeight = 25
        Me.txtForma.TabIndex = 8
        Me.txtForma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtForma, "Como o Recurso Entrou ou Saiu do Caixa.")
        Me.txtForma.UF = Nothing
        Me.txtForma.Visible = False
        Me.txtForma.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtForma.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtForma.WaterMarkText = "forma"
        'txtNatu
        Me.txtNatu.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNatu.ArrowPersonalized = False
        Me.txtNatu.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtNatu.BackColor = System.Drawing.Color.White
        Me.txtNatu.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNatu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNatu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNatu.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtNatu.Location = New System.Drawing.Point(139, 27)
        Me.txtNatu.MaxLength = 1
        Me.txtNatu.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtNatu.MEUDecimais = 2
        Me.txtNatu.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNatu.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNatu.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtNatu.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNatu.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNatu.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtNatu.Name = "txtNatu"
        Me.txtNatu.PassaFoco = Me.txtCConta
        Me.txtNatu.Size = New System.Drawing.Size(37, 25)
        Me.txtNatu.SizeHeight = 25
        Me.txtNatu.TabIndex = 1
        Me.txtNatu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNatu, "Só serão aceitos valores de um caracter que sejam iguais a D ou C, sendo que C re" &
        "fere-se a lançamento do tipo crédito e D lançamentos do tipo débito.")
        Me.txtNatu.UF = Nothing
        Me.txtNatu.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNatu.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtNatu.WaterMarkText = "Tipo"
        'txtOrigem
        Me.txtOrigem.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtOrigem.ArrowPersonalized = False
        Me.txtOrigem.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtOrigem.BackColor = System.Drawing.Color.White
        Me.txtOrigem.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtOrigem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOrigem.Font = New System.Drawing.Font("Segoe UI", 19.25!)
        Me.txtOrigem.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Personalizado
        Me.txtOrigem.Location = New System.Drawing.Point(269, 49)
        Me.txtOrigem.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtOrigem.MEUDecimais = 2
        Me.txtOrigem.MEUFocusColor = System.Drawing.Color.MediumSeaGreen
        Me.txtOrigem.MEULostFocusColor = System.Drawing.Color.White
        Me.txtOrigem.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtOrigem.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtOrigem.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtOrigem.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtOrigem.Name = "txtOrigem"
        Me.txtOrigem.PassaFoco = Nothing
        Me.txtOrigem.Size = New System.Drawing.Size(252, 35)
        Me.txtOrigem.SizeHeight = 25
        Me.txtOrigem.TabIndex = 78218
        Me.txtOrigem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtOrigem.UF = Nothing
        Me.txtOrigem.Visible = False
        Me.txtOrigem.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtOrigem.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtOrigem.WaterMarkText = "Origem"
        'SolarPanel1
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 724)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(833, 28)
        Me.SolarPanel1.TabIndex = 78197
        'lblUsuario
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(545, 7)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(117, 17)
        Me.lblUsuario.TabIndex = 29
        Me.lblUsuario.Text = "Usuário Logado : "
        'lblVersao
        Me.lblVersao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVersao.AutoSize = True
        Me.lblVersao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersao.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(12, 3)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(0, 20)
        Me.lblVersao.TabIndex = 28
        'SolarBarraMenu
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(833, 42)
        Me.SolarBarraMenu.TabIndex = 78196
        'NsLabel1
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(694, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Conciliar Lançamento em Bancos / Boletos e Cartões"
        'SolarPanel2
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(776, 9)
        Me.SolarPanel2.Name = "SolarPanel2"
        Me.SolarPanel2.Size = New System.Drawing.Size(50, 24)
        Me.SolarPanel2.TabIndex = 17
        'NsControlButton2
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
        'NsControlButton1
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
        'PictureBox1
        Me.PictureBox1.Image = My.Resources.Resources.checklist
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        'SolarUIButtonRodape9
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
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(724, 227)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(31, 49)
        Me.SolarUIButtonRodape9.TabIndex = 78336
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape9, "Restaurar GRID para reiniciar CONCILIAÇÃO VISUAL.")
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        'SolarUIButtonRodape3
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
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(730, 63)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 43)
        Me.SolarUIButtonRodape3.TabIndex = 78335
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "No caso de ter escolhido um CHEQUE JÁ CADASTRADO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicando aqui você desfaz sua seleção.")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        'SolarUIButtonRodape2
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
        Me.SolarUIButtonRodape2.Image = My.Resources.Resources.vassouraPreta16
        Me.SolarUIButtonRodape2.Location = New System.Drawing.Point(699, 147)
        Me.SolarUIButtonRodape2.Name = "SolarUIButtonRodape2"
        Me.SolarUIButtonRodape2.Size = New System.Drawing.Size(25, 43)
        Me.SolarUIButtonRodape2.TabIndex = 78333
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape2, "No caso de ter escolhido um CHEQUE JÁ CADASTRADO " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicando aqui você desfaz sua seleção.")
        Me.SolarUIButtonRodape2.UseVisualStyleBackColor = False
        'SolarUIButtonRodape7
        Me.SolarUIButtonRodape7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarUIButtonRodape7.AutoSize = True
        Me.SolarUIButtonRodape7.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape7.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape7.Image = CType(resources.GetObject("SolarUIButtonRodape7.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape7.Location = New System.Drawing.Point(730, 147)
        Me.SolarUIButtonRodape7.Name = "SolarUIButtonRodape7"
        Me.SolarUIButtonRodape7.Size = New System.Drawing.Size(25, 43)
        Me.SolarUIButtonRodape7.TabIndex = 78309
        Me.SolarUIButtonRodape7.UseVisualStyleBackColor = False
        'txtCDestino
        Me.txtCDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCDestino.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCDestino.ArrowPersonalized = False
        Me.txtCDestino.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtCDestino.BackColor = System.Drawing.Color.Snow
        Me.txtCDestino.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDestino.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDestino.Enabled = False
        Me.txtCDestino.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtCDestino.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Personalizado
        Me.txtCDestino.Location = New System.Drawing.Point(183, 63)
        Me.txtCDestino.MaxLength = 888888
        Me.txtCDestino.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCDestino.MEUDecimais = 2
        Me.txtCDestino.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCDestino.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCDestino.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCDestino.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCDestino.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCDestino.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCDestino.Name = "txtCDestino"
        Me.txtCDestino.PassaFoco = Nothing
        Me.txtCDestino.Size = New System.Drawing.Size(542, 43)
        Me.txtCDestino.SizeHeight = 25
        Me.txtCDestino.TabIndex = 78241
        Me.txtCDestino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCDestino, "Origem do Recurso")
        Me.txtCDestino.UF = Nothing
        Me.txtCDestino.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCDestino.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtCDestino.WaterMarkText = "PARA ONDE FOI O RECURSO"
        'SolarTextBox_1
        Me.SolarTextBox_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarTextBox_1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.SolarTextBox_1.ArrowPersonalized = False
        Me.SolarTextBox_1.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.SolarTextBox_1.BackColor = System.Drawing.Color.Snow
        Me.SolarTextBox_1.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SolarTextBox_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SolarTextBox_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SolarTextBox_1.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.SolarTextBox_1.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Personalizado
        Me.SolarTextBox_1.Location = New System.Drawing.Point(7, 147)
        Me.SolarTextBox_1.MaxLength = 888888
        Me.SolarTextBox_1.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.SolarTextBox_1.MEUDecimais = 2
        Me.SolarTextBox_1.MEUFocusColor = System.Drawing.Color.Gold
        Me.SolarTextBox_1.MEULostFocusColor = System.Drawing.Color.White
        Me.SolarTextBox_1.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.SolarTextBox_1.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.SolarTextBox_1.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.SolarTextBox_1.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.SolarTextBox_1.Name = "SolarTextBox_1"
        Me.SolarTextBox_1.PassaFoco = Me.btnGravar
        Me.SolarTextBox_1.Size = New System.Drawing.Size(686, 43)
        Me.SolarTextBox_1.SizeHeight = 25
        Me.SolarTextBox_1.TabIndex = 78238
        Me.SolarTextBox_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.SolarTextBox_1, "Dados da pessoa (cliente ou fornecedor) para o qual ou do qual o recurso foi pago " &
        "ou recebido.")
        Me.SolarTextBox_1.UF = Nothing
        Me.SolarTextBox_1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SolarTextBox_1.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.SolarTextBox_1.WaterMarkText = "BANCO / AGÊNCIA / CONTA BANCÁRIA / CORRENTISTA"
        'txtObs
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtObs.BackColor = System.Drawing.Color.White
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtObs.Location = New System.Drawing.Point(305, 298)
        Me.txtObs.MaxLength = 888888
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Me.txtNatu
        Me.txtObs.Size = New System.Drawing.Size(450, 88)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 10
        Me.txtObs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtObs.WaterMarkText = "Documento"
        'cboStatus
        Me.cboStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatus.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboStatus.ArrowPersonalized = False
        Me.cboStatus.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Retangulo
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboStatus.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboStatus.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Medio
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboStatus.ItemHeight = 17
        Me.cboStatus.Items.AddRange(New Object() {"CONCILIAR", "CONCILIADO"})
        Me.cboStatus.Location = New System.Drawing.Point(12, 298)
        Me.cboStatus.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboStatus.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboStatus.MEULostFocusColor = System.Drawing.Color.White
        Me.cboStatus.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboStatus.MEUWatermark = "Opcional"
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.PassaFoco = Me.dtMov
        Me.cboStatus.Size = New System.Drawing.Size(281, 25)
        Me.cboStatus.SizeHeight = 25
        Me.cboStatus.TabIndex = 9
        Me.cboStatus.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboStatus.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.Inside
        Me.cboStatus.WaterMarkText = "Opcional"
        'txtCClifor
        Me.txtCClifor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCClifor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCClifor.ArrowPersonalized = False
        Me.txtCClifor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtCClifor.BackColor = System.Drawing.Color.Snow
        Me.txtCClifor.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCClifor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCClifor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCClifor.Enabled = False
        Me.txtCClifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCClifor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtCClifor.Location = New System.Drawing.Point(545, 3)
        Me.txtCClifor.MaxLength = 888888
        Me.txtCClifor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Numerico
        Me.txtCClifor.MEUDecimais = 2
        Me.txtCClifor.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCClifor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCClifor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtCClifor.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCClifor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCClifor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCClifor.Name = "txtCClifor"
        Me.txtCClifor.PassaFoco = Nothing
        Me.txtCClifor.Size = New System.Drawing.Size(331, 25)
        Me.txtCClifor.SizeHeight = 25
        Me.txtCClifor.TabIndex = 2
        Me.txtCClifor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCClifor, "Origem do Recurso")
        Me.txtCClifor.UF = Nothing
        Me.txtCClifor.Visible = False
        Me.txtCClifor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCClifor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtCClifor.WaterMarkText = "DE ONDE VEIO O RECURSO"
        'txtDoc
        Me.txtDoc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDoc.ArrowPersonalized = False
        Me.txtDoc.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Retangulo
        Me.txtDoc.BackColor = System.Drawing.Color.White
        Me.txtDoc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDoc.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medio
        Me.txtDoc.Location = New System.Drawing.Point(8, 27)
        Me.txtDoc.MaxLength = 888888
        Me.txtDoc.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDoc.MEUDecimais = 2
        Me.txtDoc.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDoc.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDoc.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Nao
        Me.txtDoc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDoc.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDoc.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Texto
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.PassaFoco = Me.txtNatu
        Me.txtDoc.Size = New System.Drawing.Size(125, 25)
        Me.txtDoc.SizeHeight = 25
        Me.txtDoc.TabIndex = 0
        Me.txtDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDoc.UF = Nothing
        Me.txtDoc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDoc.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.ROLAR
        Me.txtDoc.WaterMarkText = "Documento"
        'frmConcBanco
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(833, 752)
        Me.Controls.Add(Me.txtCConta)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SolarUIButtonRodape1)
        Me.Controls.Add(Me.mskHora)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtForma)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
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
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConcBanco"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conciliar Lançamento em Bancos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvScanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditDEmis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEditOrigem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagemX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
