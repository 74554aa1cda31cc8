<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLiberacao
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLiberacao))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.griSolicits = New System.Windows.Forms.DataGridView()
        Me.Controle_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipo_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Data_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recado_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NMaq_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status_ = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmVerifica = New System.Windows.Forms.Timer(Me.components)
        Me.lblMensagem1 = New System.Windows.Forms.Button()
        Me.optTodos = New System.Windows.Forms.RadioButton()
        Me.optUsuarioSenha = New System.Windows.Forms.RadioButton()
        Me.optExpirado = New System.Windows.Forms.RadioButton()
        Me.optNegado = New System.Windows.Forms.RadioButton()
        Me.optLiberado = New System.Windows.Forms.RadioButton()
        Me.NsGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optNegar = New System.Windows.Forms.RadioButton()
        Me.optAutorizar = New System.Windows.Forms.RadioButton()
        Me.txtControle = New Solar.Core.SolarTextBox_()
        Me.btnEntrar = New System.Windows.Forms.Button()
        Me.txtObs = New Solar.Core.SolarTextBox_()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRecado = New Solar.Core.SolarTextBox_()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NsGroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.dgPendentes = New System.Windows.Forms.DataGridView()
        Me.Controle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoRecado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Selecionar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.dtFim = New Solar.Core.SolarDataPicker_()
        Me.dtInicio = New Solar.Core.SolarDataPicker_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SolarPanel3 = New Solar.Core.SolarPanel()
        Me.SolarPanel4 = New Solar.Core.SolarPanel()
        Me.optPendente = New System.Windows.Forms.RadioButton()
        Me.optTudo = New System.Windows.Forms.RadioButton()
        Me.optConcluido = New System.Windows.Forms.RadioButton()
        Me.txtParametro = New Solar.Core.SolarTextBox_()
        Me.optDoc = New System.Windows.Forms.RadioButton()
        Me.optNMaq = New System.Windows.Forms.RadioButton()
        Me.optObs = New System.Windows.Forms.RadioButton()
        Me.optRecado = New System.Windows.Forms.RadioButton()
        Me.optNUsuario = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.griSolicits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NsGroupBox2.SuspendLayout()
        Me.NsGroupBox1.SuspendLayout()
        CType(Me.dgPendentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SolarPanel3.SuspendLayout()
        Me.SolarPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.filtro
        Me.PictureBox2.Location = New System.Drawing.Point(1, 372)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(53, 43)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 77954
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(180, 369)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 20)
        Me.Label4.TabIndex = 78000
        Me.Label4.Text = "e..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(57, 369)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 20)
        Me.Label5.TabIndex = 77999
        Me.Label5.Text = "Gerados entre"
        '
        'griSolicits
        '
        Me.griSolicits.AllowUserToAddRows = False
        Me.griSolicits.AllowUserToDeleteRows = False
        Me.griSolicits.AllowUserToResizeRows = False
        Me.griSolicits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.griSolicits.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.griSolicits.BackgroundColor = System.Drawing.Color.White
        Me.griSolicits.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.griSolicits.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griSolicits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.griSolicits.ColumnHeadersHeight = 31
        Me.griSolicits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Controle_, Me.Tipo_, Me.Data_, Me.Hora_, Me.Documento_, Me.Recado_, Me.Obs_, Me.NMaq_, Me.Status_})
        Me.griSolicits.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.griSolicits.DefaultCellStyle = DataGridViewCellStyle2
        Me.griSolicits.EnableHeadersVisualStyles = False
        Me.griSolicits.GridColor = System.Drawing.Color.White
        Me.griSolicits.Location = New System.Drawing.Point(6, 430)
        Me.griSolicits.MultiSelect = False
        Me.griSolicits.Name = "griSolicits"
        Me.griSolicits.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.griSolicits.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.griSolicits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.griSolicits.Size = New System.Drawing.Size(1064, 254)
        Me.griSolicits.TabIndex = 78055
        '
        'Controle_
        '
        Me.Controle_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Controle_.DataPropertyName = "Controle"
        Me.Controle_.HeaderText = "Controle"
        Me.Controle_.Name = "Controle_"
        Me.Controle_.ReadOnly = True
        Me.Controle_.Width = 80
        '
        'Tipo_
        '
        Me.Tipo_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Tipo_.DataPropertyName = "TipoRecado"
        Me.Tipo_.HeaderText = "Tipo"
        Me.Tipo_.Name = "Tipo_"
        Me.Tipo_.ReadOnly = True
        Me.Tipo_.Width = 80
        '
        'Data_
        '
        Me.Data_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Data_.DataPropertyName = "DMov"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Data_.DefaultCellStyle = DataGridViewCellStyle4
        Me.Data_.HeaderText = "Data"
        Me.Data_.Name = "Data_"
        Me.Data_.ReadOnly = True
        Me.Data_.Width = 80
        '
        'Hora_
        '
        Me.Hora_.DataPropertyName = "Hora"
        DataGridViewCellStyle5.Format = "T"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Hora_.DefaultCellStyle = DataGridViewCellStyle5
        Me.Hora_.HeaderText = "Hora"
        Me.Hora_.Name = "Hora_"
        Me.Hora_.ReadOnly = True
        Me.Hora_.Width = 66
        '
        'Documento_
        '
        Me.Documento_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Documento_.DataPropertyName = "Doc"
        Me.Documento_.HeaderText = "Documento"
        Me.Documento_.Name = "Documento_"
        Me.Documento_.ReadOnly = True
        '
        'Recado_
        '
        Me.Recado_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Recado_.DataPropertyName = "Recado"
        Me.Recado_.HeaderText = "Recado"
        Me.Recado_.Name = "Recado_"
        Me.Recado_.ReadOnly = True
        '
        'Obs_
        '
        Me.Obs_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Obs_.DataPropertyName = "Obs"
        Me.Obs_.HeaderText = "Observação"
        Me.Obs_.Name = "Obs_"
        Me.Obs_.ReadOnly = True
        '
        'NMaq_
        '
        Me.NMaq_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NMaq_.DataPropertyName = "NMaq"
        Me.NMaq_.HeaderText = "Usuário PC"
        Me.NMaq_.Name = "NMaq_"
        Me.NMaq_.ReadOnly = True
        '
        'Status_
        '
        Me.Status_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Status_.DataPropertyName = "Status"
        Me.Status_.HeaderText = "Concluído"
        Me.Status_.Name = "Status_"
        Me.Status_.ReadOnly = True
        Me.Status_.Width = 80
        '
        'Status
        '
        Me.Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Width = 80
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Red
        Me.CheckBox1.Location = New System.Drawing.Point(148, 184)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(312, 17)
        Me.CheckBox1.TabIndex = 78278
        Me.CheckBox1.Text = "Não desejo mais ver essae MÓDULO no FUTURO."
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Se marcado esta opção." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O Sistema NÃO IRÁ carregar este módulo na próximo carregamento do sistema.")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tm1
        '
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = " "
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Gerenciador de Liberações de Vendas"
        Me.NotifyIcon1.Visible = True
        '
        'tmVerifica
        '
        Me.tmVerifica.Enabled = True
        Me.tmVerifica.Interval = 1000
        '
        'lblMensagem1
        '
        Me.lblMensagem1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagem1.BackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.BorderSize = 0
        Me.lblMensagem1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagem1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagem1.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagem1.Image = CType(resources.GetObject("lblMensagem1.Image"), System.Drawing.Image)
        Me.lblMensagem1.Location = New System.Drawing.Point(34, 486)
        Me.lblMensagem1.Name = "lblMensagem1"
        Me.lblMensagem1.Size = New System.Drawing.Size(1004, 165)
        Me.lblMensagem1.TabIndex = 78056
        Me.lblMensagem1.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem1.UseVisualStyleBackColor = False
        Me.lblMensagem1.Visible = False
        '
        'optTodos
        '
        Me.optTodos.Checked = True
        Me.optTodos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTodos.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTodos.Location = New System.Drawing.Point(451, 372)
        Me.optTodos.Name = "optTodos"
        Me.optTodos.Size = New System.Drawing.Size(70, 23)
        Me.optTodos.TabIndex = 78057
        Me.optTodos.TabStop = True
        Me.optTodos.Text = "Todos"
        '
        'optUsuarioSenha
        '
        Me.optUsuarioSenha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optUsuarioSenha.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optUsuarioSenha.ForeColor = System.Drawing.Color.SteelBlue
        Me.optUsuarioSenha.Location = New System.Drawing.Point(375, 399)
        Me.optUsuarioSenha.Name = "optUsuarioSenha"
        Me.optUsuarioSenha.Size = New System.Drawing.Size(146, 21)
        Me.optUsuarioSenha.TabIndex = 78004
        Me.optUsuarioSenha.Text = "Com usuário e Senha"
        '
        'optExpirado
        '
        Me.optExpirado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optExpirado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optExpirado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optExpirado.Location = New System.Drawing.Point(375, 373)
        Me.optExpirado.Name = "optExpirado"
        Me.optExpirado.Size = New System.Drawing.Size(70, 22)
        Me.optExpirado.TabIndex = 78003
        Me.optExpirado.Text = "Expirado"
        '
        'optNegado
        '
        Me.optNegado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNegado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNegado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNegado.Location = New System.Drawing.Point(306, 399)
        Me.optNegado.Name = "optNegado"
        Me.optNegado.Size = New System.Drawing.Size(73, 22)
        Me.optNegado.TabIndex = 78002
        Me.optNegado.Text = "Negado"
        '
        'optLiberado
        '
        Me.optLiberado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optLiberado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optLiberado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optLiberado.Location = New System.Drawing.Point(306, 373)
        Me.optLiberado.Name = "optLiberado"
        Me.optLiberado.Size = New System.Drawing.Size(73, 22)
        Me.optLiberado.TabIndex = 78001
        Me.optLiberado.Text = "Liberado"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.CheckBox1)
        Me.NsGroupBox2.Controls.Add(Me.optNegar)
        Me.NsGroupBox2.Controls.Add(Me.optAutorizar)
        Me.NsGroupBox2.Controls.Add(Me.txtControle)
        Me.NsGroupBox2.Controls.Add(Me.btnEntrar)
        Me.NsGroupBox2.Controls.Add(Me.txtObs)
        Me.NsGroupBox2.Controls.Add(Me.Label3)
        Me.NsGroupBox2.Controls.Add(Me.txtRecado)
        Me.NsGroupBox2.Controls.Add(Me.Label2)
        Me.NsGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.NsGroupBox2.Location = New System.Drawing.Point(600, 43)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(476, 317)
        Me.NsGroupBox2.TabIndex = 77953
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Liberar / Negar (Você pode Finalizar um Pedido de Liberaçao Permitindo ou Negando " &
    "o mesmo.)"
        '
        'optNegar
        '
        Me.optNegar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNegar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNegar.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNegar.Location = New System.Drawing.Point(205, 289)
        Me.optNegar.Name = "optNegar"
        Me.optNegar.Size = New System.Drawing.Size(85, 16)
        Me.optNegar.TabIndex = 78006
        Me.optNegar.Text = "Negar"
        '
        'optAutorizar
        '
        Me.optAutorizar.Checked = True
        Me.optAutorizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optAutorizar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optAutorizar.ForeColor = System.Drawing.Color.SteelBlue
        Me.optAutorizar.Location = New System.Drawing.Point(121, 289)
        Me.optAutorizar.Name = "optAutorizar"
        Me.optAutorizar.Size = New System.Drawing.Size(73, 16)
        Me.optAutorizar.TabIndex = 78005
        Me.optAutorizar.TabStop = True
        Me.optAutorizar.Text = "Autorizar"
        '
        'txtControle
        '
        Me.txtControle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtControle.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtControle.ArrowPersonalized = False
        Me.txtControle.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.PilhaBasica
        Me.txtControle.BackColor = System.Drawing.SystemColors.Window
        Me.txtControle.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtControle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtControle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtControle.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtControle.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtControle.Location = New System.Drawing.Point(17, 283)
        Me.txtControle.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Letras
        Me.txtControle.MEUDecimais = 2
        Me.txtControle.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtControle.MEULostFocusColor = System.Drawing.Color.White
        Me.txtControle.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtControle.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtControle.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtControle.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caracteres
        Me.txtControle.Name = "txtControle"
        Me.txtControle.PassaFoco = Nothing
        Me.txtControle.Size = New System.Drawing.Size(99, 27)
        Me.txtControle.SizeHeight = 25
        Me.txtControle.TabIndex = 41
        Me.txtControle.UF = Nothing
        Me.txtControle.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtControle.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMark_Medio
        Me.txtControle.WaterMarkText = "Controle"
        '
        'btnEntrar
        '
        Me.btnEntrar.BackColor = System.Drawing.Color.LightGray
        Me.btnEntrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEntrar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnEntrar.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEntrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEntrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnEntrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnEntrar.Location = New System.Drawing.Point(353, 282)
        Me.btnEntrar.Name = "btnEntrar"
        Me.btnEntrar.Size = New System.Drawing.Size(107, 27)
        Me.btnEntrar.TabIndex = 40
        Me.btnEntrar.Text = "&Responder"
        Me.btnEntrar.UseVisualStyleBackColor = False
        '
        'txtObs
        '
        Me.txtObs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObs.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtObs.ArrowPersonalized = False
        Me.txtObs.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.PilhaBasica
        Me.txtObs.BackColor = System.Drawing.SystemColors.Window
        Me.txtObs.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtObs.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObs.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtObs.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtObs.Location = New System.Drawing.Point(17, 206)
        Me.txtObs.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NumerosMaisLetras
        Me.txtObs.MEUDecimais = 2
        Me.txtObs.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtObs.MEULostFocusColor = System.Drawing.Color.White
        Me.txtObs.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtObs.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtObs.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtObs.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caracteres
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.PassaFoco = Nothing
        Me.txtObs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObs.Size = New System.Drawing.Size(443, 70)
        Me.txtObs.SizeHeight = 25
        Me.txtObs.TabIndex = 34
        Me.txtObs.UF = Nothing
        Me.txtObs.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtObs.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMark_Medio
        Me.txtObs.WaterMarkText = "Usuário"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 20)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Sua Justificativa"
        '
        'txtRecado
        '
        Me.txtRecado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRecado.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtRecado.ArrowPersonalized = False
        Me.txtRecado.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.PilhaBasica
        Me.txtRecado.BackColor = System.Drawing.SystemColors.Window
        Me.txtRecado.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtRecado.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRecado.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtRecado.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtRecado.Location = New System.Drawing.Point(17, 62)
        Me.txtRecado.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NumerosMaisLetras
        Me.txtRecado.MEUDecimais = 2
        Me.txtRecado.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtRecado.MEULostFocusColor = System.Drawing.Color.White
        Me.txtRecado.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtRecado.MEUPassaFoco = Solar.Core.SimNao.NAO
        Me.txtRecado.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.NAO
        Me.txtRecado.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caracteres
        Me.txtRecado.Multiline = True
        Me.txtRecado.Name = "txtRecado"
        Me.txtRecado.PassaFoco = Nothing
        Me.txtRecado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRecado.Size = New System.Drawing.Size(443, 118)
        Me.txtRecado.SizeHeight = 25
        Me.txtRecado.TabIndex = 32
        Me.txtRecado.UF = Nothing
        Me.txtRecado.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtRecado.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMark_Medio
        Me.txtRecado.WaterMarkText = "Usuário"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(13, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 20)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Motivo da Solicitação"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.lblMensagem)
        Me.NsGroupBox1.Controls.Add(Me.dgPendentes)
        Me.NsGroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.NsGroupBox1.Location = New System.Drawing.Point(0, 43)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(594, 317)
        Me.NsGroupBox1.TabIndex = 77952
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Solicitações (Que ainda encontram-se Pendentes)"
        '
        'lblMensagem
        '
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
        Me.lblMensagem.Location = New System.Drawing.Point(49, 111)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(508, 165)
        Me.lblMensagem.TabIndex = 78055
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'dgPendentes
        '
        Me.dgPendentes.AllowUserToAddRows = False
        Me.dgPendentes.AllowUserToDeleteRows = False
        Me.dgPendentes.AllowUserToResizeRows = False
        Me.dgPendentes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPendentes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgPendentes.BackgroundColor = System.Drawing.Color.White
        Me.dgPendentes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgPendentes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPendentes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgPendentes.ColumnHeadersHeight = 31
        Me.dgPendentes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Controle, Me.TipoRecado, Me.DMov, Me.Hora, Me.Doc, Me.Obs, Me.Recado, Me.Selecionar})
        Me.dgPendentes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgPendentes.EnableHeadersVisualStyles = False
        Me.dgPendentes.GridColor = System.Drawing.Color.White
        Me.dgPendentes.Location = New System.Drawing.Point(7, 23)
        Me.dgPendentes.MultiSelect = False
        Me.dgPendentes.Name = "dgPendentes"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPendentes.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgPendentes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPendentes.Size = New System.Drawing.Size(581, 286)
        Me.dgPendentes.TabIndex = 78054
        '
        'Controle
        '
        Me.Controle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Controle.DataPropertyName = "Controle"
        Me.Controle.Frozen = True
        Me.Controle.HeaderText = "Controle"
        Me.Controle.Name = "Controle"
        Me.Controle.ReadOnly = True
        '
        'TipoRecado
        '
        Me.TipoRecado.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TipoRecado.DataPropertyName = "TipoRecado"
        Me.TipoRecado.HeaderText = "Tipo"
        Me.TipoRecado.Name = "TipoRecado"
        Me.TipoRecado.ReadOnly = True
        '
        'DMov
        '
        Me.DMov.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMov.DataPropertyName = "DMov"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DMov.DefaultCellStyle = DataGridViewCellStyle8
        Me.DMov.HeaderText = "Data"
        Me.DMov.Name = "DMov"
        Me.DMov.ReadOnly = True
        '
        'Hora
        '
        Me.Hora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Hora.DataPropertyName = "Hora"
        DataGridViewCellStyle9.Format = "T"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Hora.DefaultCellStyle = DataGridViewCellStyle9
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        Me.Hora.ReadOnly = True
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        '
        'Obs
        '
        Me.Obs.DataPropertyName = "Obs"
        Me.Obs.HeaderText = "Obs"
        Me.Obs.Name = "Obs"
        Me.Obs.ReadOnly = True
        Me.Obs.Visible = False
        Me.Obs.Width = 64
        '
        'Recado
        '
        Me.Recado.DataPropertyName = "Recado"
        Me.Recado.HeaderText = "Recado"
        Me.Recado.Name = "Recado"
        Me.Recado.ReadOnly = True
        Me.Recado.Visible = False
        Me.Recado.Width = 91
        '
        'Selecionar
        '
        Me.Selecionar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Selecionar.DataPropertyName = "Selecionar"
        Me.Selecionar.HeaderText = "Analisar"
        Me.Selecionar.Name = "Selecionar"
        Me.Selecionar.Width = 80
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1076, 716)
        Me.ShapeContainer1.TabIndex = 78058
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 1076
        Me.LineShape2.Y1 = 422
        Me.LineShape2.Y2 = 422
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -2
        Me.LineShape1.X2 = 1074
        Me.LineShape1.Y1 = 363
        Me.LineShape1.Y2 = 363
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 646)
        Me.lblLeft.TabIndex = 78178
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1072, 42)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 646)
        Me.lblRight.TabIndex = 78179
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 3000
        '
        'dtFim
        '
        Me.dtFim.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFim.ArrowPersonalized = False
        Me.dtFim.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.PilhaBasica
        Me.dtFim.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFim.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFim.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(183, 388)
        Me.dtFim.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFim.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFim.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.NAO
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(117, 25)
        Me.dtFim.SizeHeight = 25
        Me.dtFim.TabIndex = 77998
        Me.dtFim.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFim.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFim.WaterMarkText = "Opcional"
        '
        'dtInicio
        '
        Me.dtInicio.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicio.ArrowPersonalized = False
        Me.dtInicio.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.PilhaBasica
        Me.dtInicio.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicio.Location = New System.Drawing.Point(60, 388)
        Me.dtInicio.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicio.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicio.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.NAO
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(117, 25)
        Me.dtInicio.SizeHeight = 25
        Me.dtInicio.TabIndex = 77997
        Me.dtInicio.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicio.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicio.WaterMarkText = "Opcional"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 688)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1076, 28)
        Me.SolarPanel1.TabIndex = 77951
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(725, 7)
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
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1076, 42)
        Me.SolarBarraMenu.TabIndex = 77950
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(49, 2)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(681, 40)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Liberação"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1019, 9)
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
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.CadeadoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'SolarPanel3
        '
        Me.SolarPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel3.BackColor = System.Drawing.Color.White
        Me.SolarPanel3.Controls.Add(Me.SolarPanel4)
        Me.SolarPanel3.Controls.Add(Me.txtParametro)
        Me.SolarPanel3.Controls.Add(Me.optDoc)
        Me.SolarPanel3.Controls.Add(Me.optNMaq)
        Me.SolarPanel3.Controls.Add(Me.optObs)
        Me.SolarPanel3.Controls.Add(Me.optRecado)
        Me.SolarPanel3.Controls.Add(Me.optNUsuario)
        Me.SolarPanel3.Location = New System.Drawing.Point(539, 366)
        Me.SolarPanel3.Name = "SolarPanel3"
        Me.SolarPanel3.Size = New System.Drawing.Size(537, 55)
        Me.SolarPanel3.TabIndex = 78005
        '
        'SolarPanel4
        '
        Me.SolarPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel4.BackColor = System.Drawing.Color.White
        Me.SolarPanel4.Controls.Add(Me.optPendente)
        Me.SolarPanel4.Controls.Add(Me.optTudo)
        Me.SolarPanel4.Controls.Add(Me.optConcluido)
        Me.SolarPanel4.Location = New System.Drawing.Point(267, 3)
        Me.SolarPanel4.Name = "SolarPanel4"
        Me.SolarPanel4.Size = New System.Drawing.Size(267, 23)
        Me.SolarPanel4.TabIndex = 78058
        '
        'optPendente
        '
        Me.optPendente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optPendente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optPendente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optPendente.ForeColor = System.Drawing.Color.SteelBlue
        Me.optPendente.Location = New System.Drawing.Point(113, 3)
        Me.optPendente.Name = "optPendente"
        Me.optPendente.Size = New System.Drawing.Size(70, 16)
        Me.optPendente.TabIndex = 78059
        Me.optPendente.Text = "Pendente"
        '
        'optTudo
        '
        Me.optTudo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optTudo.Checked = True
        Me.optTudo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optTudo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optTudo.ForeColor = System.Drawing.Color.SteelBlue
        Me.optTudo.Location = New System.Drawing.Point(194, 3)
        Me.optTudo.Name = "optTudo"
        Me.optTudo.Size = New System.Drawing.Size(70, 16)
        Me.optTudo.TabIndex = 78060
        Me.optTudo.TabStop = True
        Me.optTudo.Text = "Todos"
        '
        'optConcluido
        '
        Me.optConcluido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optConcluido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optConcluido.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optConcluido.ForeColor = System.Drawing.Color.SteelBlue
        Me.optConcluido.Location = New System.Drawing.Point(29, 3)
        Me.optConcluido.Name = "optConcluido"
        Me.optConcluido.Size = New System.Drawing.Size(117, 16)
        Me.optConcluido.TabIndex = 78058
        Me.optConcluido.Text = "Concluído"
        '
        'txtParametro
        '
        Me.txtParametro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParametro.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtParametro.ArrowPersonalized = False
        Me.txtParametro.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.PilhaBasica
        Me.txtParametro.BackColor = System.Drawing.SystemColors.Window
        Me.txtParametro.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtParametro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtParametro.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtParametro.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtParametro.Location = New System.Drawing.Point(264, 27)
        Me.txtParametro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NumerosMaisLetras
        Me.txtParametro.MEUDecimais = 2
        Me.txtParametro.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtParametro.MEULostFocusColor = System.Drawing.Color.White
        Me.txtParametro.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.SIM
        Me.txtParametro.MEUPassaFoco = Solar.Core.SimNao.SIM
        Me.txtParametro.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.SIM
        Me.txtParametro.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Caracteres
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.PassaFoco = Nothing
        Me.txtParametro.Size = New System.Drawing.Size(270, 27)
        Me.txtParametro.SizeHeight = 25
        Me.txtParametro.TabIndex = 78007
        Me.txtParametro.UF = Nothing
        Me.txtParametro.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtParametro.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMark_Medio
        Me.txtParametro.WaterMarkText = "Informe o critério para sua Busca."
        '
        'optDoc
        '
        Me.optDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optDoc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optDoc.ForeColor = System.Drawing.Color.SteelBlue
        Me.optDoc.Location = New System.Drawing.Point(169, 31)
        Me.optDoc.Name = "optDoc"
        Me.optDoc.Size = New System.Drawing.Size(85, 16)
        Me.optDoc.TabIndex = 78006
        Me.optDoc.Text = "Documento"
        '
        'optNMaq
        '
        Me.optNMaq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNMaq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNMaq.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNMaq.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNMaq.Location = New System.Drawing.Point(78, 32)
        Me.optNMaq.Name = "optNMaq"
        Me.optNMaq.Size = New System.Drawing.Size(85, 16)
        Me.optNMaq.TabIndex = 78005
        Me.optNMaq.Text = "Usuário-PC"
        '
        'optObs
        '
        Me.optObs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optObs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optObs.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optObs.ForeColor = System.Drawing.Color.SteelBlue
        Me.optObs.Location = New System.Drawing.Point(78, 7)
        Me.optObs.Name = "optObs"
        Me.optObs.Size = New System.Drawing.Size(85, 17)
        Me.optObs.TabIndex = 78004
        Me.optObs.Text = "Observação"
        '
        'optRecado
        '
        Me.optRecado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optRecado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optRecado.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optRecado.ForeColor = System.Drawing.Color.SteelBlue
        Me.optRecado.Location = New System.Drawing.Point(3, 31)
        Me.optRecado.Name = "optRecado"
        Me.optRecado.Size = New System.Drawing.Size(73, 16)
        Me.optRecado.TabIndex = 78003
        Me.optRecado.Text = "Recado"
        '
        'optNUsuario
        '
        Me.optNUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optNUsuario.Checked = True
        Me.optNUsuario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optNUsuario.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optNUsuario.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNUsuario.Location = New System.Drawing.Point(3, 6)
        Me.optNUsuario.Name = "optNUsuario"
        Me.optNUsuario.Size = New System.Drawing.Size(73, 16)
        Me.optNUsuario.TabIndex = 78002
        Me.optNUsuario.TabStop = True
        Me.optNUsuario.Text = "Usuário"
        '
        'frmLiberacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1076, 716)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.optTodos)
        Me.Controls.Add(Me.lblMensagem1)
        Me.Controls.Add(Me.griSolicits)
        Me.Controls.Add(Me.optUsuarioSenha)
        Me.Controls.Add(Me.optExpirado)
        Me.Controls.Add(Me.optNegado)
        Me.Controls.Add(Me.optLiberado)
        Me.Controls.Add(Me.dtFim)
        Me.Controls.Add(Me.dtInicio)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.NsGroupBox2)
        Me.Controls.Add(Me.NsGroupBox1)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.SolarPanel3)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmLiberacao"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Liberação de Vendas"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.griSolicits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NsGroupBox2.ResumeLayout(False)
        Me.NsGroupBox2.PerformLayout()
        Me.NsGroupBox1.ResumeLayout(False)
        CType(Me.dgPendentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel3.ResumeLayout(False)
        Me.SolarPanel3.PerformLayout()
        Me.SolarPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents SolarBarraMenu As Solar.Core.SolarPanel
    Friend WithEvents NsLabel1 As Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Public WithEvents PictureBox1 As PictureBox
    Public WithEvents SolarPanel1 As Solar.Core.SolarPanel
    Friend WithEvents lblUsuario As Label
    Private WithEvents lblVersao As Label
    Friend WithEvents NsGroupBox1 As GroupBox
    Friend WithEvents NsGroupBox2 As GroupBox
    Private WithEvents txtObs As Solar.Core.SolarTextBox_
    Private WithEvents Label3 As Label
    Private WithEvents txtRecado As Solar.Core.SolarTextBox_
    Private WithEvents Label2 As Label
    Private WithEvents txtControle As Solar.Core.SolarTextBox_
    Friend WithEvents btnEntrar As Button
    Public WithEvents dgPendentes As DataGridView
    Private WithEvents PictureBox2 As PictureBox
    Friend WithEvents dtFim As Solar.Core.SolarDataPicker_
    Friend WithEvents dtInicio As Solar.Core.SolarDataPicker_
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents optNegado As RadioButton
    Friend WithEvents optLiberado As RadioButton
    Friend WithEvents optExpirado As RadioButton
    Friend WithEvents optUsuarioSenha As RadioButton
    Friend WithEvents SolarPanel3 As Solar.Core.SolarPanel
    Friend WithEvents optDoc As RadioButton
    Friend WithEvents optNMaq As RadioButton
    Friend WithEvents optObs As RadioButton
    Friend WithEvents optRecado As RadioButton
    Friend WithEvents optNUsuario As RadioButton
    Friend WithEvents txtParametro As Solar.Core.SolarTextBox_
    Public WithEvents griSolicits As DataGridView
    Friend WithEvents Status As DataGridViewCheckBoxColumn
    Friend WithEvents optNegar As RadioButton
    Friend WithEvents optAutorizar As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents tm1 As Timer
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents tmVerifica As Timer
    Friend WithEvents lblMensagem As Button
    Friend WithEvents Controle As DataGridViewTextBoxColumn
    Friend WithEvents TipoRecado As DataGridViewTextBoxColumn
    Friend WithEvents DMov As DataGridViewTextBoxColumn
    Friend WithEvents Hora As DataGridViewTextBoxColumn
    Friend WithEvents Doc As DataGridViewTextBoxColumn
    Friend WithEvents Obs As DataGridViewTextBoxColumn
    Friend WithEvents Recado As DataGridViewTextBoxColumn
    Friend WithEvents Selecionar As DataGridViewCheckBoxColumn
    Friend WithEvents lblMensagem1 As Button
    Friend WithEvents optTodos As RadioButton
    Friend WithEvents optTudo As RadioButton
    Friend WithEvents optPendente As RadioButton
    Friend WithEvents optConcluido As RadioButton
    Friend WithEvents Controle_ As DataGridViewTextBoxColumn
    Friend WithEvents Tipo_ As DataGridViewTextBoxColumn
    Friend WithEvents Data_ As DataGridViewTextBoxColumn
    Friend WithEvents Hora_ As DataGridViewTextBoxColumn
    Friend WithEvents Documento_ As DataGridViewTextBoxColumn
    Friend WithEvents Recado_ As DataGridViewTextBoxColumn
    Friend WithEvents Obs_ As DataGridViewTextBoxColumn
    Friend WithEvents NMaq_ As DataGridViewTextBoxColumn
    Friend WithEvents Status_ As DataGridViewCheckBoxColumn
    Friend WithEvents SolarPanel4 As Solar.Core.SolarPanel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents NsControlButton2 As Button
    Friend WithEvents NsControlButton1 As Button
    Friend WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As PowerPacks.LineShape
    Friend WithEvents LineShape1 As PowerPacks.LineShape
    Friend WithEvents lblLeft As Label
    Friend WithEvents lblRight As Label
    Friend WithEvents Timer3 As Timer
    Friend WithEvents CheckBox1 As CheckBox
End Class
