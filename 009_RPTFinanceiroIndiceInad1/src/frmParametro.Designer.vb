<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParametro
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Você pode modificá-lo usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametro))
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChromeCheckbox1 = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optN = New System.Windows.Forms.RadioButton()
        Me.optS = New System.Windows.Forms.RadioButton()
        Me.btnDesistir = New Solar.Core.SolarUIButton()
        Me.btnImprimir = New Solar.Core.SolarUIButton()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optAcimad120 = New System.Windows.Forms.CheckBox()
        Me.opt91a120 = New System.Windows.Forms.CheckBox()
        Me.opt61a90 = New System.Windows.Forms.CheckBox()
        Me.opt31a60 = New System.Windows.Forms.CheckBox()
        Me.opt1a30 = New System.Windows.Forms.CheckBox()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tm1
        '
        '
        'ChromeCheckbox1
        '
        Me.ChromeCheckbox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChromeCheckbox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.ChromeCheckbox1.Location = New System.Drawing.Point(309, 180)
        Me.ChromeCheckbox1.Name = "ChromeCheckbox1"
        Me.ChromeCheckbox1.Size = New System.Drawing.Size(177, 17)
        Me.ChromeCheckbox1.TabIndex = 77969
        Me.ChromeCheckbox1.Tag = "d"
        Me.ChromeCheckbox1.Text = "Exibir em Forma de Dados"
        Me.ToolTip1.SetToolTip(Me.ChromeCheckbox1, "Se Marcado" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Neste caso não será impresso o relatório em forma de Estatística " & _
        "Graficamente")
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Controls.Add(Me.optN)
        Me.NsGroupBox2.Controls.Add(Me.optS)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(7, 180)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(238, 83)
        Me.NsGroupBox2.TabIndex = 22
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Visualizar Antes de imprimir"
        '
        'optN
        '
        Me.optN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optN.Location = New System.Drawing.Point(106, 46)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(49, 16)
        Me.optN.TabIndex = 1
        Me.optN.Text = "Não"
        '
        'optS
        '
        Me.optS.Checked = True
        Me.optS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optS.Location = New System.Drawing.Point(51, 45)
        Me.optS.Name = "optS"
        Me.optS.Size = New System.Drawing.Size(49, 16)
        Me.optS.TabIndex = 0
        Me.optS.TabStop = True
        Me.optS.Text = "Sim"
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
        Me.btnDesistir.Location = New System.Drawing.Point(299, 215)
        Me.btnDesistir.Name = "btnDesistir"
        Me.btnDesistir.Size = New System.Drawing.Size(119, 48)
        Me.btnDesistir.TabIndex = 77967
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
        Me.btnImprimir.Location = New System.Drawing.Point(421, 215)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(119, 48)
        Me.btnImprimir.TabIndex = 77966
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Controls.Add(Me.optAcimad120)
        Me.NsGroupBox1.Controls.Add(Me.opt91a120)
        Me.NsGroupBox1.Controls.Add(Me.opt61a90)
        Me.NsGroupBox1.Controls.Add(Me.opt31a60)
        Me.NsGroupBox1.Controls.Add(Me.opt1a30)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(7, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(534, 108)
        Me.NsGroupBox1.TabIndex = 77958
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Filtros"
        '
        'optAcimad120
        '
        Me.optAcimad120.Checked = True
        Me.optAcimad120.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optAcimad120.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAcimad120.Location = New System.Drawing.Point(282, 65)
        Me.optAcimad120.Name = "optAcimad120"
        Me.optAcimad120.Size = New System.Drawing.Size(160, 17)
        Me.optAcimad120.TabIndex = 12
        Me.optAcimad120.Text = "Vencidos Acima de 120"
        '
        'opt91a120
        '
        Me.opt91a120.Checked = True
        Me.opt91a120.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt91a120.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.opt91a120.Location = New System.Drawing.Point(106, 65)
        Me.opt91a120.Name = "opt91a120"
        Me.opt91a120.Size = New System.Drawing.Size(160, 17)
        Me.opt91a120.TabIndex = 11
        Me.opt91a120.Text = "Vencidos de 91 a 120 dias"
        '
        'opt61a90
        '
        Me.opt61a90.Checked = True
        Me.opt61a90.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt61a90.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.opt61a90.Location = New System.Drawing.Point(376, 37)
        Me.opt61a90.Name = "opt61a90"
        Me.opt61a90.Size = New System.Drawing.Size(160, 17)
        Me.opt61a90.TabIndex = 10
        Me.opt61a90.Text = "Vencidos de 61 a 90 dias"
        '
        'opt31a60
        '
        Me.opt31a60.Checked = True
        Me.opt31a60.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt31a60.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.opt31a60.Location = New System.Drawing.Point(195, 37)
        Me.opt31a60.Name = "opt31a60"
        Me.opt31a60.Size = New System.Drawing.Size(160, 17)
        Me.opt31a60.TabIndex = 9
        Me.opt31a60.Text = "Vencidos de 31 a 60 dias"
        '
        'opt1a30
        '
        Me.opt1a30.Checked = True
        Me.opt1a30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt1a30.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.opt1a30.Location = New System.Drawing.Point(19, 37)
        Me.opt1a30.Name = "opt1a30"
        Me.opt1a30.Size = New System.Drawing.Size(160, 17)
        Me.opt1a30.TabIndex = 8
        Me.opt1a30.Text = "Vencidos de 1 a 30 dias"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 269)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(548, 28)
        Me.SolarPanel1.TabIndex = 77957
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(197, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(548, 42)
        Me.SolarBarraMenu.TabIndex = 77955
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 3)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(436, 36)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Índice de Inadimplência"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(491, 9)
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
        Me.lblLeft.Size = New System.Drawing.Size(4, 227)
        Me.lblLeft.TabIndex = 78178
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(544, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 227)
        Me.Label1.TabIndex = 78179
        '
        'frmParametro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(548, 297)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.ChromeCheckbox1)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.btnDesistir)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmParametro"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parâmetros de Impressão"
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox1.ResumeLayout(False)
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Private WithEvents lblVersao As System.Windows.Forms.Label
    Friend WithEvents NsGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NsGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optN As System.Windows.Forms.RadioButton
    Friend WithEvents optS As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesistir As Solar.Core.SolarUIButton
    Friend WithEvents btnImprimir As Solar.Core.SolarUIButton
    Friend WithEvents optAcimad120 As System.Windows.Forms.CheckBox
    Friend WithEvents opt91a120 As System.Windows.Forms.CheckBox
    Friend WithEvents opt61a90 As System.Windows.Forms.CheckBox
    Friend WithEvents opt31a60 As System.Windows.Forms.CheckBox
    Friend WithEvents opt1a30 As System.Windows.Forms.CheckBox
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ChromeCheckbox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
