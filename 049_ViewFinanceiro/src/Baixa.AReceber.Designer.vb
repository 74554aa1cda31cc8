Partial Class frmBaixaAR
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBaixaAR))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dvDocumentos = New System.Windows.Forms.DataGridView()
        Me.Situacao = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Doc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEmis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVenc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Atraso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NClifor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Saldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Receber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Juro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Como = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DeForma = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.sinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CConta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaldoCredor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origem1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CContaTrocada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.optInd = New System.Windows.Forms.RadioButton()
        Me.optTd = New System.Windows.Forms.RadioButton()
        Me.chkCaixa = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.picCalc1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.chkRecibo = New System.Windows.Forms.CheckBox()
        Me.dtDComp = New System.Windows.Forms.DateTimePicker()
        Me.tm1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.picSaldo = New System.Windows.Forms.PictureBox()
        Me.lblMensagem = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SolarUIButtonRodape9 = New Solar.Core.SolarUIButtonRodape()
        Me.txtTT = New Solar.Core.SolarTextBox_()
        Me.txtDE = New Solar.Core.SolarTextBox_()
        Me.txtDF = New Solar.Core.SolarTextBox_()
        Me.txtJR = New Solar.Core.SolarTextBox_()
        Me.txtSD = New Solar.Core.SolarTextBox_()
        Me.SolarUIButtonRodape3 = New Solar.Core.SolarUIButtonRodape()
        Me.Pb = New Solar.Core.ProgressbarWithPercentage()
        Me.txtBaixaPorValor = New Solar.Core.SolarTextBox_()
        Me.txtAgrup = New Solar.Core.SolarTextBox_()
        Me.txtCR = New Solar.Core.SolarTextBox_()
        Me.txtCCOnta = New Solar.Core.SolarTextBox_()
        Me.txtCH = New Solar.Core.SolarTextBox_()
        Me.txtTR = New Solar.Core.SolarTextBox_()
        Me.txtBOL = New Solar.Core.SolarTextBox_()
        Me.txtCT = New Solar.Core.SolarTextBox_()
        Me.txtCF = New Solar.Core.SolarTextBox_()
        Me.txtCX = New Solar.Core.SolarTextBox_()
        Me.cboTipo = New Solar.Core.SolarComboBox_()
        Me.txtJuros = New Solar.Core.SolarTextBox_()
        Me.SolarPanel1 = New Solar.Core.SolarPanel()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblVersao = New System.Windows.Forms.Label()
        Me.SolarBarraMenu = New Solar.Core.SolarPanel()
        Me.lblAguarde = New System.Windows.Forms.Label()
        Me.NsLabel1 = New System.Windows.Forms.Label()
        Me.SolarPanel2 = New Solar.Core.SolarPanel()
        Me.NsControlButton2 = New System.Windows.Forms.Button()
        Me.NsControlButton1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SolarPanel1.SuspendLayout()
        Me.SolarBarraMenu.SuspendLayout()
        Me.SolarPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.Location = New System.Drawing.Point(2, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(389, 34)
        Me.Label5.TabIndex = 78138
        Me.Label5.Text = "Relação de Contas para Recebimento"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dvDocumentos
        '
        Me.dvDocumentos.AllowUserToAddRows = False
        Me.dvDocumentos.AllowUserToDeleteRows = False
        Me.dvDocumentos.AllowUserToResizeRows = False
        Me.dvDocumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dvDocumentos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dvDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.dvDocumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dvDocumentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvDocumentos.ColumnHeadersHeight = 43
        Me.dvDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Situacao, Me.TDoc, Me.ID, Me.Doc, Me.DEmis, Me.DVenc, Me.DDesc, Me.Atraso, Me.CClifor, Me.NClifor, Me.Valor, Me.Saldo, Me.Receber, Me.Juro, Me.Desc, Me.Como, Me.DeForma, Me.sinal, Me.CConta, Me.SaldoCredor, Me.Origem1, Me.CContaTrocada})
        Me.dvDocumentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dvDocumentos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dvDocumentos.EnableHeadersVisualStyles = False
        Me.dvDocumentos.GridColor = System.Drawing.Color.White
        Me.dvDocumentos.Location = New System.Drawing.Point(1, 86)
        Me.dvDocumentos.Name = "dvDocumentos"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvDocumentos.RowHeadersWidth = 43
        Me.dvDocumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dvDocumentos.Size = New System.Drawing.Size(1187, 446)
        Me.dvDocumentos.TabIndex = 78160
        '
        'Situacao
        '
        Me.Situacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Situacao.FillWeight = 40.0!
        Me.Situacao.HeaderText = "#"
        Me.Situacao.Image = My.Resources.Resources.HighPriority
        Me.Situacao.Name = "Situacao"
        Me.Situacao.ReadOnly = True
        Me.Situacao.Visible = False
        Me.Situacao.Width = 40
        '
        'TDoc
        '
        Me.TDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TDoc.DataPropertyName = "TDoc"
        Me.TDoc.HeaderText = "Tipo"
        Me.TDoc.Name = "TDoc"
        Me.TDoc.Width = 40
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 42
        '
        'Doc
        '
        Me.Doc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Doc.DataPropertyName = "Doc"
        Me.Doc.HeaderText = "Documento"
        Me.Doc.Name = "Doc"
        Me.Doc.ReadOnly = True
        Me.Doc.Width = 150
        '
        'DEmis
        '
        Me.DEmis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DEmis.DataPropertyName = "DEmis"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DEmis.DefaultCellStyle = DataGridViewCellStyle3
        Me.DEmis.HeaderText = "Emissão"
        Me.DEmis.Name = "DEmis"
        Me.DEmis.ToolTipText = "Você poderá alterar a data de Movimento desta baixa Clicando Neste CAMPO e alterar" &
    "ndo-a."
        Me.DEmis.Width = 90
        '
        'DVenc
        '
        Me.DVenc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DVenc.DataPropertyName = "DVenc"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DVenc.DefaultCellStyle = DataGridViewCellStyle4
        Me.DVenc.HeaderText = "Vencimento"
        Me.DVenc.Name = "DVenc"
        Me.DVenc.ReadOnly = True
        Me.DVenc.Width = 90
        '
        'DDesc
        '
        Me.DDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DDesc.DataPropertyName = "DDesc"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DDesc.DefaultCellStyle = DataGridViewCellStyle5
        Me.DDesc.HeaderText = "Compensar"
        Me.DDesc.Name = "DDesc"
        Me.DDesc.ToolTipText = "Data Prevista para Compensar"
        Me.DDesc.Visible = False
        '
        'Atraso
        '
        Me.Atraso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Atraso.DataPropertyName = "Atraso"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Atraso.DefaultCellStyle = DataGridViewCellStyle6
        Me.Atraso.HeaderText = "Atraso "
        Me.Atraso.Name = "Atraso"
        Me.Atraso.ReadOnly = True
        Me.Atraso.Width = 50
        '
        'CClifor
        '
        Me.CClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CClifor.DataPropertyName = "CClifor"
        Me.CClifor.HeaderText = "Código"
        Me.CClifor.Name = "CClifor"
        Me.CClifor.ReadOnly = True
        Me.CClifor.Width = 55
        '
        'NClifor
        '
        Me.NClifor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NClifor.DataPropertyName = "NClifor"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.NClifor.DefaultCellStyle = DataGridViewCellStyle7
        Me.NClifor.HeaderText = "Nome do Cliente"
        Me.NClifor.Name = "NClifor"
        Me.NClifor.ReadOnly = True
        '
        'Valor
        '
        Me.Valor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle8
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        '
        'Saldo
        '
        Me.Saldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Saldo.DataPropertyName = "Saldo"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Saldo.DefaultCellStyle = DataGridViewCellStyle9
        Me.Saldo.HeaderText = "Saldo"
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        '
        'Receber
        '
        Me.Receber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Receber.DataPropertyName = "Receber"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Receber.DefaultCellStyle = DataGridViewCellStyle10
        Me.Receber.HeaderText = "Receber"
        Me.Receber.Name = "Receber"
        Me.Receber.ToolTipText = "Digite neste campo outro valor em caso de recebimento parcial."
        '
        'Juro
        '
        Me.Juro.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Juro.DataPropertyName = "Juro"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = "0,00"
        Me.Juro.DefaultCellStyle = DataGridViewCellStyle11
        Me.Juro.HeaderText = "Juro"
        Me.Juro.Name = "Juro"
        Me.Juro.Width = 80
        '
        'Desc
        '
        Me.Desc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Desc.DataPropertyName = "Desc"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Desc.DefaultCellStyle = DataGridViewCellStyle12
        Me.Desc.HeaderText = "Desc."
        Me.Desc.Name = "Desc"
        Me.Desc.Width = 80
        '
        'Como
        '
        Me.Como.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Como.DataPropertyName = "Como"
        Me.Como.HeaderText = "Baixar com ?"
        Me.Como.Items.AddRange(New Object() {"Boleto", "Caixa", "Cofre", "Cartão", "Cheque", "Crédito", "PIX/Transferência"})
        Me.Como.Name = "Como"
        Me.Como.Width = 120
        '
        'DeForma
        '
        Me.DeForma.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DeForma.DataPropertyName = "DeForma"
        Me.DeForma.FillWeight = 110.0!
        Me.DeForma.HeaderText = "De forma"
        Me.DeForma.Items.AddRange(New Object() {"Integral", "Parcial", "A Maior"})
        Me.DeForma.Name = "DeForma"
        '
        'sinal
        '
        Me.sinal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.sinal.DataPropertyName = "sinal"
        Me.sinal.HeaderText = ""
        Me.sinal.Name = "sinal"
        Me.sinal.Width = 10
        '
        'CConta
        '
        Me.CConta.DataPropertyName = "CConta"
        Me.CConta.HeaderText = "CConta"
        Me.CConta.Name = "CConta"
        Me.CConta.Visible = False
        Me.CConta.Width = 66
        '
        'SaldoCredor
        '
        Me.SaldoCredor.DataPropertyName = "TolJuro"
        Me.SaldoCredor.HeaderText = "SaldoCredor"
        Me.SaldoCredor.Name = "SaldoCredor"
        Me.SaldoCredor.Visible = False
        Me.SaldoCredor.Width = 89
        '
        'Origem1
        '
        Me.Origem1.DataPropertyName = "Origem1"
        Me.Origem1.HeaderText = "Origem1"
        Me.Origem1.Name = "Origem1"
        Me.Origem1.Visible = False
        Me.Origem1.Width = 70
        '
        'CContaTrocada
        '
        Me.CContaTrocada.DataPropertyName = "CContaTrocada"
        DataGridViewCellStyle13.NullValue = "0"
        Me.CContaTrocada.DefaultCellStyle = DataGridViewCellStyle13
        Me.CContaTrocada.HeaderText = "CContaTrocada"
        Me.CContaTrocada.Name = "CContaTrocada"
        Me.CContaTrocada.Visible = False
        Me.CContaTrocada.Width = 106
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1199, 788)
        Me.ShapeContainer1.TabIndex = 78161
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape5
        '
        Me.LineShape5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape5.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 638
        Me.LineShape5.X2 = 811
        Me.LineShape5.Y1 = 714
        Me.LineShape5.Y2 = 714
        '
        'LineShape4
        '
        Me.LineShape4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = -9
        Me.LineShape4.X2 = 1213
        Me.LineShape4.Y1 = 533
        Me.LineShape4.Y2 = 533
        '
        'LineShape3
        '
        Me.LineShape3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = -19
        Me.LineShape3.X2 = 942
        Me.LineShape3.Y1 = 688
        Me.LineShape3.Y2 = 688
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = -12
        Me.LineShape2.X2 = 1210
        Me.LineShape2.Y1 = 617
        Me.LineShape2.Y2 = 617
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 1
        Me.LineShape1.X2 = 1223
        Me.LineShape1.Y1 = 83
        Me.LineShape1.Y2 = 83
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(882, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 17)
        Me.Label1.TabIndex = 78163
        Me.Label1.Text = "Aplicar Juros ?"
        '
        'optInd
        '
        Me.optInd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optInd.AutoSize = True
        Me.optInd.Checked = True
        Me.optInd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.optInd.Location = New System.Drawing.Point(639, 694)
        Me.optInd.Name = "optInd"
        Me.optInd.Size = New System.Drawing.Size(70, 17)
        Me.optInd.TabIndex = 78203
        Me.optInd.TabStop = True
        Me.optInd.Text = "Individual"
        Me.ToolTip1.SetToolTip(Me.optInd, "Desconto apenas no Item da Linha Selecionada.")
        Me.optInd.UseVisualStyleBackColor = True
        '
        'optTd
        '
        Me.optTd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optTd.AutoSize = True
        Me.optTd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.optTd.Location = New System.Drawing.Point(715, 694)
        Me.optTd.Name = "optTd"
        Me.optTd.Size = New System.Drawing.Size(55, 17)
        Me.optTd.TabIndex = 78204
        Me.optTd.Text = "Todos"
        Me.ToolTip1.SetToolTip(Me.optTd, "Desconto RATEADO para todos os itens selecionado na proporção" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "do saldo TOTAL a receber " &
        "em questão.")
        Me.optTd.UseVisualStyleBackColor = True
        '
        'chkCaixa
        '
        Me.chkCaixa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCaixa.Checked = True
        Me.chkCaixa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCaixa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCaixa.ForeColor = System.Drawing.Color.Red
        Me.chkCaixa.Location = New System.Drawing.Point(7, 738)
        Me.chkCaixa.Name = "chkCaixa"
        Me.chkCaixa.Size = New System.Drawing.Size(126, 22)
        Me.chkCaixa.TabIndex = 78209
        Me.chkCaixa.Text = "Gerar Caixa"
        Me.chkCaixa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkCaixa, "Grava no Controle de Caixa o Recebimento por meio da Baixa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Em caso de Dúvidas contacte o Su" &
        "porte para melhor entendimento")
        Me.chkCaixa.Visible = False
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = My.Resources.Resources.lixeira16Preto
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(855, 47)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(26, 29)
        Me.Button6.TabIndex = 78268
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "Clique para Liberar a Troca de conta Gerencial")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'picCalc1
        '
        Me.picCalc1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCalc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCalc1.Image = My.Resources.Resources.calculadora128Vermelho
        Me.picCalc1.Location = New System.Drawing.Point(591, 716)
        Me.picCalc1.Name = "picCalc1"
        Me.picCalc1.Size = New System.Drawing.Size(43, 41)
        Me.picCalc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCalc1.TabIndex = 78267
        Me.picCalc1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCalc1, "Calculadora")
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = My.Resources.Resources.refresh16Branco
        Me.Button5.Location = New System.Drawing.Point(885, 723)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(38, 34)
        Me.Button5.TabIndex = 78208
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Atualizar")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = My.Resources.Resources.lapisPreto16
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(823, 47)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 29)
        Me.Button4.TabIndex = 78192
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Clique para Liberar a Troca de conta Gerencial")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = My.Resources.Resources.refresh16Branco
        Me.Button2.Location = New System.Drawing.Point(1168, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 29)
        Me.Button2.TabIndex = 78167
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Atualizar")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.checkBranco16
        Me.Button1.Location = New System.Drawing.Point(1037, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 27)
        Me.Button1.TabIndex = 78164
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Aplicar Juros nos Títulos Abaixo ?")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnGravar
        '
        Me.btnGravar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGravar.BackColor = System.Drawing.Color.Red
        Me.btnGravar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGravar.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.btnGravar.ForeColor = System.Drawing.Color.White
        Me.btnGravar.Image = My.Resources.Resources.okBranco32
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnGravar.Location = New System.Drawing.Point(943, 657)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(251, 100)
        Me.btnGravar.TabIndex = 78188
        Me.btnGravar.Text = "Clique aqui para RECEBER a(s) Conta(s) acima."
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = My.Resources.Resources.refresh16Branco
        Me.Button3.Location = New System.Drawing.Point(9, 538)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 25)
        Me.Button3.TabIndex = 78339
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Atualizar")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'chkRecibo
        '
        Me.chkRecibo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRecibo.AutoSize = True
        Me.chkRecibo.BackColor = System.Drawing.Color.White
        Me.chkRecibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.75!, System.Drawing.FontStyle.Bold)
        Me.chkRecibo.ForeColor = System.Drawing.Color.Green
        Me.chkRecibo.Image = My.Resources.Resources.Recibo16Branco
        Me.chkRecibo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRecibo.Location = New System.Drawing.Point(950, 620)
        Me.chkRecibo.Name = "chkRecibo"
        Me.chkRecibo.Size = New System.Drawing.Size(239, 36)
        Me.chkRecibo.TabIndex = 78342
        Me.chkRecibo.Text = "Gerar Recibo ?"
        Me.ToolTip1.SetToolTip(Me.chkRecibo, "Se marcado." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Será gravado um recibo com os dados da baixa para que você possa estar " &
        "imprimindo posteriormente.")
        Me.chkRecibo.UseVisualStyleBackColor = False
        '
        'dtDComp
        '
        Me.dtDComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDComp.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDComp.CalendarForeColor = System.Drawing.Color.Black
        Me.dtDComp.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtDComp.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtDComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDComp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDComp.Location = New System.Drawing.Point(639, 655)
        Me.dtDComp.Name = "dtDComp"
        Me.dtDComp.Size = New System.Drawing.Size(164, 31)
        Me.dtDComp.TabIndex = 78343
        Me.ToolTip1.SetToolTip(Me.dtDComp, "Você apenas estará assumindo que o MOVIMENTO em questão é o determinado neste CAM" &
        "PO.")
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(1069, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 78166
        Me.Label15.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(6, 634)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 16)
        Me.Label3.TabIndex = 78170
        Me.Label3.Text = "Caixa"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(111, 634)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 78172
        Me.Label2.Text = "Cofre"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(216, 634)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 78174
        Me.Label4.Text = "Cartão"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(6, 695)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 16)
        Me.Label6.TabIndex = 78176
        Me.Label6.Text = "Boleto"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(111, 695)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 78178
        Me.Label7.Text = "PIX/Transf."
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(216, 695)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 16)
        Me.Label8.TabIndex = 78180
        Me.Label8.Text = "Cheque"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(397, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 17)
        Me.Label12.TabIndex = 78191
        Me.Label12.Text = "Conta Gerencial"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(321, 634)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 16)
        Me.Label14.TabIndex = 78197
        Me.Label14.Text = "Crédito"
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(0, 42)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 718)
        Me.lblLeft.TabIndex = 78210
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.Label17.Location = New System.Drawing.Point(1195, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(4, 718)
        Me.Label17.TabIndex = 78211
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewImageColumn1.FillWeight = 40.0!
        Me.DataGridViewImageColumn1.HeaderText = "#"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.HighPriority
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 40
        '
        'picSaldo
        '
        Me.picSaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSaldo.Image = CType(resources.GetObject("picSaldo.Image"), System.Drawing.Image)
        Me.picSaldo.Location = New System.Drawing.Point(429, 626)
        Me.picSaldo.Name = "picSaldo"
        Me.picSaldo.Size = New System.Drawing.Size(87, 60)
        Me.picSaldo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSaldo.TabIndex = 78198
        Me.picSaldo.TabStop = False
        Me.picSaldo.Visible = False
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
        Me.lblMensagem.Location = New System.Drawing.Point(97, 145)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(996, 352)
        Me.lblMensagem.TabIndex = 78187
        Me.lblMensagem.Text = "Não foi encontrado nenhum registro!"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMensagem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.lblMensagem.UseVisualStyleBackColor = False
        Me.lblMensagem.Visible = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(399, 697)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(180, 23)
        Me.Label18.TabIndex = 78270
        Me.Label18.Text = "Baixar por Valor"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtTT, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDE, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDF, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtJR, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSD, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(41, 538)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1151, 74)
        Me.TableLayoutPanel1.TabIndex = 78341
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Green
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(923, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 25)
        Me.Label9.TabIndex = 78246
        Me.Label9.Text = "Total Calculado"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.IndianRed
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 25)
        Me.Label16.TabIndex = 78257
        Me.Label16.Text = "R$ Desconto"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Red
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(463, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(224, 25)
        Me.Label10.TabIndex = 78248
        Me.Label10.Text = "Total Diferença"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(693, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(224, 25)
        Me.Label11.TabIndex = 78250
        Me.Label11.Text = "Juros Calculado"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.Teal
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(233, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(224, 25)
        Me.Label13.TabIndex = 78252
        Me.Label13.Text = "Saldo Total"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Red
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.75!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(639, 628)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(127, 25)
        Me.Label19.TabIndex = 78344
        Me.Label19.Text = "Provisionar"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SolarUIButtonRodape9
        '
        Me.SolarUIButtonRodape9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.SolarUIButtonRodape9.Location = New System.Drawing.Point(768, 629)
        Me.SolarUIButtonRodape9.Name = "SolarUIButtonRodape9"
        Me.SolarUIButtonRodape9.Size = New System.Drawing.Size(35, 24)
        Me.SolarUIButtonRodape9.TabIndex = 78345
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape9, "Restaurar GRID para reiniciar CONCILIAÇÃO VISUAL.")
        Me.SolarUIButtonRodape9.UseVisualStyleBackColor = False
        '
        'txtTT
        '
        Me.txtTT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTT.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTT.ArrowPersonalized = False
        Me.txtTT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtTT.BackColor = System.Drawing.Color.LightGreen
        Me.txtTT.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtTT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTT.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtTT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtTT.Location = New System.Drawing.Point(923, 28)
        Me.txtTT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTT.MEUDecimais = 2
        Me.txtTT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtTT.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtTT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtTT.Name = "txtTT"
        Me.txtTT.PassaFoco = Nothing
        Me.txtTT.Size = New System.Drawing.Size(225, 43)
        Me.txtTT.SizeHeight = 25
        Me.txtTT.TabIndex = 78245
        Me.txtTT.Text = "0,00"
        Me.txtTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTT, "Soma total dos Pagamentos")
        Me.txtTT.UF = Nothing
        Me.txtTT.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtTT.WaterMarkText = "Obrigatório"
        '
        'txtDE
        '
        Me.txtDE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDE.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDE.ArrowPersonalized = False
        Me.txtDE.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtDE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDE.BorderColor = System.Drawing.Color.Red
        Me.txtDE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDE.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtDE.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtDE.ForeColor = System.Drawing.Color.White
        Me.txtDE.Location = New System.Drawing.Point(3, 28)
        Me.txtDE.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtDE.MEUDecimais = 2
        Me.txtDE.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDE.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDE.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtDE.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDE.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDE.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtDE.Name = "txtDE"
        Me.txtDE.PassaFoco = Nothing
        Me.txtDE.Size = New System.Drawing.Size(224, 43)
        Me.txtDE.SizeHeight = 25
        Me.txtDE.TabIndex = 78256
        Me.txtDE.Text = "0,00"
        Me.txtDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDE, resources.GetString("txtDE.ToolTip"))
        Me.txtDE.UF = Nothing
        Me.txtDE.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDE.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtDE.WaterMarkText = "Obrigatório"
        '
        'txtDF
        '
        Me.txtDF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtDF.ArrowPersonalized = False
        Me.txtDF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtDF.BackColor = System.Drawing.Color.Red
        Me.txtDF.BorderColor = System.Drawing.Color.Red
        Me.txtDF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDF.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtDF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtDF.ForeColor = System.Drawing.Color.White
        Me.txtDF.Location = New System.Drawing.Point(463, 28)
        Me.txtDF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtDF.MEUDecimais = 2
        Me.txtDF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtDF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtDF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtDF.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtDF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtDF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtDF.Name = "txtDF"
        Me.txtDF.PassaFoco = Nothing
        Me.txtDF.Size = New System.Drawing.Size(224, 43)
        Me.txtDF.SizeHeight = 25
        Me.txtDF.TabIndex = 78247
        Me.txtDF.Text = "0,00"
        Me.txtDF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDF, resources.GetString("txtDF.ToolTip"))
        Me.txtDF.UF = Nothing
        Me.txtDF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtDF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtDF.WaterMarkText = "Obrigatório"
        '
        'txtJR
        '
        Me.txtJR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJR.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJR.ArrowPersonalized = False
        Me.txtJR.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtJR.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtJR.BorderColor = System.Drawing.Color.Red
        Me.txtJR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJR.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtJR.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtJR.ForeColor = System.Drawing.Color.Black
        Me.txtJR.Location = New System.Drawing.Point(693, 28)
        Me.txtJR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtJR.MEUDecimais = 2
        Me.txtJR.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJR.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJR.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtJR.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtJR.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtJR.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtJR.Name = "txtJR"
        Me.txtJR.PassaFoco = Nothing
        Me.txtJR.Size = New System.Drawing.Size(224, 43)
        Me.txtJR.SizeHeight = 25
        Me.txtJR.TabIndex = 78249
        Me.txtJR.Tag = "m"
        Me.txtJR.Text = "0,00"
        Me.txtJR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtJR, "Soma total dos Juros calculados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "De DOIS CLIQUES aqui para LIBERAR o campo para DI" &
        "GITAR MANUALMENTE o VALOR.")
        Me.txtJR.UF = Nothing
        Me.txtJR.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtJR.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtJR.WaterMarkText = "Obrigatório"
        '
        'txtSD
        '
        Me.txtSD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSD.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSD.ArrowPersonalized = False
        Me.txtSD.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtSD.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSD.BorderColor = System.Drawing.Color.Red
        Me.txtSD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSD.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.txtSD.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtSD.ForeColor = System.Drawing.Color.Black
        Me.txtSD.Location = New System.Drawing.Point(233, 28)
        Me.txtSD.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtSD.MEUDecimais = 2
        Me.txtSD.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSD.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSD.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtSD.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtSD.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtSD.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtSD.Name = "txtSD"
        Me.txtSD.PassaFoco = Nothing
        Me.txtSD.Size = New System.Drawing.Size(224, 43)
        Me.txtSD.SizeHeight = 25
        Me.txtSD.TabIndex = 78251
        Me.txtSD.Text = "0,00"
        Me.txtSD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSD, "Soma total dos Saldo a Pagar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.txtSD.UF = Nothing
        Me.txtSD.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtSD.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtSD.WaterMarkText = "Obrigatório"
        '
        'SolarUIButtonRodape3
        '
        Me.SolarUIButtonRodape3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.SolarUIButtonRodape3.Location = New System.Drawing.Point(9, 565)
        Me.SolarUIButtonRodape3.Name = "SolarUIButtonRodape3"
        Me.SolarUIButtonRodape3.Size = New System.Drawing.Size(26, 25)
        Me.SolarUIButtonRodape3.TabIndex = 78340
        Me.ToolTip1.SetToolTip(Me.SolarUIButtonRodape3, "Limpar Descontos")
        Me.SolarUIButtonRodape3.UseVisualStyleBackColor = False
        '
        'Pb
        '
        Me.Pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pb.Location = New System.Drawing.Point(7, 506)
        Me.Pb.Name = "Pb"
        Me.Pb.OverlayTextColor = System.Drawing.Color.Black
        Me.Pb.Percentage = 0R
        Me.Pb.PercentageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pb.Size = New System.Drawing.Size(1189, 24)
        Me.Pb.Step = 1
        Me.Pb.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pb.TabIndex = 78271
        Me.Pb.TextColor = System.Drawing.Color.DimGray
        Me.Pb.Visible = False
        '
        'txtBaixaPorValor
        '
        Me.txtBaixaPorValor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBaixaPorValor.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBaixaPorValor.ArrowPersonalized = False
        Me.txtBaixaPorValor.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtBaixaPorValor.BackColor = System.Drawing.Color.Silver
        Me.txtBaixaPorValor.BorderColor = System.Drawing.Color.Red
        Me.txtBaixaPorValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaixaPorValor.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtBaixaPorValor.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_30
        Me.txtBaixaPorValor.ForeColor = System.Drawing.Color.Black
        Me.txtBaixaPorValor.Location = New System.Drawing.Point(400, 723)
        Me.txtBaixaPorValor.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtBaixaPorValor.MEUDecimais = 2
        Me.txtBaixaPorValor.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBaixaPorValor.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBaixaPorValor.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtBaixaPorValor.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtBaixaPorValor.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBaixaPorValor.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtBaixaPorValor.Name = "txtBaixaPorValor"
        Me.txtBaixaPorValor.PassaFoco = Me.btnGravar
        Me.txtBaixaPorValor.Size = New System.Drawing.Size(178, 34)
        Me.txtBaixaPorValor.SizeHeight = 25
        Me.txtBaixaPorValor.TabIndex = 78269
        Me.txtBaixaPorValor.Text = "0,00"
        Me.txtBaixaPorValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBaixaPorValor, resources.GetString("txtBaixaPorValor.ToolTip"))
        Me.txtBaixaPorValor.UF = Nothing
        Me.txtBaixaPorValor.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBaixaPorValor.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtBaixaPorValor.WaterMarkText = "Obrigatório"
        '
        'txtAgrup
        '
        Me.txtAgrup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgrup.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtAgrup.ArrowPersonalized = False
        Me.txtAgrup.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtAgrup.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtAgrup.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtAgrup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgrup.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAgrup.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtAgrup.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_20
        Me.txtAgrup.Location = New System.Drawing.Point(639, 723)
        Me.txtAgrup.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtAgrup.MEUDecimais = 2
        Me.txtAgrup.MEUFocusColor = System.Drawing.Color.MediumSeaGreen
        Me.txtAgrup.MEULostFocusColor = System.Drawing.Color.White
        Me.txtAgrup.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtAgrup.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtAgrup.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtAgrup.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Combo_de_itens
        Me.txtAgrup.Name = "txtAgrup"
        Me.txtAgrup.PassaFoco = Nothing
        Me.txtAgrup.Size = New System.Drawing.Size(240, 34)
        Me.txtAgrup.SizeHeight = 25
        Me.txtAgrup.TabIndex = 78207
        Me.txtAgrup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAgrup, resources.GetString("txtAgrup.ToolTip"))
        Me.txtAgrup.UF = Nothing
        Me.txtAgrup.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtAgrup.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtAgrup.WaterMarkText = "Código Único."
        '
        'txtCR
        '
        Me.txtCR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCR.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCR.ArrowPersonalized = False
        Me.txtCR.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCR.BackColor = System.Drawing.Color.Gold
        Me.txtCR.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtCR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCR.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCR.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtCR.Location = New System.Drawing.Point(324, 653)
        Me.txtCR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCR.MEUDecimais = 2
        Me.txtCR.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCR.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCR.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtCR.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCR.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCR.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCR.Name = "txtCR"
        Me.txtCR.PassaFoco = Nothing
        Me.txtCR.Size = New System.Drawing.Size(99, 25)
        Me.txtCR.SizeHeight = 25
        Me.txtCR.TabIndex = 78196
        Me.txtCR.Text = "0,00"
        Me.txtCR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCR, "Valor recebido usando saldo em crédito existente.")
        Me.txtCR.UF = Nothing
        Me.txtCR.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCR.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCR.WaterMarkText = "Obrigatório"
        '
        'txtCCOnta
        '
        Me.txtCCOnta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCCOnta.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCCOnta.ArrowPersonalized = False
        Me.txtCCOnta.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCCOnta.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCOnta.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtCCOnta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCCOnta.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtCCOnta.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_14
        Me.txtCCOnta.Location = New System.Drawing.Point(508, 48)
        Me.txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCCOnta.MEUDecimais = 2
        Me.txtCCOnta.MEUFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCCOnta.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCCOnta.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.YES
        Me.txtCCOnta.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtCCOnta.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCCOnta.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Combo_de_itens
        Me.txtCCOnta.Name = "txtCCOnta"
        Me.txtCCOnta.PassaFoco = Nothing
        Me.txtCCOnta.Size = New System.Drawing.Size(309, 27)
        Me.txtCCOnta.SizeHeight = 25
        Me.txtCCOnta.TabIndex = 78190
        Me.ToolTip1.SetToolTip(Me.txtCCOnta, "Conta gerencial aplicada para o recebimento selecionado neste quitação.")
        Me.txtCCOnta.UF = Nothing
        Me.txtCCOnta.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtCCOnta.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCCOnta.WaterMarkText = ""
        '
        'txtCH
        '
        Me.txtCH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCH.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCH.ArrowPersonalized = False
        Me.txtCH.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCH.BackColor = System.Drawing.Color.Gold
        Me.txtCH.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtCH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCH.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCH.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtCH.Location = New System.Drawing.Point(219, 714)
        Me.txtCH.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCH.MEUDecimais = 2
        Me.txtCH.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCH.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCH.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtCH.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCH.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCH.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCH.Name = "txtCH"
        Me.txtCH.PassaFoco = Nothing
        Me.txtCH.Size = New System.Drawing.Size(99, 25)
        Me.txtCH.SizeHeight = 25
        Me.txtCH.TabIndex = 78179
        Me.txtCH.Text = "0,00"
        Me.txtCH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCH, "Valor recebido com cheque")
        Me.txtCH.UF = Nothing
        Me.txtCH.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCH.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCH.WaterMarkText = "Obrigatório"
        '
        'txtTR
        '
        Me.txtTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTR.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtTR.ArrowPersonalized = False
        Me.txtTR.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtTR.BackColor = System.Drawing.Color.Gold
        Me.txtTR.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtTR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTR.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTR.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtTR.Location = New System.Drawing.Point(114, 714)
        Me.txtTR.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtTR.MEUDecimais = 2
        Me.txtTR.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtTR.MEULostFocusColor = System.Drawing.Color.White
        Me.txtTR.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtTR.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtTR.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtTR.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtTR.Name = "txtTR"
        Me.txtTR.PassaFoco = Nothing
        Me.txtTR.Size = New System.Drawing.Size(99, 25)
        Me.txtTR.SizeHeight = 25
        Me.txtTR.TabIndex = 78177
        Me.txtTR.Text = "0,00"
        Me.txtTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTR, "Valor recebido por meio de uma transferência bancária")
        Me.txtTR.UF = Nothing
        Me.txtTR.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtTR.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtTR.WaterMarkText = "Obrigatório"
        '
        'txtBOL
        '
        Me.txtBOL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBOL.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtBOL.ArrowPersonalized = False
        Me.txtBOL.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtBOL.BackColor = System.Drawing.Color.Gold
        Me.txtBOL.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtBOL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBOL.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBOL.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtBOL.Location = New System.Drawing.Point(9, 714)
        Me.txtBOL.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtBOL.MEUDecimais = 2
        Me.txtBOL.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtBOL.MEULostFocusColor = System.Drawing.Color.White
        Me.txtBOL.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtBOL.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtBOL.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtBOL.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtBOL.Name = "txtBOL"
        Me.txtBOL.PassaFoco = Nothing
        Me.txtBOL.Size = New System.Drawing.Size(99, 25)
        Me.txtBOL.SizeHeight = 25
        Me.txtBOL.TabIndex = 78175
        Me.txtBOL.Text = "0,00"
        Me.txtBOL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBOL, "Valor recebido via boleto bancário")
        Me.txtBOL.UF = Nothing
        Me.txtBOL.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBOL.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtBOL.WaterMarkText = "Obrigatório"
        '
        'txtCT
        '
        Me.txtCT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCT.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCT.ArrowPersonalized = False
        Me.txtCT.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCT.BackColor = System.Drawing.Color.Gold
        Me.txtCT.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCT.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCT.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtCT.Location = New System.Drawing.Point(219, 653)
        Me.txtCT.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCT.MEUDecimais = 2
        Me.txtCT.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCT.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCT.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtCT.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCT.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCT.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCT.Name = "txtCT"
        Me.txtCT.PassaFoco = Nothing
        Me.txtCT.Size = New System.Drawing.Size(99, 25)
        Me.txtCT.SizeHeight = 25
        Me.txtCT.TabIndex = 78173
        Me.txtCT.Text = "0,00"
        Me.txtCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCT, "Valor recebido com cartão de débito ou crédito")
        Me.txtCT.UF = Nothing
        Me.txtCT.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCT.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCT.WaterMarkText = "Obrigatório"
        '
        'txtCF
        '
        Me.txtCF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCF.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCF.ArrowPersonalized = False
        Me.txtCF.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCF.BackColor = System.Drawing.Color.Gold
        Me.txtCF.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtCF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCF.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCF.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtCF.Location = New System.Drawing.Point(114, 653)
        Me.txtCF.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCF.MEUDecimais = 2
        Me.txtCF.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCF.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCF.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtCF.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCF.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCF.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCF.Name = "txtCF"
        Me.txtCF.PassaFoco = Nothing
        Me.txtCF.Size = New System.Drawing.Size(99, 25)
        Me.txtCF.SizeHeight = 25
        Me.txtCF.TabIndex = 78171
        Me.txtCF.Text = "0,00"
        Me.txtCF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCF, "Valor recebido direto para o cofre em DINHEIRO ESPÉCIE")
        Me.txtCF.UF = Nothing
        Me.txtCF.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCF.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCF.WaterMarkText = "Obrigatório"
        '
        'txtCX
        '
        Me.txtCX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCX.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtCX.ArrowPersonalized = False
        Me.txtCX.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtCX.BackColor = System.Drawing.Color.Gold
        Me.txtCX.BorderColor = System.Drawing.Color.DarkGoldenrod
        Me.txtCX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCX.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCX.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_9
        Me.txtCX.Location = New System.Drawing.Point(9, 653)
        Me.txtCX.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Nao
        Me.txtCX.MEUDecimais = 2
        Me.txtCX.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtCX.MEULostFocusColor = System.Drawing.Color.White
        Me.txtCX.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NO
        Me.txtCX.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtCX.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtCX.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtCX.Name = "txtCX"
        Me.txtCX.PassaFoco = Nothing
        Me.txtCX.Size = New System.Drawing.Size(99, 25)
        Me.txtCX.SizeHeight = 25
        Me.txtCX.TabIndex = 78169
        Me.txtCX.Text = "0,00"
        Me.txtCX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCX, "Valor recebido em caixa  DINHEIRO ESPÉCIE")
        Me.txtCX.UF = Nothing
        Me.txtCX.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtCX.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtCX.WaterMarkText = "Obrigatório"
        '
        'cboTipo
        '
        Me.cboTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTipo.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboTipo.ArrowPersonalized = False
        Me.cboTipo.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Seta_para_Baixo
        Me.cboTipo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboTipo.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboTipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.cboTipo.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Size_14
        Me.cboTipo.FormattingEnabled = True
        Me.cboTipo.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboTipo.ItemHeight = 20
        Me.cboTipo.Items.AddRange(New Object() {"S", "C"})
        Me.cboTipo.Location = New System.Drawing.Point(1115, 49)
        Me.cboTipo.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.Sim
        Me.cboTipo.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboTipo.MEULostFocusColor = System.Drawing.Color.White
        Me.cboTipo.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.cboTipo.MEUWatermark = "Opcional"
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.PassaFoco = Nothing
        Me.cboTipo.Size = New System.Drawing.Size(47, 28)
        Me.cboTipo.SizeHeight = 25
        Me.cboTipo.TabIndex = 78165
        Me.cboTipo.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboTipo.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.NO
        Me.cboTipo.WaterMarkText = "Opcional"
        '
        'txtJuros
        '
        Me.txtJuros.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJuros.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtJuros.ArrowPersonalized = False
        Me.txtJuros.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Seta_para_Baixo
        Me.txtJuros.BackColor = System.Drawing.SystemColors.Window
        Me.txtJuros.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtJuros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJuros.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtJuros.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Size_14
        Me.txtJuros.Location = New System.Drawing.Point(986, 49)
        Me.txtJuros.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Sim
        Me.txtJuros.MEUDecimais = 2
        Me.txtJuros.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtJuros.MEULostFocusColor = System.Drawing.Color.White
        Me.txtJuros.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.YES
        Me.txtJuros.MEUPassaFoco = Solar.Core.SimNao.Sim
        Me.txtJuros.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Sim
        Me.txtJuros.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Decimais
        Me.txtJuros.Name = "txtJuros"
        Me.txtJuros.PassaFoco = Nothing
        Me.txtJuros.Size = New System.Drawing.Size(47, 27)
        Me.txtJuros.SizeHeight = 25
        Me.txtJuros.TabIndex = 78162
        Me.txtJuros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtJuros, "Usar este percentual para juro ao DIA")
        Me.txtJuros.UF = Nothing
        Me.txtJuros.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtJuros.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.Um
        Me.txtJuros.WaterMarkText = "0,00"
        '
        'SolarPanel1
        '
        Me.SolarPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.SolarPanel1.Controls.Add(Me.lblResult)
        Me.SolarPanel1.Controls.Add(Me.lblUsuario)
        Me.SolarPanel1.Controls.Add(Me.lblVersao)
        Me.SolarPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SolarPanel1.Location = New System.Drawing.Point(0, 760)
        Me.SolarPanel1.Name = "SolarPanel1"
        Me.SolarPanel1.Size = New System.Drawing.Size(1199, 28)
        Me.SolarPanel1.TabIndex = 77956
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblResult.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.White
        Me.lblResult.Location = New System.Drawing.Point(3, 3)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(273, 23)
        Me.lblResult.TabIndex = 78148
        Me.lblResult.Text = "Registros para Baixa.."
        Me.lblResult.Visible = False
        '
        'lblUsuario
        '
        Me.lblUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblUsuario.ForeColor = System.Drawing.Color.White
        Me.lblUsuario.Location = New System.Drawing.Point(911, 7)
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
        Me.SolarBarraMenu.Controls.Add(Me.lblAguarde)
        Me.SolarBarraMenu.Controls.Add(Me.NsLabel1)
        Me.SolarBarraMenu.Controls.Add(Me.SolarPanel2)
        Me.SolarBarraMenu.Controls.Add(Me.PictureBox1)
        Me.SolarBarraMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.SolarBarraMenu.Location = New System.Drawing.Point(0, 0)
        Me.SolarBarraMenu.Name = "SolarBarraMenu"
        Me.SolarBarraMenu.Size = New System.Drawing.Size(1199, 42)
        Me.SolarBarraMenu.TabIndex = 77954
        '
        'lblAguarde
        '
        Me.lblAguarde.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.lblAguarde.ForeColor = System.Drawing.Color.Yellow
        Me.lblAguarde.Location = New System.Drawing.Point(641, 1)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(315, 39)
        Me.lblAguarde.TabIndex = 19
        '
        'NsLabel1
        '
        Me.NsLabel1.Font = New System.Drawing.Font("Segoe UI", 19.25!, System.Drawing.FontStyle.Bold)
        Me.NsLabel1.ForeColor = System.Drawing.Color.White
        Me.NsLabel1.Location = New System.Drawing.Point(50, 1)
        Me.NsLabel1.Name = "NsLabel1"
        Me.NsLabel1.Size = New System.Drawing.Size(315, 39)
        Me.NsLabel1.TabIndex = 18
        Me.NsLabel1.Text = "Recebimento de Contas"
        '
        'SolarPanel2
        '
        Me.SolarPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SolarPanel2.BackColor = System.Drawing.Color.Transparent
        Me.SolarPanel2.Controls.Add(Me.NsControlButton2)
        Me.SolarPanel2.Controls.Add(Me.NsControlButton1)
        Me.SolarPanel2.Location = New System.Drawing.Point(1142, 9)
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
        Me.PictureBox1.Image = My.Resources.Resources.recebimentoBranco128
        Me.PictureBox1.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'frmBaixaAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1199, 788)
        Me.Controls.Add(Me.SolarUIButtonRodape9)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.dtDComp)
        Me.Controls.Add(Me.chkRecibo)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.SolarUIButtonRodape3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Pb)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtBaixaPorValor)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.picCalc1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.txtAgrup)
        Me.Controls.Add(Me.optTd)
        Me.Controls.Add(Me.optInd)
        Me.Controls.Add(Me.picSaldo)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCR)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtCCOnta)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.lblMensagem)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCH)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTR)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtBOL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCF)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCX)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cboTipo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtJuros)
        Me.Controls.Add(Me.dvDocumentos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.chkCaixa)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBaixaAR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recebimento de Contas"
        CType(Me.dvDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCalc1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSaldo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
