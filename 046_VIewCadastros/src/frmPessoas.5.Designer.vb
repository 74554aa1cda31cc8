Partial Class frmPessoas
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgTelefones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTelefones.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTelefones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgTelefones.ColumnHeadersHeight = 31
        Me.dgTelefones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TipoFone, Me.Fone, Me.deletarFone, Me.idFone})
        Me.dgTelefones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgTelefones.EnableHeadersVisualStyles = False
        Me.dgTelefones.GridColor = System.Drawing.Color.White
        Me.dgTelefones.Location = New System.Drawing.Point(6, 59)
        Me.dgTelefones.MultiSelect = False
        Me.dgTelefones.Name = "dgTelefones"
        Me.dgTelefones.ReadOnly = True
        Me.dgTelefones.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 12.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgTelefones.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.dgTelefones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTelefones.Size = New System.Drawing.Size(537, 139)
        Me.dgTelefones.TabIndex = 78083
        '
        'TipoFone
        '
        Me.TipoFone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TipoFone.DataPropertyName = "TipoFone"
        Me.TipoFone.HeaderText = "Tipo"
        Me.TipoFone.Name = "TipoFone"
        Me.TipoFone.ReadOnly = True
        '
        'Fone
        '
        Me.Fone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Fone.DataPropertyName = "Fone"
        Me.Fone.HeaderText = "Telefone"
        Me.Fone.Name = "Fone"
        Me.Fone.ReadOnly = True
        '
        'deletarFone
        '
        Me.deletarFone.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.deletarFone.DataPropertyName = "deletarFone"
        Me.deletarFone.HeaderText = "#"
        Me.deletarFone.Image = My.Resources.Resources.lixeira16Preto
        Me.deletarFone.Name = "deletarFone"
        Me.deletarFone.ReadOnly = True
        Me.deletarFone.Width = 40
        '
        'idFone
        '
        Me.idFone.DataPropertyName = "ID"
        Me.idFone.HeaderText = "ID"
        Me.idFone.Name = "idFone"
        Me.idFone.ReadOnly = True
        Me.idFone.Visible = False
        Me.idFone.Width = 48
        '
        'btnRemoveImagem
        '
        Me.btnRemoveImagem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveImagem.AutoSize = True
        Me.btnRemoveImagem.BackColor = System.Drawing.Color.LightGray
        Me.btnRemoveImagem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRemoveImagem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveImagem.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnRemoveImagem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnRemoveImagem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveImagem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveImagem.ForeColor = System.Drawing.Color.Black
        Me.btnRemoveImagem.Image = My.Resources.Resources.vassoura_16
        Me.btnRemoveImagem.Location = New System.Drawing.Point(924, 462)
        Me.btnRemoveImagem.Name = "btnRemoveImagem"
        Me.btnRemoveImagem.Size = New System.Drawing.Size(25, 25)
        Me.btnRemoveImagem.TabIndex = 78095
        Me.btnRemoveImagem.UseVisualStyleBackColor = False
        '
        'btnBuscarFoto
        '
        Me.btnBuscarFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarFoto.AutoSize = True
        Me.btnBuscarFoto.BackColor = System.Drawing.Color.LightGray
        Me.btnBuscarFoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarFoto.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnBuscarFoto.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnBuscarFoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscarFoto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscarFoto.ForeColor = System.Drawing.Color.Black
        Me.btnBuscarFoto.Image = My.Resources.Resources.search_in_folder_16
        Me.btnBuscarFoto.Location = New System.Drawing.Point(924, 434)
        Me.btnBuscarFoto.Name = "btnBuscarFoto"
        Me.btnBuscarFoto.Size = New System.Drawing.Size(25, 25)
        Me.btnBuscarFoto.TabIndex = 78093
        Me.btnBuscarFoto.UseVisualStyleBackColor = False
        '
        'picFoto
        '
        Me.picFoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFoto.BackColor = System.Drawing.Color.White
        Me.picFoto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFoto.Image = My.Resources.Resources.semImagem128
        Me.picFoto.Location = New System.Drawing.Point(951, 434)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(147, 111)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFoto.TabIndex = 78094
        Me.picFoto.TabStop = False
        '
        'lblIdEmail
        '
        Me.lblIdEmail.AutoSize = True
        Me.lblIdEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIdEmail.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIdEmail.Location = New System.Drawing.Point(1035, 234)
        Me.lblIdEmail.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIdEmail.Name = "lblIdEmail"
        Me.lblIdEmail.Size = New System.Drawing.Size(17, 19)
        Me.lblIdEmail.TabIndex = 78092
        Me.lblIdEmail.Text = "0"
        Me.lblIdEmail.Visible = False
        '
        'lblIdFone
        '
        Me.lblIdFone.AutoSize = True
        Me.lblIdFone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIdFone.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblIdFone.Location = New System.Drawing.Point(368, 234)
        Me.lblIdFone.Margin = New System.Windows.Forms.Padding(3)
        Me.lblIdFone.Name = "lblIdFone"
        Me.lblIdFone.Size = New System.Drawing.Size(17, 19)
        Me.lblIdFone.TabIndex = 78091
        Me.lblIdFone.Text = "0"
        Me.lblIdFone.Visible = False
        '
        'MetroLabel15
        '
        Me.MetroLabel15.AutoSize = True
        Me.MetroLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel15.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel15.Location = New System.Drawing.Point(889, 398)
        Me.MetroLabel15.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel15.Name = "MetroLabel15"
        Me.MetroLabel15.Size = New System.Drawing.Size(36, 19)
        Me.MetroLabel15.TabIndex = 77925
        Me.MetroLabel15.Text = "Fax :"
        Me.MetroLabel15.Visible = False
        '
        'txtCelular
        '
        Me.txtCelular.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCelular.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCelular.ArrowPersonalized = False
        Me.txtCelular.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtCelular.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCelular.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCelular.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCelular.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCelular.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCelular.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCelular.ForeColor = System.Drawing.Color.Black
        Me.txtCelular.Location = New System.Drawing.Point(10, 495)
        Me.txtCelular.MaxLength = 20
        Me.txtCelular.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtCelular.MEUDecimais = 2
        Me.txtCelular.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCelular.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCelular.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCelular.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCelular.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCelular.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Telefone
        Me.txtCelular.Name = "txtCelular"
        Me.txtCelular.PassaFoco = Me.txtFone2x
        Me.txtCelular.Size = New System.Drawing.Size(147, 25)
        Me.txtCelular.SizeHeight = 26
        Me.txtCelular.TabIndex = 26
        Me.txtCelular.UF = Nothing
        Me.txtCelular.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCelular.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCelular.WaterMarkText = "Opcional"
        '
        'MetroLabel30
        '
        Me.MetroLabel30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel30.AutoSize = True
        Me.MetroLabel30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel30.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel30.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel30.Location = New System.Drawing.Point(6, 434)
        Me.MetroLabel30.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel30.Name = "MetroLabel30"
        Me.MetroLabel30.Size = New System.Drawing.Size(112, 19)
        Me.MetroLabel30.TabIndex = 77920
        Me.MetroLabel30.Text = "Outros Telefones"
        '
        'txtFone3
        '
        Me.txtFone3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFone3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone3.ArrowPersonalized = False
        Me.txtFone3.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtFone3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFone3.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone3.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone3.ForeColor = System.Drawing.Color.Black
        Me.txtFone3.Location = New System.Drawing.Point(10, 458)
        Me.txtFone3.MaxLength = 20
        Me.txtFone3.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtFone3.MEUDecimais = 2
        Me.txtFone3.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone3.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone3.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone3.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone3.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFone3.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Telefone
        Me.txtFone3.Name = "txtFone3"
        Me.txtFone3.PassaFoco = Me.txtCelular
        Me.txtFone3.Size = New System.Drawing.Size(147, 25)
        Me.txtFone3.SizeHeight = 24
        Me.txtFone3.TabIndex = 24
        Me.txtFone3.UF = Nothing
        Me.txtFone3.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFone3.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFone3.WaterMarkText = "Opcional"
        '
        'MetroLabel26
        '
        Me.MetroLabel26.AutoSize = True
        Me.MetroLabel26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel26.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel26.Location = New System.Drawing.Point(651, 398)
        Me.MetroLabel26.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel26.Name = "MetroLabel26"
        Me.MetroLabel26.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel26.TabIndex = 77919
        Me.MetroLabel26.Text = "Fone 2 :"
        Me.MetroLabel26.Visible = False
        '
        'txtFone2
        '
        Me.txtFone2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtFone2.ArrowPersonalized = False
        Me.txtFone2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtFone2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFone2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtFone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFone2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFone2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFone2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtFone2.Location = New System.Drawing.Point(711, 396)
        Me.txtFone2.MaxLength = 20
        Me.txtFone2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtFone2.MEUDecimais = 2
        Me.txtFone2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtFone2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtFone2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtFone2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtFone2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtFone2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Telefone
        Me.txtFone2.Name = "txtFone2"
        Me.txtFone2.PassaFoco = Me.txtFone3
        Me.txtFone2.Size = New System.Drawing.Size(150, 25)
        Me.txtFone2.SizeHeight = 25
        Me.txtFone2.TabIndex = 15
        Me.txtFone2.UF = Nothing
        Me.txtFone2.Visible = False
        Me.txtFone2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFone2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtFone2.WaterMarkText = "Opcional"
        '
        'cbotTributo
        '
        Me.cbotTributo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbotTributo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cbotTributo.ArrowPersonalized = False
        Me.cbotTributo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cbotTributo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbotTributo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cbotTributo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbotTributo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cbotTributo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cbotTributo.FormattingEnabled = True
        Me.cbotTributo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cbotTributo.ItemHeight = 17
        Me.cbotTributo.Items.AddRange(New Object() {"9 - Não Contribuinte", "1 - Contribuinte ICMS pagamento à vista", "2 - Contribuinte isento de inscrição", "0 - Substituto Tributário"})
        Me.cbotTributo.Location = New System.Drawing.Point(822, 548)
        Me.cbotTributo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.cbotTributo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cbotTributo.MEULostFocusColor = System.Drawing.Color.White
        Me.cbotTributo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cbotTributo.MEUWatermark = "Opcional"
        Me.cbotTributo.Name = "cbotTributo"
        Me.cbotTributo.PassaFoco = Nothing
        Me.cbotTributo.Size = New System.Drawing.Size(276, 25)
        Me.cbotTributo.SizeHeight = 25
        Me.cbotTributo.TabIndex = 29
        Me.cbotTributo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cbotTributo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NaoUsado
        Me.cbotTributo.WaterMarkText = "Opcional"
        '
        'MetroLabel99
        '
        Me.MetroLabel99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel99.AutoSize = True
        Me.MetroLabel99.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel99.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel99.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel99.Location = New System.Drawing.Point(819, 526)
        Me.MetroLabel99.Name = "MetroLabel99"
        Me.MetroLabel99.Size = New System.Drawing.Size(93, 19)
        Me.MetroLabel99.TabIndex = 78077
        Me.MetroLabel99.Text = "Contribuinte :"
        '
        'MetroButton4
        '
        Me.MetroButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroButton4.AutoSize = True
        Me.MetroButton4.BackColor = System.Drawing.Color.LightGray
        Me.MetroButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MetroButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetroButton4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.MetroButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.MetroButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroButton4.ForeColor = System.Drawing.Color.Black
        Me.MetroButton4.Image = My.Resources.Resources.atualizar16Verde
        Me.MetroButton4.Location = New System.Drawing.Point(791, 548)
        Me.MetroButton4.Name = "MetroButton4"
        Me.MetroButton4.Size = New System.Drawing.Size(25, 25)
        Me.MetroButton4.TabIndex = 77987
        Me.MetroButton4.UseVisualStyleBackColor = False
        '
        'btnNovoCentroDeCustos
        '
        Me.btnNovoCentroDeCustos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNovoCentroDeCustos.AutoSize = True
        Me.btnNovoCentroDeCustos.BackColor = System.Drawing.Color.LightGray
        Me.btnNovoCentroDeCustos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNovoCentroDeCustos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNovoCentroDeCustos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(82, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.btnNovoCentroDeCustos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNovoCentroDeCustos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovoCentroDeCustos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoCentroDeCustos.ForeColor = System.Drawing.Color.Black
        Me.btnNovoCentroDeCustos.Image = My.Resources.Resources.add_to_queue_button_16
        Me.btnNovoCentroDeCustos.Location = New System.Drawing.Point(763, 548)
        Me.btnNovoCentroDeCustos.Name = "btnNovoCentroDeCustos"
        Me.btnNovoCentroDeCustos.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoCentroDeCustos.TabIndex = 77986
        Me.btnNovoCentroDeCustos.UseVisualStyleBackColor = False
        '
        'cboCCusto
        '
        Me.cboCCusto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCCusto.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboCCusto.ArrowPersonalized = False
        Me.cboCCusto.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboCCusto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboCCusto.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboCCusto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCCusto.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboCCusto.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboCCusto.FormattingEnabled = True
        Me.cboCCusto.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboCCusto.ItemHeight = 17
        Me.cboCCusto.Location = New System.Drawing.Point(491, 548)
        Me.cboCCusto.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.cboCCusto.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboCCusto.MEULostFocusColor = System.Drawing.Color.White
        Me.cboCCusto.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboCCusto.MEUWatermark = "Opcional"
        Me.cboCCusto.Name = "cboCCusto"
        Me.cboCCusto.PassaFoco = Nothing
        Me.cboCCusto.Size = New System.Drawing.Size(266, 25)
        Me.cboCCusto.SizeHeight = 25
        Me.cboCCusto.TabIndex = 28
        Me.cboCCusto.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboCCusto.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NaoUsado
        Me.cboCCusto.WaterMarkText = "Opcional"
        '
        'SolarLabel3
        '
        Me.SolarLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel3.AutoSize = True
        Me.SolarLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel3.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel3.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel3.Location = New System.Drawing.Point(487, 526)
        Me.SolarLabel3.Name = "SolarLabel3"
        Me.SolarLabel3.Size = New System.Drawing.Size(123, 19)
        Me.SolarLabel3.TabIndex = 77985
        Me.SolarLabel3.Text = "Centro de Custos :"
        '
        'NsGroupBox2
        '
        Me.NsGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox2.Controls.Add(Me.optBloqN)
        Me.NsGroupBox2.Controls.Add(Me.optBloqS)
        Me.NsGroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox2.Location = New System.Drawing.Point(136, 526)
        Me.NsGroupBox2.Name = "NsGroupBox2"
        Me.NsGroupBox2.Size = New System.Drawing.Size(118, 53)
        Me.NsGroupBox2.TabIndex = 77936
        Me.NsGroupBox2.TabStop = False
        Me.NsGroupBox2.Text = "Bloqueado"
        '
        'optBloqN
        '
        Me.optBloqN.Checked = True
        Me.optBloqN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloqN.Location = New System.Drawing.Point(53, 29)
        Me.optBloqN.Name = "optBloqN"
        Me.optBloqN.Size = New System.Drawing.Size(57, 16)
        Me.optBloqN.TabIndex = 77937
        Me.optBloqN.TabStop = True
        Me.optBloqN.Text = "Não"
        '
        'optBloqS
        '
        Me.optBloqS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optBloqS.Location = New System.Drawing.Point(9, 29)
        Me.optBloqS.Name = "optBloqS"
        Me.optBloqS.Size = New System.Drawing.Size(57, 16)
        Me.optBloqS.TabIndex = 77936
        Me.optBloqS.Text = "Sim"
        '
        'NsGroupBox1
        '
        Me.NsGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NsGroupBox1.Controls.Add(Me.optHabilN)
        Me.NsGroupBox1.Controls.Add(Me.optHabilS)
        Me.NsGroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.NsGroupBox1.Location = New System.Drawing.Point(12, 526)
        Me.NsGroupBox1.Name = "NsGroupBox1"
        Me.NsGroupBox1.Size = New System.Drawing.Size(118, 53)
        Me.NsGroupBox1.TabIndex = 77935
        Me.NsGroupBox1.TabStop = False
        Me.NsGroupBox1.Text = "Habilitado"
        '
        'optHabilN
        '
        Me.optHabilN.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabilN.Location = New System.Drawing.Point(53, 29)
        Me.optHabilN.Name = "optHabilN"
        Me.optHabilN.Size = New System.Drawing.Size(57, 16)
        Me.optHabilN.TabIndex = 77937
        Me.optHabilN.Text = "Não"
        '
        'optHabilS
        '
        Me.optHabilS.Checked = True
        Me.optHabilS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.optHabilS.Location = New System.Drawing.Point(9, 29)
        Me.optHabilS.Name = "optHabilS"
        Me.optHabilS.Size = New System.Drawing.Size(57, 16)
        Me.optHabilS.TabIndex = 77936
        Me.optHabilS.TabStop = True
        Me.optHabilS.Text = "Sim"
        '
        'MetroLabel17
        '
        Me.MetroLabel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel17.AutoSize = True
        Me.MetroLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel17.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel17.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel17.Location = New System.Drawing.Point(764, 13)
        Me.MetroLabel17.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel17.Name = "MetroLabel17"
        Me.MetroLabel17.Size = New System.Drawing.Size(71, 19)
        Me.MetroLabel17.TabIndex = 77927
        Me.MetroLabel17.Text = "Cadastro :"
        '
        'lblCadastro
        '
        Me.lblCadastro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCadastro.AutoSize = True
        Me.lblCadastro.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCadastro.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCadastro.ForeColor = System.Drawing.Color.Gold
        Me.lblCadastro.Location = New System.Drawing.Point(842, 13)
        Me.lblCadastro.Name = "lblCadastro"
        Me.lblCadastro.Size = New System.Drawing.Size(67, 19)
        Me.lblCadastro.TabIndex = 77926
        Me.lblCadastro.Text = "__/__/____"
        '
        'MetroLabel14
        '
        Me.MetroLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel14.AutoSize = True
        Me.MetroLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel14.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel14.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel14.Location = New System.Drawing.Point(1000, 198)
        Me.MetroLabel14.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel14.Name = "MetroLabel14"
        Me.MetroLabel14.Size = New System.Drawing.Size(52, 19)
        Me.MetroLabel14.TabIndex = 77924
        Me.MetroLabel14.Text = "Postal :"
        '
        'dtNasc
        '
        Me.dtNasc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.dtNasc.ArrowPersonalized = False
        Me.dtNasc.ArrowStyle = Solar.Core.SolarDataPicker_.enumArrowStyle.Down
        Me.dtNasc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dtNasc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtNasc.FontSize = Solar.Core.SolarDataPicker_.MetroDatePickerSize.Small
        Me.dtNasc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtNasc.Location = New System.Drawing.Point(670, 6)
        Me.dtNasc.MEUFocusColor = System.Drawing.Color.Gold
        Me.dtNasc.MEULostFocusColor = System.Drawing.Color.White
        Me.dtNasc.MEUPassaFoco = Solar.Core.SolarDataPicker_.SimNao.Sim
        Me.dtNasc.MinimumSize = New System.Drawing.Size(4, 25)
        Me.dtNasc.Name = "dtNasc"
        Me.dtNasc.Size = New System.Drawing.Size(88, 25)
        Me.dtNasc.SizeHeight = 25
        Me.dtNasc.TabIndex = 77887
        Me.dtNasc.Value = New Date(2017, 4, 24, 0, 0, 0, 0)
        Me.dtNasc.WaterMarkColor = System.Drawing.Color.Silver
        Me.dtNasc.WaterMarkText = "Opcional"
        '
        'lblNascCad
        '
        Me.lblNascCad.AutoSize = True
        Me.lblNascCad.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblNascCad.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblNascCad.ForeColor = System.Drawing.Color.Navy
        Me.lblNascCad.Location = New System.Drawing.Point(576, 13)
        Me.lblNascCad.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNascCad.Name = "lblNascCad"
        Me.lblNascCad.Size = New System.Drawing.Size(88, 19)
        Me.lblNascCad.TabIndex = 77922
        Me.lblNascCad.Text = "Nascimento :"
        '
        'lblCCLifor
        '
        Me.lblCCLifor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCCLifor.AutoSize = True
        Me.lblCCLifor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCCLifor.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCCLifor.ForeColor = System.Drawing.Color.Red
        Me.lblCCLifor.Location = New System.Drawing.Point(939, 13)
        Me.lblCCLifor.Name = "lblCCLifor"
        Me.lblCCLifor.Size = New System.Drawing.Size(159, 19)
        Me.lblCCLifor.TabIndex = 77914
        Me.lblCCLifor.Text = "Cadastro Código :00000"
        '
        'txtUF2
        '
        Me.txtUF2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtUF2.ArrowPersonalized = False
        Me.txtUF2.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtUF2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUF2.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtUF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUF2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUF2.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtUF2.Location = New System.Drawing.Point(70, 196)
        Me.txtUF2.MaxLength = 2
        Me.txtUF2.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtUF2.MEUDecimais = 2
        Me.txtUF2.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtUF2.MEULostFocusColor = System.Drawing.Color.White
        Me.txtUF2.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtUF2.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtUF2.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtUF2.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Telefone
        Me.txtUF2.Name = "txtUF2"
        Me.txtUF2.PassaFoco = Me.txtxMun
        Me.txtUF2.Size = New System.Drawing.Size(42, 25)
        Me.txtUF2.SizeHeight = 25
        Me.txtUF2.TabIndex = 13
        Me.txtUF2.UF = Nothing
        Me.txtUF2.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUF2.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtUF2.WaterMarkText = "Opic."
        '
        'MetroLabel28
        '
        Me.MetroLabel28.AutoSize = True
        Me.MetroLabel28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel28.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel28.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel28.Location = New System.Drawing.Point(774, 37)
        Me.MetroLabel28.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel28.Name = "MetroLabel28"
        Me.MetroLabel28.Size = New System.Drawing.Size(66, 19)
        Me.MetroLabel28.TabIndex = 77904
        Me.MetroLabel28.Text = "Fantasia :"
        '
        'MetroLabel29
        '
        Me.MetroLabel29.AutoSize = True
        Me.MetroLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel29.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel29.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel29.Location = New System.Drawing.Point(379, 13)
        Me.MetroLabel29.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel29.Name = "MetroLabel29"
        Me.MetroLabel29.Size = New System.Drawing.Size(50, 19)
        Me.MetroLabel29.TabIndex = 77903
        Me.MetroLabel29.Text = "Nome "
        '
        'MetroLabel40
        '
        Me.MetroLabel40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel40.AutoSize = True
        Me.MetroLabel40.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel40.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel40.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel40.Location = New System.Drawing.Point(743, 198)
        Me.MetroLabel40.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel40.Name = "MetroLabel40"
        Me.MetroLabel40.Size = New System.Drawing.Size(45, 19)
        Me.MetroLabel40.TabIndex = 77910
        Me.MetroLabel40.Text = "IBGE :"
        '
        'MetroLabel7
        '
        Me.MetroLabel7.BackColor = System.Drawing.Color.Silver
        Me.MetroLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel7.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.Color.White
        Me.MetroLabel7.Location = New System.Drawing.Point(3, 3)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(211, 26)
        Me.MetroLabel7.TabIndex = 77891
        Me.MetroLabel7.Text = "Dados do Cadastro"
        Me.MetroLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MetroLabel21
        '
        Me.MetroLabel21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel21.AutoSize = True
        Me.MetroLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel21.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel21.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel21.Location = New System.Drawing.Point(872, 198)
        Me.MetroLabel21.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel21.Name = "MetroLabel21"
        Me.MetroLabel21.Size = New System.Drawing.Size(40, 19)
        Me.MetroLabel21.TabIndex = 77909
        Me.MetroLabel21.Text = "CEP :"
        '
        'txtCPF_CNPJ
        '
        Me.txtCPF_CNPJ.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCPF_CNPJ.ArrowPersonalized = False
        Me.txtCPF_CNPJ.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtCPF_CNPJ.BackColor = System.Drawing.Color.White
        Me.txtCPF_CNPJ.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCPF_CNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPF_CNPJ.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPF_CNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPF_CNPJ.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtCPF_CNPJ.Location = New System.Drawing.Point(82, 34)
        Me.txtCPF_CNPJ.MaxLength = 14
        Me.txtCPF_CNPJ.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtCPF_CNPJ.MEUDecimais = 2
        Me.txtCPF_CNPJ.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCPF_CNPJ.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCPF_CNPJ.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtCPF_CNPJ.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtCPF_CNPJ.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtCPF_CNPJ.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.CPF_CNPJ_ISENTO
        Me.txtCPF_CNPJ.Name = "txtCPF_CNPJ"
        Me.txtCPF_CNPJ.PassaFoco = Me.cboTipoPessoa
        Me.txtCPF_CNPJ.Size = New System.Drawing.Size(128, 25)
        Me.txtCPF_CNPJ.SizeHeight = 25
        Me.txtCPF_CNPJ.TabIndex = 0
        Me.txtCPF_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCPF_CNPJ.UF = Nothing
        Me.txtCPF_CNPJ.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCPF_CNPJ.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtCPF_CNPJ.WaterMarkText = "APENAS nÚMEROS"
        '
        'MetroLabel22
        '
        Me.MetroLabel22.AutoSize = True
        Me.MetroLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel22.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel22.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel22.Location = New System.Drawing.Point(11, 198)
        Me.MetroLabel22.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel22.Name = "MetroLabel22"
        Me.MetroLabel22.Size = New System.Drawing.Size(57, 19)
        Me.MetroLabel22.TabIndex = 77908
        Me.MetroLabel22.Text = "Estado :"
        '
        'MetroLabel23
        '
        Me.MetroLabel23.AutoSize = True
        Me.MetroLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel23.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel23.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel23.Location = New System.Drawing.Point(118, 198)
        Me.MetroLabel23.Margin = New System.Windows.Forms.Padding(3)
        Me.MetroLabel23.Name = "MetroLabel23"
        Me.MetroLabel23.Size = New System.Drawing.Size(58, 19)
        Me.MetroLabel23.TabIndex = 77907
        Me.MetroLabel23.Text = "Cidade :"
        '
        'lblCPF_CNPJ
        '
        Me.lblCPF_CNPJ.AutoSize = True
        Me.lblCPF_CNPJ.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCPF_CNPJ.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.lblCPF_CNPJ.ForeColor = System.Drawing.Color.Navy
        Me.lblCPF_CNPJ.Location = New System.Drawing.Point(6, 38)
        Me.lblCPF_CNPJ.Name = "lblCPF_CNPJ"
        Me.lblCPF_CNPJ.Size = New System.Drawing.Size(76, 19)
        Me.lblCPF_CNPJ.TabIndex = 77893
        Me.lblCPF_CNPJ.Text = "CPF/CNPJ :"
        '
        'MetroLabel18
        '
        Me.MetroLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel18.AutoSize = True
        Me.MetroLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel18.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel18.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel18.Location = New System.Drawing.Point(324, 434)
        Me.MetroLabel18.Name = "MetroLabel18"
        Me.MetroLabel18.Size = New System.Drawing.Size(272, 19)
        Me.MetroLabel18.TabIndex = 77930
        Me.MetroLabel18.Text = "Observações / Complementos do Cadastro"
        '
        'SolarLabel27
        '
        Me.SolarLabel27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarLabel27.AutoSize = True
        Me.SolarLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.SolarLabel27.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.SolarLabel27.ForeColor = System.Drawing.Color.Navy
        Me.SolarLabel27.Location = New System.Drawing.Point(368, 66)
        Me.SolarLabel27.Margin = New System.Windows.Forms.Padding(3)
        Me.SolarLabel27.Name = "SolarLabel27"
        Me.SolarLabel27.Size = New System.Drawing.Size(160, 19)
        Me.SolarLabel27.TabIndex = 78319
        Me.SolarLabel27.Text = "Conta Gerencial Padrão :"
        '
        'cboConc
        '
        Me.cboConc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboConc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboConc.ArrowPersonalized = False
        Me.cboConc.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Down
        Me.cboConc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboConc.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboConc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboConc.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboConc.FormattingEnabled = True
        Me.cboConc.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboConc.ItemHeight = 17
        Me.cboConc.Items.AddRange(New Object() {"A", "B", "C"})
        Me.cboConc.Location = New System.Drawing.Point(1028, 63)
        Me.cboConc.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.cboConc.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboConc.MEULostFocusColor = System.Drawing.Color.White
        Me.cboConc.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.cboConc.MEUWatermark = "Opcional"
        Me.cboConc.Name = "cboConc"
        Me.cboConc.PassaFoco = Me.txtSalNor
        Me.cboConc.Size = New System.Drawing.Size(66, 25)
        Me.cboConc.SizeHeight = 25
        Me.cboConc.TabIndex = 78303
        Me.cboConc.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboConc.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NaoUsado
        Me.cboConc.WaterMarkText = "Opcional"
        '
        'MetroLabel109
        '
        Me.MetroLabel109.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel109.AutoSize = True
        Me.MetroLabel109.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel109.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel109.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel109.Location = New System.Drawing.Point(952, 65)
        Me.MetroLabel109.Name = "MetroLabel109"
        Me.MetroLabel109.Size = New System.Drawing.Size(70, 19)
        Me.MetroLabel109.TabIndex = 78304
        Me.MetroLabel109.Text = "Conceito :"
        '
        'txtNatu
        '
        Me.txtNatu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNatu.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNatu.ArrowPersonalized = False
        Me.txtNatu.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Down
        Me.txtNatu.BackColor = System.Drawing.SystemColors.Window
        Me.txtNatu.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNatu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNatu.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNatu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNatu.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Small
        Me.txtNatu.Location = New System.Drawing.Point(827, 97)
        Me.txtNatu.MaxLength = 14
        Me.txtNatu.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SOMENTELETRAS
        Me.txtNatu.MEUDecimais = 2
        Me.txtNatu.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNatu.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNatu.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.Sim
        Me.txtNatu.MEUPassaFoco = Solar.Core.SimNao.Nao
        Me.txtNatu.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Nao
        Me.txtNatu.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Telefone
        Me.txtNatu.Name = "txtNatu"
        Me.txtNatu.PassaFoco = Me.txtSuframa
        Me.txtNatu.Size = New System.Drawing.Size(122, 25)
        Me.txtNatu.SizeHeight = 25
        Me.txtNatu.TabIndex = 8
        Me.txtNatu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNatu.UF = Nothing
        Me.txtNatu.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNatu.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Opcional
        Me.txtNatu.WaterMarkText = "Opcional"
        '
        'MetroLabel13
        '
        Me.MetroLabel13.AutoSize = True
        Me.MetroLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.MetroLabel13.FontSize = Solar.Core.SolarLabel.MetroLabelSize.Small
        Me.MetroLabel13.ForeColor = System.Drawing.Color.Navy
        Me.MetroLabel13.Location = New System.Drawing.Point(731, 100)
        Me.MetroLabel13.Name = "MetroLabel13"
    End Sub

End Class
