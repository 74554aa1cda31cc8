<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrocarSenha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrocarSenha))
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.MetroLabel3 = New System.Windows.Forms.Label()
        Me.MetroLabel1 = New System.Windows.Forms.Label()
        Me.metroLabel2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDias = New Solar.Core.SolarTextBox_()
        Me.txtRepetirSenha = New Solar.Core.SolarTextBox_()
        Me.txtNovaSenha = New Solar.Core.SolarTextBox_()
        Me.txtSenhaAntiga = New Solar.Core.SolarTextBox_()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblRotulo = New System.Windows.Forms.Label()
        Me.picLogoTela = New System.Windows.Forms.PictureBox()
        Me.pnControl = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SolarBarraMenu.SuspendLayout()
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGravar
        '
        Me.btnGravar.AutoSize = True
        Me.btnGravar.BackColor = System.Drawing.Color.LightGray
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnGravar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.btnGravar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Location = New System.Drawing.Point(124, 283)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(218, 27)
        Me.btnGravar.TabIndex = 22
        Me.btnGravar.Text = "&Salvar"
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel3.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel3.Location = New System.Drawing.Point(71, 200)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(135, 19)
        Me.MetroLabel3.TabIndex = 22
        Me.MetroLabel3.Text = "Repita a Nova Senha"
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel1.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel1.Location = New System.Drawing.Point(70, 140)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(82, 19)
        Me.MetroLabel1.TabIndex = 23
        Me.MetroLabel1.Text = "Nova Senha"
        '
        'metroLabel2
        '
        Me.metroLabel2.AutoSize = True
        Me.metroLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.metroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.metroLabel2.Location = New System.Drawing.Point(71, 80)
        Me.metroLabel2.Name = "metroLabel2"
        Me.metroLabel2.Size = New System.Drawing.Size(90, 19)
        Me.metroLabel2.TabIndex = 24
        Me.metroLabel2.Text = "Senha Antiga"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(421, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 285)
        Me.lblRight.TabIndex = 78177
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label1.Location = New System.Drawing.Point(0, 323)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(421, 4)
        Me.Label1.TabIndex = 78179
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 281)
        Me.lblLeft.TabIndex = 78180
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(71, 261)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 19)
        Me.Label2.TabIndex = 78182
        Me.Label2.Text = "Dias "
        '
        'txtDias
        '
        Me.txtDias.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDias.ArrowPersonalized = False
        Me.txtDias.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_Both
        Me.txtDias.BackColor = System.Drawing.SystemColors.Window
        Me.txtDias.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDias.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDias.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDias.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtDias.Location = New System.Drawing.Point(74, 283)
        Me.txtDias.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Numeros
        Me.txtDias.MEUDecimais = 2
        Me.txtDias.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDias.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDias.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtDias.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtDias.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtDias.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Inteiro
        Me.txtDias.Name = "txtDias"
        Me.txtDias.PassaFoco = Me.btnGravar
        Me.txtDias.Size = New System.Drawing.Size(44, 25)
        Me.txtDias.SizeHeight = 25
        Me.txtDias.TabIndex = 21
        Me.txtDias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDias, "Quantos dias levará para senha expirar.")
        Me.txtDias.UF = Nothing
        Me.txtDias.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDias.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Coluna_2
        Me.txtDias.WaterMarkText = "0"
        '
        'txtRepetirSenha
        '
        Me.txtRepetirSenha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRepetirSenha.ArrowPersonalized = False
        Me.txtRepetirSenha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_Both
        Me.txtRepetirSenha.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepetirSenha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRepetirSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepetirSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRepetirSenha.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRepetirSenha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRepetirSenha.Location = New System.Drawing.Point(74, 222)
        Me.txtRepetirSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Numeros
        Me.txtRepetirSenha.MEUDecimais = 2
        Me.txtRepetirSenha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRepetirSenha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRepetirSenha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtRepetirSenha.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtRepetirSenha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtRepetirSenha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoCriptografado
        Me.txtRepetirSenha.Name = "txtRepetirSenha"
        Me.txtRepetirSenha.PassaFoco = Me.txtDias
        Me.txtRepetirSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRepetirSenha.Size = New System.Drawing.Size(267, 25)
        Me.txtRepetirSenha.SizeHeight = 25
        Me.txtRepetirSenha.TabIndex = 20
        Me.txtRepetirSenha.UF = Nothing
        Me.txtRepetirSenha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRepetirSenha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Coluna_2
        Me.txtRepetirSenha.WaterMarkText = "Repita a Senha"
        '
        'txtNovaSenha
        '
        Me.txtNovaSenha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNovaSenha.ArrowPersonalized = False
        Me.txtNovaSenha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_Both
        Me.txtNovaSenha.BackColor = System.Drawing.SystemColors.Window
        Me.txtNovaSenha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNovaSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNovaSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNovaSenha.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNovaSenha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNovaSenha.Location = New System.Drawing.Point(75, 162)
        Me.txtNovaSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Numeros
        Me.txtNovaSenha.MEUDecimais = 2
        Me.txtNovaSenha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNovaSenha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNovaSenha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNovaSenha.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNovaSenha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNovaSenha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoCriptografado
        Me.txtNovaSenha.Name = "txtNovaSenha"
        Me.txtNovaSenha.PassaFoco = Me.txtRepetirSenha
        Me.txtNovaSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNovaSenha.Size = New System.Drawing.Size(267, 25)
        Me.txtNovaSenha.SizeHeight = 25
        Me.txtNovaSenha.TabIndex = 19
        Me.txtNovaSenha.UF = Nothing
        Me.txtNovaSenha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNovaSenha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Coluna_2
        Me.txtNovaSenha.WaterMarkText = "Digite a Nova Senha"
        '
        'txtSenhaAntiga
        '
        Me.txtSenhaAntiga.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSenhaAntiga.ArrowPersonalized = False
        Me.txtSenhaAntiga.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Arrow_Both
        Me.txtSenhaAntiga.BackColor = System.Drawing.SystemColors.Window
        Me.txtSenhaAntiga.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSenhaAntiga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenhaAntiga.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSenhaAntiga.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSenhaAntiga.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtSenhaAntiga.Location = New System.Drawing.Point(74, 102)
        Me.txtSenhaAntiga.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Somente_Numeros
        Me.txtSenhaAntiga.MEUDecimais = 2
        Me.txtSenhaAntiga.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSenhaAntiga.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSenhaAntiga.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSenhaAntiga.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtSenhaAntiga.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtSenhaAntiga.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CampoCriptografado
        Me.txtSenhaAntiga.Name = "txtSenhaAntiga"
        Me.txtSenhaAntiga.PassaFoco = Me.txtNovaSenha
        Me.txtSenhaAntiga.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaAntiga.Size = New System.Drawing.Size(267, 25)
        Me.txtSenhaAntiga.SizeHeight = 25
        Me.txtSenhaAntiga.TabIndex = 18
        Me.txtSenhaAntiga.UF = Nothing
        Me.txtSenhaAntiga.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSenhaAntiga.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Coluna_2
        Me.txtSenhaAntiga.WaterMarkText = "Digite a Senha Antiga"
        '
        'SolarBarraMenu
        '
        Me.SolarBarraMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarBarraMenu.Controls.Add(Me.lblRotulo)
        Me.SolarBarraMenu.Controls.Add(Me.picLogoTela)
        Me.SolarBarraMenu.Controls.Add(Me.pnControl)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(425, 42)
        Me.SolarBarraMenu.TabIndex = 17
        '
        'lblRotulo
        '
        Me.lblRotulo.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.lblRotulo.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblRotulo.ForeColor = System.Drawing.Color.White
        Me.lblRotulo.Location = New System.Drawing.Point(68, 4)
        Me.lblRotulo.Name = "lblRotulo"
        Me.lblRotulo.Size = New System.Drawing.Size(197, 30)
        Me.lblRotulo.TabIndex = 20
        Me.lblRotulo.Text = "Alterar Senha"
        Me.lblRotulo.UseWaitCursor = True
        '
        'picLogoTela
        '
        Me.picLogoTela.Image = My.Resources.Resources.AlterarSenha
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
        Me.pnControl.Location = New System.Drawing.Point(363, 10)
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
        Me.NsControlButton1.Image = My.Resources.Resources.close16Branco1
        Me.NsControlButton1.Location = New System.Drawing.Point(26, 1)
        Me.NsControlButton1.Name = "NsControlButton1"
        Me.NsControlButton1.Size = New System.Drawing.Size(23, 22)
        Me.NsControlButton1.TabIndex = 78140
        Me.NsControlButton1.UseVisualStyleBackColor = False
        '
        'frmTrocarSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(425, 327)
        Me.Controls.Add(Me.txtDias)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.txtRepetirSenha)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.txtNovaSenha)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.txtSenhaAntiga)
        Me.Controls.Add(Me.metroLabel2)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTrocarSenha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SolarBarraMenu.ResumeLayout(False)
        CType(Me.picLogoTela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents lblRotulo As System.Windows.Forms.Label
    Public WithEvents picLogoTela As System.Windows.Forms.PictureBox
    Friend WithEvents pnControl As Solar.Core.SolarPanel
    Private WithEvents btnGravar As System.Windows.Forms.Button
    Private WithEvents txtRepetirSenha As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel3 As System.Windows.Forms.Label
    Private WithEvents txtNovaSenha As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel1 As System.Windows.Forms.Label
    Private WithEvents txtSenhaAntiga As Solar.Core.SolarTextBox_
    Private WithEvents metroLabel2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Private WithEvents txtDias As Solar.Core.SolarTextBox_
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
