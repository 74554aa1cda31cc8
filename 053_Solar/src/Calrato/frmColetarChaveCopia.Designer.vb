Imports Solar
Namespace Global.Calrato
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColetarChaveCopia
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmColetarChave))

        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblAviso = New Calrato.Core.CalratoLabel()
        Me.MetroLabel1 = New Calrato.Core.CalratoLabel()
        Me.btnColetarChave = New Calrato.Core.CalratoUIButtonRodape()
        Me.btnRegistrarDesco = New Calrato.Core.CalratoUIButtonRodape()
        Me.txtNovaChave = New Calrato.Core.CalratoTextBox_()
        Me.metroLabel2 = New Calrato.Core.CalratoLabel()
        Me.CalratoBarraMenu = New Calrato.Core.CalratoPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.picLogoTela = New System.Windows.Forms.PictureBox()
        Me.pnControl = New Calrato.Core.CalratoPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.CalratoUIButtonRodape1 = New Calrato.Core.CalratoUIButtonRodape()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bkgInternetCALRATO = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CalratoBarraMenu.SuspendLayout()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Image = My.Resources.Resources.call_contact
        Me.PictureBox1.Location = New System.Drawing.Point(536, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(0, 575)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(710, 4)
        Me.Label1.TabIndex = 78179
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 533)
        Me.lblLeft.TabIndex = 78180
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(706, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 533)
        Me.lblRight.TabIndex = 78181
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'lblAviso
        '
        Me.lblAviso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAviso.FontSize = Calrato.Core.CalratoLabel.MetroLabelSize.Small
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(10, 113)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(690, 131)
        Me.lblAviso.TabIndex = 33
        Me.lblAviso.Text = resources.GetString("lblAviso.Text")
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel1.FontSize = Calrato.Core.CalratoLabel.MetroLabelSize.Small
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.MetroLabel1.Location = New System.Drawing.Point(580, 44)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(123, 38)
        Me.MetroLabel1.TabIndex = 32
        Me.MetroLabel1.Text = "(99)    3000-0001 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(99) 9 9000-0002"
        '
        'btnColetarChave
        '
        Me.btnColetarChave.AutoSize = True
        Me.btnColetarChave.BackColor = System.Drawing.Color.Green
        Me.btnColetarChave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColetarChave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnColetarChave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnColetarChave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColetarChave.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold)
        Me.btnColetarChave.ForeColor = System.Drawing.Color.White
        Me.btnColetarChave.Location = New System.Drawing.Point(0, 247)
        Me.btnColetarChave.Name = "btnColetarChave"
        Me.btnColetarChave.Size = New System.Drawing.Size(710, 132)
        Me.btnColetarChave.TabIndex = 27
        Me.btnColetarChave.Text = "&CLIQUE AQUI caso NÃO TENHA " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "uma CHA" &
    "VE de Registro para" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Coletar Chave ONLINE"
        Me.btnColetarChave.UseVisualStyleBackColor = False
        '
        'btnRegistrarDesco
        '
        Me.btnRegistrarDesco.AutoSize = True
        Me.btnRegistrarDesco.BackColor = System.Drawing.Color.Red
        Me.btnRegistrarDesco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegistrarDesco.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRegistrarDesco.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRegistrarDesco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegistrarDesco.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegistrarDesco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRegistrarDesco.Location = New System.Drawing.Point(0, 385)
        Me.btnRegistrarDesco.Name = "btnRegistrarDesco"
        Me.btnRegistrarDesco.Size = New System.Drawing.Size(710, 132)
        Me.btnRegistrarDesco.TabIndex = 29
        Me.btnRegistrarDesco.Text = "&Clique aqui SE TIVER uma Chave " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Registro em MÃOS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "e for R" &
    "egistrar Desconectado"
        Me.btnRegistrarDesco.UseVisualStyleBackColor = False
        '
        'txtNovaChave
        '
        Me.txtNovaChave.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNovaChave.ArrowPersonalized = False
        Me.txtNovaChave.ArrowStyle = Calrato.Core.CalratoTextBox_.enumArrowStyle.Normal
        Me.txtNovaChave.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNovaChave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNovaChave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNovaChave.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNovaChave.FontSize = Calrato.Core.CalratoTextBox_.MetroTextBoxSize.Small
        Me.txtNovaChave.Location = New System.Drawing.Point(6, 85)
        Me.txtNovaChave.MEUBloqueiaDigitacao = Calrato.Core.CalratoTextBox_.BloqueiaDigitacao.Bloqueia
        Me.txtNovaChave.MEUDecimais = 2
        Me.txtNovaChave.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNovaChave.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNovaChave.MEUObrigatorio = Calrato.Core.CalratoTextBox_.Obrigatorio.Sim
        Me.txtNovaChave.MEUPassaFoco = Calrato.Core.SimNao.Nao
        Me.txtNovaChave.MEUPercentagem = Calrato.Core.CalratoTextBox_.SimNao2.Nao
        Me.txtNovaChave.MEUTipodeCampo = Calrato.Core.CalratoTextBox_.TipoCampo.Texto_
        Me.txtNovaChave.Name = "txtNovaChave"
        Me.txtNovaChave.PassaFoco = Nothing
        Me.txtNovaChave.Size = New System.Drawing.Size(697, 25)
        Me.txtNovaChave.SizeHeight = 25
        Me.txtNovaChave.TabIndex = 28
        Me.txtNovaChave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNovaChave.UF = Nothing
        Me.txtNovaChave.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNovaChave.WaterMarkOption = Calrato.Core.CalratoTextBox_.WaterMarkOP.Left
        Me.txtNovaChave.WaterMarkText = "Nova chave de Registro do Sistema"
        '
        'metroLabel2
        '
        Me.metroLabel2.AutoSize = True
        Me.metroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.metroLabel2.FontSize = Calrato.Core.CalratoLabel.MetroLabelSize.Small
        Me.metroLabel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.metroLabel2.Location = New System.Drawing.Point(3, 44)
        Me.metroLabel2.Name = "metroLabel2"
        Me.metroLabel2.Size = New System.Drawing.Size(514, 38)
        Me.metroLabel2.TabIndex = 30
        Me.metroLabel2.Text = "Digite a nova chave de registro manualmente e clique no botão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "REGISTRAR DESCONECTADO    " &
    "                  ou clique em COLETAR CHAVE ONLINE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'CalratoBarraMenu
        '
        Me.CalratoBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.CalratoBarraMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalratoBarraMenu.Controls.Add(Me.lblRotulo)
        Me.CalratoBarraMenu.Controls.Add(Me.picLogoTela)
        Me.CalratoBarraMenu.Controls.Add(Me.pnControl)
        Me.CalratoBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.CalratoBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.CalratoBarraMenu.Name = "CalratoBarraMenu"
        Me.CalratoBarraMenu.Size = New System.Drawing.Size(710, 42)
        Me.CalratoBarraMenu.TabIndex = 18
        '
        'lblRotulo
        '
        Me.lblRotulo.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(68, -1)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(197, 35)
        Me.lblRotulo.TabIndex = 20
        Me.lblRotulo.Text = "Registrar Sistema"
        Me.lblRotulo.UseWaitCursor = True
        '
        'picLogoTela
        '
        Me.picLogoTela.Image = My.Resources.Resources.registro2561
        Me.picLogoTela.Location = New System.Drawing.Point(7, 4)
        Me.picLogoTela.Name = "picLogoTela"
        Me.picLogoTela.Size = New System.Drawing.Size(36, 33)
        Me.picLogoTela.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogoTela.TabIndex = 16
        Me.picLogoTela.TabStop = False
        '
        'pnControl
        '
        Me.pnControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnControl.BackColor = System.Drawing.Color.Transparent
        Me.pnControl.Controls.Add(Me.NsControlButton2)
        Me.pnControl.Controls.Add(Me.NsControlButton1)
        Me.pnControl.Location = New System.Drawing.Point(646, 10)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(50, 24)
        Me.pnControl.TabIndex = 0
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
        Me.NsControlButton2.TabIndex = 78139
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
        Me.NsControlButton1.TabIndex = 78138
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'CalratoUIButtonRodape1
        '
        Me.CalratoUIButtonRodape1.AutoSize = True
        Me.CalratoUIButtonRodape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CalratoUIButtonRodape1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CalratoUIButtonRodape1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.CalratoUIButtonRodape1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.CalratoUIButtonRodape1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CalratoUIButtonRodape1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalratoUIButtonRodape1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CalratoUIButtonRodape1.Location = New System.Drawing.Point(2, 523)
        Me.CalratoUIButtonRodape1.Name = "CalratoUIButtonRodape1"
        Me.CalratoUIButtonRodape1.Size = New System.Drawing.Size(710, 52)
        Me.CalratoUIButtonRodape1.TabIndex = 78182
        Me.CalratoUIButtonRodape1.Text = "Gerar chave provisória (Servidor OffLine)"
        Me.ToolTip1.SetToolTip(Me.CalratoUIButtonRodape1, "Só use este recurso em caso de nossos servidores estarem Offline")
        Me.CalratoUIButtonRodape1.UseVisualStyleBackColor = False
        '
        'bkgInternetCALRATO
        '
        Me.bkgInternetCALRATO.WorkerReportsProgress = True
        Me.bkgInternetCALRATO.WorkerSupportsCancellation = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'frmColetarChave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(710, 579)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnColetarChave)
        Me.Controls.Add(Me.btnRegistrarDesco)
        Me.Controls.Add(Me.txtNovaChave)
        Me.Controls.Add(Me.metroLabel2)
        Me.Controls.Add(Me.CalratoBarraMenu)
        Me.Controls.Add(Me.CalratoUIButtonRodape1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmColetarChave"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Coletar Chave de Registro"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CalratoBarraMenu.ResumeLayout(False)
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents CalratoBarraMenu As Calrato.Core.CalratoPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Public WithEvents picLogoTela As System.Windows.Forms.PictureBox
    Friend WithEvents pnControl As Calrato.Core.CalratoPanel
    Private WithEvents MetroLabel1 As Calrato.Core.CalratoLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents btnColetarChave As Calrato.Core.CalratoUIButtonRodape
    Private WithEvents btnRegistrarDesco As Calrato.Core.CalratoUIButtonRodape
    Private WithEvents txtNovaChave As Calrato.Core.CalratoTextBox_
    Private WithEvents metroLabel2 As Calrato.Core.CalratoLabel
    Friend WithEvents lblAviso As Calrato.Core.CalratoLabel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private WithEvents CalratoUIButtonRodape1 As Calrato.Core.CalratoUIButtonRodape
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bkgInternetCALRATO As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
End Namespace
