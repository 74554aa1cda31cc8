Partial Class frmEntradas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEntradas))
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SolarUIButtonRodape5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape5.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape5.Image = CType(resources.GetObject("SolarUIButtonRodape5.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape5.Location = New System.Drawing.Point(184, 102)
        Me.SolarUIButtonRodape5.Name = "SolarUIButtonRodape5"
        Me.SolarUIButtonRodape5.Size = New System.Drawing.Size(25, 24)
        Me.SolarUIButtonRodape5.TabIndex = 78313
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape5, "Abrir Cadastro de Produtos")
        Me.SolarUIButtonRodape5.UseVisualStyleBackColor = False
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.AutoSize = True
        Me.SolarUIButtonRodape3.BackColor = System.Drawing.Color.LightGray
        Me.SolarUIButtonRodape3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SolarUIButtonRodape3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SolarUIButtonRodape3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.SolarUIButtonRodape3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.SolarUIButtonRodape3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SolarUIButtonRodape3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SolarUIButtonRodape3.ForeColor = System.Drawing.Color.Black
        Me.SolarUIButtonRodape3.Image = CType(resources.GetObject("SolarUIButtonRodape3.Image"), System.Drawing.Image)
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(184, 127)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(25, 25)
        Me.SolarUIButtonRodape3.TabIndex = 78312
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'TabAnexos
        '
        Me.TabAnexos.Controls.Add(Me.lblMensagemScanner)
        Me.TabAnexos.Controls.Add(Me.dgvScanner)
        Me.TabAnexos.Controls.Add(Me.Panel2)
        Me.TabAnexos.ImageKey = "anexo128Azul.png"
        Me.TabAnexos.Location = New System.Drawing.Point(4, 39)
        Me.TabAnexos.Name = "TabAnexos"
        Me.TabAnexos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnexos.Size = New System.Drawing.Size(1003, 607)
        Me.TabAnexos.TabIndex = 2
        Me.TabAnexos.Text = "Anexos"
        Me.TabAnexos.UseVisualStyleBackColor = True
        '
        'lblMensagemScanner
        '
        Me.lblMensagemScanner.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemScanner.BackColor = System.Drawing.Color.White
        Me.lblMensagemScanner.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemScanner.FlatAppearance.BorderSize = 0
        Me.lblMensagemScanner.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemScanner.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemScanner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemScanner.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemScanner.Image = CType(resources.GetObject("lblMensagemScanner.Image"), System.Drawing.Image)
        Me.lblMensagemScanner.Location = New System.Drawing.Point(206, 269)
        Me.lblMensagemScanner.Name = "lblMensagemScanner"
        Me.lblMensagemScanner.Size = New System.Drawing.Size(606, 186)
        Me.lblMensagemScanner.TabIndex = 78310
        Me.lblMensagemScanner.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemScanner.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemScanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemScanner.UseVisualStyleBackColor = False
        Me.lblMensagemScanner.Visible = False
        '
        'dgvScanner
        '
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
        DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle152.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle152.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle152.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle152.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle152.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle152.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScanner.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle152
        Me.dgvScanner.ColumnHeadersHeight = 31
        Me.dgvScanner.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nota, Me.CliforAnexo, Me.DOCAnexos, Me.ORIGEM, Me.Caminho, Me.DMovAnexos, Me.TipoAnexo, Me.Abrir})
        Me.dgvScanner.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle153.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle153.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle153.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle153.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle153.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle153.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScanner.DefaultCellStyle = DataGridViewCellStyle153
        Me.dgvScanner.EnableHeadersVisualStyles = False
        Me.dgvScanner.GridColor = System.Drawing.Color.White
        Me.dgvScanner.Location = New System.Drawing.Point(6, 124)
        Me.dgvScanner.Name = "dgvScanner"
        Me.dgvScanner.ReadOnly = True
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle154.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle154.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle154.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle154.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle154.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle154.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScanner.RowHeadersDefaultCellStyle = DataGridViewCellStyle154
        Me.dgvScanner.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvScanner.Size = New System.Drawing.Size(991, 479)
        Me.dgvScanner.TabIndex = 78309
        Me.ToolTip1.SetToolTip(Me.dgvScanner, "Duplo clique na Linha abrirá o Anexo")
        '
        'Nota
        '
        Me.Nota.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Nota.DataPropertyName = "Nota"
        Me.Nota.HeaderText = "Nota"
        Me.Nota.Name = "Nota"
        Me.Nota.ReadOnly = True
        '
        'CliforAnexo
        '
        Me.CliforAnexo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CliforAnexo.DataPropertyName = "CliforAnexo"
        Me.CliforAnexo.HeaderText = "Pessoa"
        Me.CliforAnexo.Name = "CliforAnexo"
        Me.CliforAnexo.ReadOnly = True
        '
        'DOCAnexos
        '
        Me.DOCAnexos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DOCAnexos.DataPropertyName = "DOCAnexos"
        Me.DOCAnexos.FillWeight = 220.0!
        Me.DOCAnexos.HeaderText = "Documento"
        Me.DOCAnexos.Name = "DOCAnexos"
        Me.DOCAnexos.ReadOnly = True
        Me.DOCAnexos.ToolTipText = "Duplo clique abrirá o anexo."
        Me.DOCAnexos.Width = 120
        '
        'ORIGEM
        '
        Me.ORIGEM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEM.DataPropertyName = "ORIGEM"
        Me.ORIGEM.FillWeight = 220.0!
        Me.ORIGEM.HeaderText = "Origem"
        Me.ORIGEM.Name = "ORIGEM"
        Me.ORIGEM.ReadOnly = True
        Me.ORIGEM.ToolTipText = "Duplo clique abrirá o anexo."
        Me.ORIGEM.Width = 150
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
        'DMovAnexos
        '
        Me.DMovAnexos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DMovAnexos.DataPropertyName = "DMovAnexos"
        Me.DMovAnexos.HeaderText = "Data"
        Me.DMovAnexos.Name = "DMovAnexos"
        Me.DMovAnexos.ReadOnly = True
        Me.DMovAnexos.ToolTipText = "Duplo clique abrirá o anexo."
        '
        'TipoAnexo
        '
        Me.TipoAnexo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoAnexo.DataPropertyName = "TipoAnexo"
        Me.TipoAnexo.FillWeight = 220.0!
        Me.TipoAnexo.HeaderText = "Tipo "
        Me.TipoAnexo.Name = "TipoAnexo"
        Me.TipoAnexo.ReadOnly = True
        Me.TipoAnexo.ToolTipText = "Duplo clique abrirá o anexo."
        Me.TipoAnexo.Width = 180
        '
        'Abrir
        '
        Me.Abrir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Abrir.DataPropertyName = "Abrir"
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle155.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle155.SelectionBackColor = System.Drawing.Color.Silver
        Me.Abrir.DefaultCellStyle = DataGridViewCellStyle155
        Me.Abrir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Abrir.HeaderText = "Abrir"
        Me.Abrir.Name = "Abrir"
        Me.Abrir.ReadOnly = True
        Me.Abrir.Text = "Abrir"
        Me.Abrir.ToolTipText = "Clique para Abrir o Anexo"
        Me.Abrir.UseColumnTextForButtonValue = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.txtDocAnexo)
        Me.Panel2.Controls.Add(Me.Label75)
        Me.Panel2.Controls.Add(Me.dtFimAnexo)
        Me.Panel2.Controls.Add(Me.Label73)
        Me.Panel2.Controls.Add(Me.Label74)
        Me.Panel2.Controls.Add(Me.dtInicioAnexo)
        Me.Panel2.Controls.Add(Me.btnGravar)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.btnDigitalizar)
        Me.Panel2.Controls.Add(Me.txtCCliforAnexo)
        Me.Panel2.Controls.Add(Me.Label72)
        Me.Panel2.Controls.Add(Me.txtNFAnexo)
        Me.Panel2.Controls.Add(Me.Label71)
        Me.Panel2.Controls.Add(Me.Label70)
        Me.Panel2.Controls.Add(Me.cboTipoAnexo)
        Me.Panel2.Controls.Add(Me.ShapeContainer4)
        Me.Panel2.Location = New System.Drawing.Point(5, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 114)
        Me.Panel2.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.SystemColors.Highlight
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(548, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 60)
        Me.Button7.TabIndex = 78317
        Me.Button7.Text = " "
        Me.ToolTip1.SetToolTip(Me.Button7, "Localizar arquivo no computador.")
        Me.Button7.UseVisualStyleBackColor = False
        '
        'txtDocAnexo
        '
        Me.txtDocAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDocAnexo.ArrowPersonalized = False
        Me.txtDocAnexo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtDocAnexo.BackColor = System.Drawing.Color.Snow
        Me.txtDocAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtDocAnexo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDocAnexo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDocAnexo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtDocAnexo.Location = New System.Drawing.Point(8, 70)
        Me.txtDocAnexo.MaxLength = 888888
        Me.txtDocAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtDocAnexo.MEUDecimais = 2
        Me.txtDocAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDocAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDocAnexo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtDocAnexo.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDocAnexo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtDocAnexo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoMaisusculo
        Me.txtDocAnexo.Name = "txtDocAnexo"
        Me.txtDocAnexo.PassaFoco = Me.cboTipoAnexo
        Me.txtDocAnexo.Size = New System.Drawing.Size(120, 25)
        Me.txtDocAnexo.SizeHeight = 25
        Me.txtDocAnexo.TabIndex = 1
        Me.txtDocAnexo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDocAnexo, "Número ou Código identificador do Documento Digitalizado")
        Me.txtDocAnexo.UF = Nothing
        Me.txtDocAnexo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDocAnexo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.No
        Me.txtDocAnexo.WaterMarkText = "Documento"
        '
        'cboTipoAnexo
        '
        Me.cboTipoAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipoAnexo.ArrowPersonalized = False
        Me.cboTipoAnexo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.None
        Me.cboTipoAnexo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipoAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipoAnexo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipoAnexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboTipoAnexo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Normal
        Me.cboTipoAnexo.FormattingEnabled = True
        Me.cboTipoAnexo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipoAnexo.ItemHeight = 17
        Me.cboTipoAnexo.Items.AddRange(New Object() {"TODOS", "NOTA FISCAL", "CONH. DE FRETE", "GUIA IMPOSTO", "GUIA COM COMPROVANTE", "COMPROVANTE PGTO"})
        Me.cboTipoAnexo.Location = New System.Drawing.Point(133, 21)
        Me.cboTipoAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Todas
        Me.cboTipoAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipoAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipoAnexo.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboTipoAnexo.MEUWatermark = "Opcional"
        Me.cboTipoAnexo.Name = "cboTipoAnexo"
        Me.cboTipoAnexo.PassaFoco = Me.txtCCliforAnexo
        Me.cboTipoAnexo.Size = New System.Drawing.Size(289, 25)
        Me.cboTipoAnexo.SizeHeight = 25
        Me.cboTipoAnexo.TabIndex = 2
        Me.cboTipoAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipoAnexo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.No
        Me.cboTipoAnexo.WaterMarkText = "Opcional"
        '
        'txtCCliforAnexo
        '
        Me.txtCCliforAnexo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCliforAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCliforAnexo.ArrowPersonalized = False
        Me.txtCCliforAnexo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtCCliforAnexo.BackColor = System.Drawing.Color.Snow
        Me.txtCCliforAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCliforAnexo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCliforAnexo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCliforAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCCliforAnexo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtCCliforAnexo.Location = New System.Drawing.Point(133, 70)
        Me.txtCCliforAnexo.MaxLength = 888888
        Me.txtCCliforAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtCCliforAnexo.MEUDecimais = 2
        Me.txtCCliforAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCCliforAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCliforAnexo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtCCliforAnexo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCliforAnexo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtCCliforAnexo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CNPJCPF
        Me.txtCCliforAnexo.Name = "txtCCliforAnexo"
        Me.txtCCliforAnexo.PassaFoco = Nothing
        Me.txtCCliforAnexo.Size = New System.Drawing.Size(289, 25)
        Me.txtCCliforAnexo.SizeHeight = 25
        Me.txtCCliforAnexo.TabIndex = 3
        Me.txtCCliforAnexo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCCliforAnexo, "Você pode dar ENTER para pesquisar também.")
        Me.txtCCliforAnexo.UF = Nothing
        Me.txtCCliforAnexo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCliforAnexo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.No
        Me.txtCCliforAnexo.WaterMarkText = "PESSOA (CLIENTE/FORNECEDOR)"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Red
        Me.Label75.Location = New System.Drawing.Point(5, 51)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(86, 16)
        Me.Label75.TabIndex = 78316
        Me.Label75.Text = "Documento"
        '
        'dtFimAnexo
        '
        Me.dtFimAnexo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtFimAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtFimAnexo.ArrowPersonalized = False
        Me.dtFimAnexo.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.None
        Me.dtFimAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtFimAnexo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtFimAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFimAnexo.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.dtFimAnexo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFimAnexo.Location = New System.Drawing.Point(425, 70)
        Me.dtFimAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtFimAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.dtFimAnexo.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtFimAnexo.Name = "dtFimAnexo"
        Me.dtFimAnexo.Size = New System.Drawing.Size(117, 25)
        Me.dtFimAnexo.SizeHeight = 25
        Me.dtFimAnexo.TabIndex = 5
        Me.dtFimAnexo.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtFimAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtFimAnexo.WaterMarkText = "Opcional"
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label73.Location = New System.Drawing.Point(424, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(94, 16)
        Me.Label73.TabIndex = 78313
        Me.Label73.Text = "O Período ..."
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label74.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label74.Location = New System.Drawing.Point(424, 4)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(123, 16)
        Me.Label74.TabIndex = 78312
        Me.Label74.Text = "Que estejam entre.."
        '
        'dtInicioAnexo
        '
        Me.dtInicioAnexo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtInicioAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtInicioAnexo.ArrowPersonalized = False
        Me.dtInicioAnexo.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.None
        Me.dtInicioAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtInicioAnexo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtInicioAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicioAnexo.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Normal
        Me.dtInicioAnexo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInicioAnexo.Location = New System.Drawing.Point(425, 42)
        Me.dtInicioAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtInicioAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.dtInicioAnexo.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtInicioAnexo.Name = "dtInicioAnexo"
        Me.dtInicioAnexo.Size = New System.Drawing.Size(117, 25)
        Me.dtInicioAnexo.SizeHeight = 25
        Me.dtInicioAnexo.TabIndex = 4
        Me.dtInicioAnexo.Value = New Date(2017, 5, 9, 0, 0, 0, 0)
        Me.dtInicioAnexo.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtInicioAnexo.WaterMarkText = "Opcional"
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Green
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGravar.Location = New System.Drawing.Point(875, 5)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(116, 106)
        Me.btnGravar.TabIndex = 9
        Me.btnGravar.Text = "Gravar Alterações."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Maroon
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(631, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 106)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Apagar"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button3, "Clique aqui para apagar a Digitalização referente ao Documento Selecionado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NOTA.: isto apagará També" &
        "m o arquivo na pasta.")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.SystemColors.Highlight
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(548, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 46)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = " "
        Me.ToolTip1.SetToolTip(Me.Button2, "Buscar Anexos Vinculados aos Critérios ao Lado")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'btnDigitalizar
        '
        Me.btnDigitalizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDigitalizar.BackColor = System.Drawing.Color.Olive
        Me.btnDigitalizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigitalizar.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalizar.ForeColor = System.Drawing.Color.White
        Me.btnDigitalizar.Image = CType(resources.GetObject("btnDigitalizar.Image"), System.Drawing.Image)
        Me.btnDigitalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDigitalizar.Location = New System.Drawing.Point(753, 5)
        Me.btnDigitalizar.Name = "btnDigitalizar"
        Me.btnDigitalizar.Size = New System.Drawing.Size(116, 106)
        Me.btnDigitalizar.TabIndex = 8
        Me.btnDigitalizar.Text = "Digitalizar"
        Me.btnDigitalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnDigitalizar, "Clique aqui para DIGITALIZAR o documento  que  IDENTIFICA o Pagamento ou Recebime" &
        "nto")
        Me.btnDigitalizar.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label72.Location = New System.Drawing.Point(130, 51)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(244, 16)
        Me.Label72.TabIndex = 78300
        Me.Label72.Text = "Cliente / Fornecedor da Operação"
        '
        'txtNFAnexo
        '
        Me.txtNFAnexo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNFAnexo.ArrowPersonalized = False
        Me.txtNFAnexo.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtNFAnexo.BackColor = System.Drawing.Color.Snow
        Me.txtNFAnexo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNFAnexo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNFAnexo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNFAnexo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNFAnexo.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Normal
        Me.txtNFAnexo.Location = New System.Drawing.Point(8, 21)
        Me.txtNFAnexo.MaxLength = 888888
        Me.txtNFAnexo.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtNFAnexo.MEUDecimais = 2
        Me.txtNFAnexo.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNFAnexo.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNFAnexo.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Não
        Me.txtNFAnexo.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNFAnexo.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNFAnexo.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.TextoMaisusculo
        Me.txtNFAnexo.Name = "txtNFAnexo"
        Me.txtNFAnexo.PassaFoco = Me.txtDocAnexo
        Me.txtNFAnexo.Size = New System.Drawing.Size(120, 25)
        Me.txtNFAnexo.SizeHeight = 25
        Me.txtNFAnexo.TabIndex = 0
        Me.txtNFAnexo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtNFAnexo, "Nota Fiscal Vinculada ao Documento")
        Me.txtNFAnexo.UF = Nothing
        Me.txtNFAnexo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtNFAnexo.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.No
        Me.txtNFAnexo.WaterMarkText = "NÚMERO"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label71.Location = New System.Drawing.Point(5, 2)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(87, 16)
        Me.Label71.TabIndex = 78298
        Me.Label71.Text = "Nota Fiscal"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(130, 2)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(109, 16)
        Me.Label70.TabIndex = 78295
        Me.Label70.Text = "Tipo de Anexo"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6})
        Me.ShapeContainer4.Size = New System.Drawing.Size(994, 114)
        Me.ShapeContainer4.TabIndex = 78314
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape6.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 627
        Me.LineShape6.X2 = 627
        Me.LineShape6.Y1 = 104
        Me.LineShape6.Y2 = 10
        '
        'TabFrete
        '
        Me.TabFrete.Controls.Add(Me.lblMensagemFfrete)
        Me.TabFrete.Controls.Add(Me.dgFretes)
        Me.TabFrete.Controls.Add(Me.Panel4)
        Me.TabFrete.Controls.Add(Me.Panel3)
        Me.TabFrete.ImageKey = "transporteazul32.png"
        Me.TabFrete.Location = New System.Drawing.Point(4, 39)
        Me.TabFrete.Name = "TabFrete"
        Me.TabFrete.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFrete.Size = New System.Drawing.Size(1003, 607)
        Me.TabFrete.TabIndex = 3
        Me.TabFrete.Text = "Fretes"
        Me.TabFrete.UseVisualStyleBackColor = True
        '
        'lblMensagemFfrete
        '
        Me.lblMensagemFfrete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMensagemFfrete.BackColor = System.Drawing.Color.White
        Me.lblMensagemFfrete.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.lblMensagemFfrete.FlatAppearance.BorderSize = 0
        Me.lblMensagemFfrete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.lblMensagemFfrete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.lblMensagemFfrete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMensagemFfrete.ForeColor = System.Drawing.Color.Gray
        Me.lblMensagemFfrete.Image = CType(resources.GetObject("lblMensagemFfrete.Image"), System.Drawing.Image)
        Me.lblMensagemFfrete.Location = New System.Drawing.Point(203, 250)
        Me.lblMensagemFfrete.Name = "lblMensagemFfrete"
        Me.lblMensagemFfrete.Size = New System.Drawing.Size(606, 186)
        Me.lblMensagemFfrete.TabIndex = 78311
        Me.lblMensagemFfrete.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagemFfrete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagemFfrete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagemFfrete.UseVisualStyleBackColor = False
        Me.lblMensagemFfrete.Visible = False
        '
        'dgFretes
        '
        Me.dgFretes.AllowDrop = True
        Me.dgFretes.AllowUserToAddRows = False
        Me.dgFretes.AllowUserToDeleteRows = False
        Me.dgFretes.AllowUserToResizeRows = False
        Me.dgFretes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFretes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgFretes.BackgroundColor = System.Drawing.Color.White
        Me.dgFretes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgFretes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle156.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle156.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle156.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle156.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle156.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle156.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFretes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle156
        Me.dgFretes.ColumnHeadersHeight = 43
        Me.dgFretes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idfrete, Me.CONHFrete, Me.CTRANSFrete, Me.NTransFrete, Me.ORIGEMFrete, Me.DEMISFrete, Me.VALORFrete, Me.ORIGEM2Frete, Me.DCONVFrete, Me.FIMFrete, Me.ConverterFrete, Me.deletarFrete})
        Me.dgFretes.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle159.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle159.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle159.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle159.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle159.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle159.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFretes.DefaultCellStyle = DataGridViewCellStyle159
        Me.dgFretes.EnableHeadersVisualStyles = False
        Me.dgFretes.GridColor = System.Drawing.Color.White
        Me.dgFretes.Location = New System.Drawing.Point(5, 107)
        Me.dgFretes.Name = "dgFretes"
        Me.dgFretes.ReadOnly = True
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle157.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle157.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        DataGridViewCellStyle157.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle157.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle157.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle157.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFretes.RowHeadersDefaultCellStyle = DataGridViewCellStyle157
        Me.dgFretes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgFretes.Size = New System.Drawing.Size(994, 420)
        Me.dgFretes.TabIndex = 78310
        Me.ToolTip1.SetToolTip(Me.dgFretes, "Duplo clique na Linha abrirá o Anexo")
        '
        'idfrete
        '
        Me.idfrete.DataPropertyName = "id"
        Me.idfrete.HeaderText = "ID"
        Me.idfrete.Name = "idfrete"
        Me.idfrete.ReadOnly = True
        Me.idfrete.Visible = False
        Me.idfrete.Width = 49
        '
        'CONHFrete
        '
        Me.CONHFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CONHFrete.DataPropertyName = "CONH"
        Me.CONHFrete.HeaderText = "Conhecimento"
        Me.CONHFrete.Name = "CONHFrete"
        Me.CONHFrete.ReadOnly = True
        Me.CONHFrete.Width = 110
        '
        'CTRANSFrete
        '
        Me.CTRANSFrete.DataPropertyName = "CTRANS"
        Me.CTRANSFrete.HeaderText = "Código"
        Me.CTRANSFrete.Name = "CTRANSFrete"
        Me.CTRANSFrete.ReadOnly = True
        Me.CTRANSFrete.Width = 82
        '
        'NTransFrete
        '
        Me.NTransFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NTransFrete.DataPropertyName = "NTrans"
        Me.NTransFrete.HeaderText = "Nome da Transportadora"
        Me.NTransFrete.Name = "NTransFrete"
        Me.NTransFrete.ReadOnly = True
        '
        'ORIGEMFrete
        '
        Me.ORIGEMFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEMFrete.DataPropertyName = "ORIGEM"
        Me.ORIGEMFrete.HeaderText = "Nota Fiscal"
        Me.ORIGEMFrete.Name = "ORIGEMFrete"
        Me.ORIGEMFrete.ReadOnly = True
        '
        'DEMISFrete
        '
        Me.DEMISFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEMISFrete.DataPropertyName = "DEMIS"
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle160.Format = "d"
        DataGridViewCellStyle160.NullValue = Nothing
        Me.DEMISFrete.DefaultCellStyle = DataGridViewCellStyle160
        Me.DEMISFrete.HeaderText = "Movimento"
        Me.DEMISFrete.Name = "DEMISFrete"
        Me.DEMISFrete.ReadOnly = True
        Me.DEMISFrete.Width = 105
        '
        'VALORFrete
        '
        Me.VALORFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALORFrete.DataPropertyName = "VALOR"
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle161.Format = "N2"
        DataGridViewCellStyle161.NullValue = "0,00"
        Me.VALORFrete.DefaultCellStyle = DataGridViewCellStyle161
        Me.VALORFrete.HeaderText = "Valor"
        Me.VALORFrete.Name = "VALORFrete"
        Me.VALORFrete.ReadOnly = True
        Me.VALORFrete.Width = 110
        '
        'ORIGEM2Frete
        '
        Me.ORIGEM2Frete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ORIGEM2Frete.DataPropertyName = "ORIGEM2"
        Me.ORIGEM2Frete.HeaderText = "Boleto"
        Me.ORIGEM2Frete.Name = "ORIGEM2Frete"
        Me.ORIGEM2Frete.ReadOnly = True
        Me.ORIGEM2Frete.Width = 135
        '
        'DCONVFrete
        '
        Me.DCONVFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DCONVFrete.DataPropertyName = "DCONV"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle162.Format = "d"
        DataGridViewCellStyle162.NullValue = Nothing
        Me.DCONVFrete.DefaultCellStyle = DataGridViewCellStyle162
        Me.DCONVFrete.HeaderText = "Conversão"
        Me.DCONVFrete.Name = "DCONVFrete"
        Me.DCONVFrete.ReadOnly = True
        Me.DCONVFrete.Width = 105
        '
        'FIMFrete
        '
        Me.FIMFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FIMFrete.DataPropertyName = "FIM"
        Me.FIMFrete.HeaderText = "Convertido"
        Me.FIMFrete.Name = "FIMFrete"
        Me.FIMFrete.ReadOnly = True
        Me.FIMFrete.Width = 90
        '
        'ConverterFrete
        '
        Me.ConverterFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ConverterFrete.DataPropertyName = "ConverterFrete"
        Me.ConverterFrete.HeaderText = "Converter"
        Me.ConverterFrete.Name = "ConverterFrete"
        Me.ConverterFrete.ReadOnly = True
        Me.ConverterFrete.Width = 80
        '
        'deletarFrete
        '
        Me.deletarFrete.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletarFrete.DataPropertyName = "deletarFrete"
        Me.deletarFrete.HeaderText = "#"
        Me.deletarFrete.Image = Global.View.Compras.My.Resources.Resources.lixeira16Preto
        Me.deletarFrete.Name = "deletarFrete"
        Me.deletarFrete.ReadOnly = True
        Me.deletarFrete.Width = 50
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.pb3)
        Me.Panel4.Controls.Add(Me.Label87)
        Me.Panel4.Controls.Add(Me.txtTotalFretesSelecionados)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.txtSomaFretesTotal)
        Me.Panel4.Controls.Add(Me.Label85)
        Me.Panel4.Controls.Add(Me.txtFreteConvertidos)
        Me.Panel4.Controls.Add(Me.Label84)
        Me.Panel4.Controls.Add(Me.txtFretePendentes)
        Me.Panel4.Location = New System.Drawing.Point(5, 533)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(994, 71)
        Me.Panel4.TabIndex = 1
        '
        'pb3
        '
        Me.pb3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb3.Location = New System.Drawing.Point(353, 8)
        Me.pb3.Name = "pb3"
        Me.pb3.OverlayTextColor = System.Drawing.Color.Black
        Me.pb3.Percentage = 0.0R
        Me.pb3.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pb3.Size = New System.Drawing.Size(282, 57)
        Me.pb3.Step = 1
        Me.pb3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb3.TabIndex = 78426
        Me.pb3.TextColor = System.Drawing.Color.DimGray
        Me.pb3.Visible = False
        '
        'Label87
        '
        Me.Label87.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Navy
        Me.Label87.Location = New System.Drawing.Point(665, 8)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(146, 21)
        Me.Label87.TabIndex = 78425
        Me.Label87.Text = "Total Selecionado"
        '
        'txtTotalFretesSelecionados
        '
        Me.txtTotalFretesSelecionados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalFretesSelecionados.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTotalFretesSelecionados.ArrowPersonalized = False
        Me.txtTotalFretesSelecionados.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtTotalFretesSelecionados.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.txtTotalFretesSelecionados.BorderColor = System.Drawing.Color.Teal
        Me.txtTotalFretesSelecionados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalFretesSelecionados.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalFretesSelecionados.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtTotalFretesSelecionados.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtTotalFretesSelecionados.ForeColor = System.Drawing.Color.White
        Me.txtTotalFretesSelecionados.Location = New System.Drawing.Point(641, 30)
        Me.txtTotalFretesSelecionados.MaxLength = 888888
        Me.txtTotalFretesSelecionados.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtTotalFretesSelecionados.MEUDecimais = 2
        Me.txtTotalFretesSelecionados.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTotalFretesSelecionados.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTotalFretesSelecionados.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtTotalFretesSelecionados.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtTotalFretesSelecionados.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtTotalFretesSelecionados.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtTotalFretesSelecionados.Name = "txtTotalFretesSelecionados"
        Me.txtTotalFretesSelecionados.PassaFoco = Me.txtvBCST
        Me.txtTotalFretesSelecionados.Size = New System.Drawing.Size(171, 35)
        Me.txtTotalFretesSelecionados.SizeHeight = 25
        Me.txtTotalFretesSelecionados.TabIndex = 78424
        Me.txtTotalFretesSelecionados.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalFretesSelecionados, "Soma Total dos Fretes Selecionados para Conversão")
        Me.txtTotalFretesSelecionados.UF = Nothing
        Me.txtTotalFretesSelecionados.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtTotalFretesSelecionados.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.No
        Me.txtTotalFretesSelecionados.WaterMarkText = "0,00"
        '
        'Label86
        '
        Me.Label86.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Navy
        Me.Label86.Location = New System.Drawing.Point(814, 8)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(179, 21)
        Me.Label86.TabIndex = 78423
        Me.Label86.Text = "R$ Total Geral Período"
        '
        'txtSomaFretesTotal
        '
        Me.txtSomaFretesTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSomaFretesTotal.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSomaFretesTotal.ArrowPersonalized = False
        Me.txtSomaFretesTotal.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtSomaFretesTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSomaFretesTotal.BorderColor = System.Drawing.Color.Teal
        Me.txtSomaFretesTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSomaFretesTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSomaFretesTotal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtSomaFretesTotal.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtSomaFretesTotal.Location = New System.Drawing.Point(818, 30)
        Me.txtSomaFretesTotal.MaxLength = 888888
        Me.txtSomaFretesTotal.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Números
        Me.txtSomaFretesTotal.MEUDecimais = 2
        Me.txtSomaFretesTotal.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSomaFretesTotal.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSomaFretesTotal.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtSomaFretesTotal.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtSomaFretesTotal.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSomaFretesTotal.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Moeda
        Me.txtSomaFretesTotal.Name = "txtSomaFretesTotal"
        Me.txtSomaFretesTotal.PassaFoco = Me.txtvBC
        Me.txtSomaFretesTotal.Size = New System.Drawing.Size(171, 35)
        Me.txtSomaFretesTotal.SizeHeight = 25
        Me.txtSomaFretesTotal.TabIndex = 78422
        Me.txtSomaFretesTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSomaFretesTotal, resources.GetString("txtSomaFretesTotal.ToolTip"))
        Me.txtSomaFretesTotal.UF = Nothing
        Me.txtSomaFretesTotal.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtSomaFretesTotal.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.No
        Me.txtSomaFretesTotal.WaterMarkText = "0,00"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Navy
        Me.Label85.Location = New System.Drawing.Point(172, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(102, 21)
        Me.Label85.TabIndex = 78421
        Me.Label85.Text = "Convertidos"
        '
        'txtFreteConvertidos
        '
        Me.txtFreteConvertidos.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFreteConvertidos.ArrowPersonalized = False
        Me.txtFreteConvertidos.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.None
        Me.txtFreteConvertidos.BackColor = System.Drawing.Color.Gold
        Me.txtFreteConvertidos.BorderColor = System.Drawing.Color.Maroon
        Me.txtFreteConvertidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFreteConvertidos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFreteConvertidos.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold)
        Me.txtFreteConvertidos.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Large
        Me.txtFreteConvertidos.Location = New System.Drawing.Point(176, 30)
    End Sub

End Class
