Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.btnRelVendas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelVendas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelVendas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelVendas.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelVendas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelVendas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelVendas.ForeColor = System.Drawing.Color.White
        Me.btnRelVendas.Image = My.Resources.Resources.RelatoriodeVendas32Branco
        Me.btnRelVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelVendas.Location = New System.Drawing.Point(4, 162)
        Me.btnRelVendas.Name = "btnRelVendas"
        Me.btnRelVendas.Size = New System.Drawing.Size(213, 47)
        Me.btnRelVendas.TabIndex = 18
        Me.btnRelVendas.Text = "Relatório de Vendas"
        Me.btnRelVendas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelVendas, "Relatórios")
        Me.btnRelVendas.UseVisualStyleBackColor = False
        'btnRelFinanceiro
        Me.btnRelFinanceiro.AutoSize = True
        Me.btnRelFinanceiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelFinanceiro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelFinanceiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelFinanceiro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelFinanceiro.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelFinanceiro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelFinanceiro.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelFinanceiro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelFinanceiro.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelFinanceiro.ForeColor = System.Drawing.Color.White
        Me.btnRelFinanceiro.Image = My.Resources.Resources.relatorioFinanceiroBranco32
        Me.btnRelFinanceiro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelFinanceiro.Location = New System.Drawing.Point(3, 109)
        Me.btnRelFinanceiro.Name = "btnRelFinanceiro"
        Me.btnRelFinanceiro.Size = New System.Drawing.Size(213, 47)
        Me.btnRelFinanceiro.TabIndex = 17
        Me.btnRelFinanceiro.Text = "Relatório de Financeiro"
        Me.btnRelFinanceiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelFinanceiro, "Relatórios")
        Me.btnRelFinanceiro.UseVisualStyleBackColor = False
        'btnRelCompras
        Me.btnRelCompras.AutoSize = True
        Me.btnRelCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCompras.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelCompras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelCompras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCompras.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCompras.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCompras.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelCompras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelCompras.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelCompras.ForeColor = System.Drawing.Color.White
        Me.btnRelCompras.Image = My.Resources.Resources.comprasBranco32
        Me.btnRelCompras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelCompras.Location = New System.Drawing.Point(4, 56)
        Me.btnRelCompras.Name = "btnRelCompras"
        Me.btnRelCompras.Size = New System.Drawing.Size(213, 47)
        Me.btnRelCompras.TabIndex = 16
        Me.btnRelCompras.Text = "Relatório de Compras"
        Me.btnRelCompras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelCompras, "Relatórios")
        Me.btnRelCompras.UseVisualStyleBackColor = False
        'btnRelCad
        Me.btnRelCad.AutoSize = True
        Me.btnRelCad.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelCad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelCad.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelCad.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCad.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelCad.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelCad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelCad.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelCad.ForeColor = System.Drawing.Color.White
        Me.btnRelCad.Image = My.Resources.Resources.pessoasBranco32
        Me.btnRelCad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelCad.Location = New System.Drawing.Point(4, 3)
        Me.btnRelCad.Name = "btnRelCad"
        Me.btnRelCad.Size = New System.Drawing.Size(213, 47)
        Me.btnRelCad.TabIndex = 15
        Me.btnRelCad.Text = "Relatórios de Cadastros"
        Me.btnRelCad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelCad, "Relatórios")
        Me.btnRelCad.UseVisualStyleBackColor = False
        'Button34
        Me.Button34.AutoSize = True
        Me.Button34.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button34.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button34.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button34.ForeColor = System.Drawing.Color.White
        Me.Button34.Image = My.Resources.Resources.inventariodeestoque32Branco
        Me.Button34.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button34.Location = New System.Drawing.Point(3, 109)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(231, 47)
        Me.Button34.TabIndex = 18
        Me.Button34.Text = "Relatório de Inventário " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de Estoque"
        Me.Button34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button34, "Relatórios")
        Me.Button34.UseVisualStyleBackColor = False
        'btnEtiqP
        Me.btnEtiqP.AutoSize = True
        Me.btnEtiqP.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEtiqP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEtiqP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEtiqP.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEtiqP.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEtiqP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEtiqP.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnEtiqP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEtiqP.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnEtiqP.ForeColor = System.Drawing.Color.White
        Me.btnEtiqP.Image = My.Resources.Resources.etiquetaBranco32
        Me.btnEtiqP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEtiqP.Location = New System.Drawing.Point(4, 56)
        Me.btnEtiqP.Name = "btnEtiqP"
        Me.btnEtiqP.Size = New System.Drawing.Size(213, 47)
        Me.btnEtiqP.TabIndex = 17
        Me.btnEtiqP.Text = "Etiqueta de Produtos"
        Me.btnEtiqP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEtiqP, "Relatórios")
        Me.btnEtiqP.UseVisualStyleBackColor = False
        'btnFichaInd
        Me.btnFichaInd.AutoSize = True
        Me.btnFichaInd.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFichaInd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFichaInd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFichaInd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFichaInd.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFichaInd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFichaInd.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnFichaInd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFichaInd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnFichaInd.ForeColor = System.Drawing.Color.White
        Me.btnFichaInd.Image = My.Resources.Resources.relatirioFichaIndividual32Branco
        Me.btnFichaInd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFichaInd.Location = New System.Drawing.Point(4, 3)
        Me.btnFichaInd.Name = "btnFichaInd"
        Me.btnFichaInd.Size = New System.Drawing.Size(213, 47)
        Me.btnFichaInd.TabIndex = 15
        Me.btnFichaInd.Text = "Ficha Individual de Pessoa"
        Me.btnFichaInd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFichaInd, "Ficha Individual")
        Me.btnFichaInd.UseVisualStyleBackColor = False
        'btnRequisicao
        Me.btnRequisicao.AutoSize = True
        Me.btnRequisicao.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRequisicao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRequisicao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRequisicao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRequisicao.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRequisicao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRequisicao.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRequisicao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRequisicao.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRequisicao.ForeColor = System.Drawing.Color.White
        Me.btnRequisicao.Image = My.Resources.Resources.compras__2
        Me.btnRequisicao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRequisicao.Location = New System.Drawing.Point(0, 116)
        Me.btnRequisicao.Name = "btnRequisicao"
        Me.btnRequisicao.Size = New System.Drawing.Size(223, 47)
        Me.btnRequisicao.TabIndex = 17
        Me.btnRequisicao.Text = "Requisição de Compras"
        Me.btnRequisicao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRequisicao, "Requisição de Compras")
        Me.btnRequisicao.UseVisualStyleBackColor = False
        'btnEntradaNF
        Me.btnEntradaNF.AutoSize = True
        Me.btnEntradaNF.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEntradaNF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEntradaNF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEntradaNF.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEntradaNF.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEntradaNF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEntradaNF.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnEntradaNF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntradaNF.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnEntradaNF.ForeColor = System.Drawing.Color.White
        Me.btnEntradaNF.Image = My.Resources.Resources.entrada32Branco
        Me.btnEntradaNF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEntradaNF.Location = New System.Drawing.Point(0, 59)
        Me.btnEntradaNF.Name = "btnEntradaNF"
        Me.btnEntradaNF.Size = New System.Drawing.Size(223, 47)
        Me.btnEntradaNF.TabIndex = 16
        Me.btnEntradaNF.Text = "Entrada de Notas Fiscais"
        Me.btnEntradaNF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEntradaNF, "Entrada de Notas Fiscais")
        Me.btnEntradaNF.UseVisualStyleBackColor = False
        'btnMDe
        Me.btnMDe.AutoSize = True
        Me.btnMDe.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMDe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnMDe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMDe.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMDe.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMDe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnMDe.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnMDe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMDe.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnMDe.ForeColor = System.Drawing.Color.White
        Me.btnMDe.Image = My.Resources.Resources.mdeBranco32
        Me.btnMDe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMDe.Location = New System.Drawing.Point(0, 1)
        Me.btnMDe.Name = "btnMDe"
        Me.btnMDe.Size = New System.Drawing.Size(223, 47)
        Me.btnMDe.TabIndex = 15
        Me.btnMDe.Text = "DF-e  / MD-e (Notas Fiscais)"
        Me.btnMDe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMDe, "DF-e / MD-e - Manifesto do Destinatário")
        Me.btnMDe.UseVisualStyleBackColor = False
        'btnLiberacao
        Me.btnLiberacao.AutoSize = True
        Me.btnLiberacao.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnLiberacao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnLiberacao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiberacao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnLiberacao.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnLiberacao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnLiberacao.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnLiberacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiberacao.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnLiberacao.ForeColor = System.Drawing.Color.White
        Me.btnLiberacao.Image = My.Resources.Resources.CadeadoBranco32
        Me.btnLiberacao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLiberacao.Location = New System.Drawing.Point(4, 3)
        Me.btnLiberacao.Name = "btnLiberacao"
        Me.btnLiberacao.Size = New System.Drawing.Size(213, 47)
        Me.btnLiberacao.TabIndex = 15
        Me.btnLiberacao.Text = "Liberação de V&endas"
        Me.btnLiberacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLiberacao, "Usado para Gerenciar liberações de Vendas no Sistema.")
        Me.btnLiberacao.UseVisualStyleBackColor = False
        'btnSeguranca
        Me.btnSeguranca.AutoSize = True
        Me.btnSeguranca.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSeguranca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSeguranca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSeguranca.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSeguranca.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSeguranca.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSeguranca.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnSeguranca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSeguranca.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnSeguranca.ForeColor = System.Drawing.Color.White
        Me.btnSeguranca.Image = My.Resources.Resources.SegurancaBranco32
        Me.btnSeguranca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeguranca.Location = New System.Drawing.Point(3, 552)
        Me.btnSeguranca.Name = "btnSeguranca"
        Me.btnSeguranca.Size = New System.Drawing.Size(213, 47)
        Me.btnSeguranca.TabIndex = 18
        Me.btnSeguranca.Text = "&Segurança"
        Me.btnSeguranca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSeguranca, "Tudo relacionado à segurança do Sistema")
        Me.btnSeguranca.UseVisualStyleBackColor = False
        'btnPDV
        Me.btnPDV.AutoSize = True
        Me.btnPDV.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPDV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDV.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPDV.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPDV.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPDV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDV.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPDV.ForeColor = System.Drawing.Color.White
        Me.btnPDV.Image = My.Resources.Resources.pdvBranco32
        Me.btnPDV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDV.Location = New System.Drawing.Point(3, 501)
        Me.btnPDV.Name = "btnPDV"
        Me.btnPDV.Size = New System.Drawing.Size(213, 47)
        Me.btnPDV.TabIndex = 9
        Me.btnPDV.Text = "&Ponto de Vendas"
        Me.btnPDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPDV, "Ponto de Vendas")
        Me.btnPDV.UseVisualStyleBackColor = False
        'btnConfiguracao
        Me.btnConfiguracao.AutoSize = True
        Me.btnConfiguracao.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnConfiguracao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfiguracao.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfiguracao.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnConfiguracao.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnConfiguracao.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnConfiguracao.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnConfiguracao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguracao.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnConfiguracao.ForeColor = System.Drawing.Color.White
        Me.btnConfiguracao.Image = My.Resources.Resources.configucacaoBranco32
        Me.btnConfiguracao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfiguracao.Location = New System.Drawing.Point(3, 452)
        Me.btnConfiguracao.Name = "btnConfiguracao"
        Me.btnConfiguracao.Size = New System.Drawing.Size(213, 47)
        Me.btnConfiguracao.TabIndex = 8
        Me.btnConfiguracao.Text = "Conf&igurações"
        Me.btnConfiguracao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnConfiguracao, "Configurações")
        Me.btnConfiguracao.UseVisualStyleBackColor = False
        'btnRelatorios
        Me.btnRelatorios.AutoSize = True
        Me.btnRelatorios.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelatorios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRelatorios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRelatorios.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRelatorios.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelatorios.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnRelatorios.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnRelatorios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRelatorios.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnRelatorios.ForeColor = System.Drawing.Color.White
        Me.btnRelatorios.Image = My.Resources.Resources.printerBranco32
        Me.btnRelatorios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRelatorios.Location = New System.Drawing.Point(3, 403)
        Me.btnRelatorios.Name = "btnRelatorios"
        Me.btnRelatorios.Size = New System.Drawing.Size(213, 47)
        Me.btnRelatorios.TabIndex = 7
        Me.btnRelatorios.Text = "Relató&rios"
        Me.btnRelatorios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRelatorios, "Relatórios")
        Me.btnRelatorios.UseVisualStyleBackColor = False
        'btnOrcamento
        Me.btnOrcamento.AutoSize = True
        Me.btnOrcamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnOrcamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOrcamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOrcamento.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnOrcamento.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnOrcamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnOrcamento.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnOrcamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrcamento.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnOrcamento.ForeColor = System.Drawing.Color.White
        Me.btnOrcamento.Image = My.Resources.Resources.cotacaoBranco32
        Me.btnOrcamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrcamento.Location = New System.Drawing.Point(3, 354)
        Me.btnOrcamento.Name = "btnOrcamento"
        Me.btnOrcamento.Size = New System.Drawing.Size(213, 47)
        Me.btnOrcamento.TabIndex = 6
        Me.btnOrcamento.Text = "&Orçamento / Proposta"
        Me.btnOrcamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnOrcamento, "Orçamentos")
        Me.btnOrcamento.UseVisualStyleBackColor = False
        'btnVendas
        Me.btnVendas.AutoSize = True
        Me.btnVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnVendas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnVendas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVendas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnVendas.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnVendas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnVendas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnVendas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVendas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnVendas.ForeColor = System.Drawing.Color.White
        Me.btnVendas.Image = My.Resources.Resources.vendasBranco32
        Me.btnVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVendas.Location = New System.Drawing.Point(3, 305)
        Me.btnVendas.Name = "btnVendas"
        Me.btnVendas.Size = New System.Drawing.Size(213, 47)
        Me.btnVendas.TabIndex = 5
        Me.btnVendas.Text = "Gestão de &Vendas "
        Me.btnVendas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnVendas, "Vendas")
        Me.btnVendas.UseVisualStyleBackColor = False
        'bntCompras
        Me.bntCompras.AutoSize = True
        Me.bntCompras.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bntCompras.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bntCompras.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bntCompras.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bntCompras.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.bntCompras.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.bntCompras.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.bntCompras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntCompras.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.bntCompras.ForeColor = System.Drawing.Color.White
        Me.bntCompras.Image = My.Resources.Resources.comprasBranco32
        Me.bntCompras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bntCompras.Location = New System.Drawing.Point(3, 256)
        Me.bntCompras.Name = "bntCompras"
        Me.bntCompras.Size = New System.Drawing.Size(213, 47)
        Me.bntCompras.TabIndex = 4
        Me.bntCompras.Text = "Gestão de C&ompras"
        Me.bntCompras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bntCompras, "Compras")
        Me.bntCompras.UseVisualStyleBackColor = False
        'btnEstoque
        Me.btnEstoque.AutoSize = True
        Me.btnEstoque.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEstoque.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEstoque.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEstoque.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnEstoque.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEstoque.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnEstoque.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnEstoque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEstoque.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnEstoque.ForeColor = System.Drawing.Color.White
        Me.btnEstoque.Image = My.Resources.Resources.EstoqueBranco32
        Me.btnEstoque.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEstoque.Location = New System.Drawing.Point(3, 207)
        Me.btnEstoque.Name = "btnEstoque"
        Me.btnEstoque.Size = New System.Drawing.Size(213, 47)
        Me.btnEstoque.TabIndex = 3
        Me.btnEstoque.Text = "Gestão de &Estoque"
        Me.btnEstoque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnEstoque, "Estoque")
        Me.btnEstoque.UseVisualStyleBackColor = False
        'btnFaturamento
        Me.btnFaturamento.AutoSize = True
        Me.btnFaturamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFaturamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFaturamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaturamento.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFaturamento.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFaturamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFaturamento.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnFaturamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFaturamento.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnFaturamento.ForeColor = System.Drawing.Color.White
        Me.btnFaturamento.Image = My.Resources.Resources.faturamentoBranco32
        Me.btnFaturamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFaturamento.Location = New System.Drawing.Point(3, 158)
        Me.btnFaturamento.Name = "btnFaturamento"
        Me.btnFaturamento.Size = New System.Drawing.Size(213, 47)
        Me.btnFaturamento.TabIndex = 2
        Me.btnFaturamento.Text = "      Fatura / Nota F&iscal"
        Me.btnFaturamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFaturamento, "Faturamento / Notas Fiscais")
        Me.btnFaturamento.UseVisualStyleBackColor = False
        'btnFinanceiro
        Me.btnFinanceiro.AutoSize = True
        Me.btnFinanceiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFinanceiro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFinanceiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinanceiro.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFinanceiro.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFinanceiro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFinanceiro.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnFinanceiro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinanceiro.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnFinanceiro.ForeColor = System.Drawing.Color.White
        Me.btnFinanceiro.Image = My.Resources.Resources.financeiroBranco32
        Me.btnFinanceiro.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFinanceiro.Location = New System.Drawing.Point(3, 109)
        Me.btnFinanceiro.Name = "btnFinanceiro"
        Me.btnFinanceiro.Size = New System.Drawing.Size(213, 47)
        Me.btnFinanceiro.TabIndex = 1
        Me.btnFinanceiro.Text = "Controle &Financeiro"
        Me.btnFinanceiro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFinanceiro, "Financeiro")
        Me.btnFinanceiro.UseVisualStyleBackColor = False
        'btnCadastros
        Me.btnCadastros.AutoSize = True
        Me.btnCadastros.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCadastros.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCadastros.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCadastros.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCadastros.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCadastros.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCadastros.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCadastros.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCadastros.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCadastros.ForeColor = System.Drawing.Color.White
        Me.btnCadastros.Image = My.Resources.Resources.pessoasBranco32
        Me.btnCadastros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCadastros.Location = New System.Drawing.Point(3, 60)
        Me.btnCadastros.Name = "btnCadastros"
        Me.btnCadastros.Size = New System.Drawing.Size(213, 47)
        Me.btnCadastros.TabIndex = 0
        Me.btnCadastros.Text = "&Cadastros"
        Me.btnCadastros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCadastros, "Cadastros")
        Me.btnCadastros.UseVisualStyleBackColor = False
        'picCheckUser
        Me.picCheckUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCheckUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCheckUser.Image = My.Resources.Resources.user_red_delete__1_
        Me.picCheckUser.Location = New System.Drawing.Point(976, 5)
        Me.picCheckUser.Name = "picCheckUser"
        Me.picCheckUser.Size = New System.Drawing.Size(26, 19)
        Me.picCheckUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCheckUser.TabIndex = 22
        Me.picCheckUser.TabStop = False
        Me.picCheckUser.Tag = "N"
        Me.ToolTip1.SetToolTip(Me.picCheckUser, "Indicador de Verificação Remota do Usuário.")
        Me.picCheckUser.Visible = False
        'pcChaveRemota
        Me.pcChaveRemota.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pcChaveRemota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcChaveRemota.Image = My.Resources.Resources.cinza_check
        Me.pcChaveRemota.Location = New System.Drawing.Point(976, 5)
        Me.pcChaveRemota.Name = "pcChaveRemota"
        Me.pcChaveRemota.Size = New System.Drawing.Size(26, 19)
        Me.pcChaveRemota.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pcChaveRemota.TabIndex = 21
        Me.pcChaveRemota.TabStop = False
        Me.pcChaveRemota.Tag = "N"
        Me.ToolTip1.SetToolTip(Me.pcChaveRemota, "Indica situação da Chave de Registro Remota")
        'picChaveLocal
        Me.picChaveLocal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picChaveLocal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picChaveLocal.Image = My.Resources.Resources.cinza_check
        Me.picChaveLocal.Location = New System.Drawing.Point(944, 5)
        Me.picChaveLocal.Name = "picChaveLocal"
        Me.picChaveLocal.Size = New System.Drawing.Size(26, 19)
        Me.picChaveLocal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChaveLocal.TabIndex = 20
        Me.picChaveLocal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picChaveLocal, "Indica situação da chave de registro Local")
        'picStatus
        Me.picStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStatus.Image = My.Resources.Resources.offline_radio_icon_39411_ConvertImage
        Me.picStatus.Location = New System.Drawing.Point(1008, 5)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(26, 19)
        Me.picStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStatus.TabIndex = 17
        Me.picStatus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picStatus, "Indicador de Conexão com Internet")
        'PictureBox7
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(261, 59)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 22
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Clique para visitar nosso Site.")
        'PictureBox3
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.logout32branco
        Me.PictureBox3.Location = New System.Drawing.Point(895, 10)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(43, 39)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Desconectar do Usuário Logado")
        Me.PictureBox3.Visible = False
        'Button45
        Me.Button45.AutoSize = True
        Me.Button45.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button45.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button45.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button45.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button45.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button45.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button45.ForeColor = System.Drawing.Color.White
        Me.Button45.Image = My.Resources.Resources.meuveiculo32branco
        Me.Button45.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button45.Location = New System.Drawing.Point(3, 675)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(213, 47)
        Me.Button45.TabIndex = 30
        Me.Button45.Text = "Meu Veículo"
        Me.Button45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button45, "Folha de Pagamento")
        Me.Button45.UseVisualStyleBackColor = False
        'btnFolha
        Me.btnFolha.AutoSize = True
        Me.btnFolha.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFolha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFolha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFolha.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFolha.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFolha.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFolha.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnFolha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFolha.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnFolha.ForeColor = System.Drawing.Color.White
        Me.btnFolha.Image = My.Resources.Resources.folha32Branco
        Me.btnFolha.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolha.Location = New System.Drawing.Point(3, 627)
        Me.btnFolha.Name = "btnFolha"
        Me.btnFolha.Size = New System.Drawing.Size(213, 47)
        Me.btnFolha.TabIndex = 29
        Me.btnFolha.Text = "Folha de Pagamento"
        Me.btnFolha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFolha, "Folha de Pagamento")
        Me.btnFolha.UseVisualStyleBackColor = False
        'Button31
        Me.Button31.AutoSize = True
        Me.Button31.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button31.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button31.ForeColor = System.Drawing.Color.White
        Me.Button31.Image = My.Resources.Resources.servicosBranco32
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button31.Location = New System.Drawing.Point(3, 581)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(213, 47)
        Me.Button31.TabIndex = 28
        Me.Button31.Text = "Cadastro de Serviços"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button31, "Cadastro de Serviços")
        Me.Button31.UseVisualStyleBackColor = False
        'btnCadCheques
        Me.btnCadCheques.AutoSize = True
        Me.btnCadCheques.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCadCheques.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCadCheques.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCadCheques.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCadCheques.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCadCheques.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCadCheques.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCadCheques.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCadCheques.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCadCheques.ForeColor = System.Drawing.Color.White
        Me.btnCadCheques.Image = My.Resources.Resources.chequeBranco32
        Me.btnCadCheques.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCadCheques.Location = New System.Drawing.Point(3, 528)
        Me.btnCadCheques.Name = "btnCadCheques"
        Me.btnCadCheques.Size = New System.Drawing.Size(213, 47)
        Me.btnCadCheques.TabIndex = 27
        Me.btnCadCheques.Text = "Cadastro de Cheques" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " de Terceiros"
        Me.btnCadCheques.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCadCheques, "Cadastro de Folhas de Cheques")
        Me.btnCadCheques.UseVisualStyleBackColor = False
        'btnBancos
        Me.btnBancos.AutoSize = True
        Me.btnBancos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBancos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBancos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBancos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBancos.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBancos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnBancos.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnBancos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBancos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnBancos.ForeColor = System.Drawing.Color.White
        Me.btnBancos.Image = My.Resources.Resources.bancos32Branco
        Me.btnBancos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBancos.Location = New System.Drawing.Point(2, 474)
        Me.btnBancos.Name = "btnBancos"
        Me.btnBancos.Size = New System.Drawing.Size(213, 47)
        Me.btnBancos.TabIndex = 26
        Me.btnBancos.Text = "Cadastro de Bancos"
        Me.btnBancos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnBancos, "Cadastro de Bancos")
        Me.btnBancos.UseVisualStyleBackColor = False
        'btnProdutos
        Me.btnProdutos.AutoSize = True
        Me.btnProdutos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnProdutos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnProdutos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdutos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnProdutos.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnProdutos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnProdutos.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnProdutos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProdutos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnProdutos.ForeColor = System.Drawing.Color.White
        Me.btnProdutos.Image = My.Resources.Resources.produtoBranco32
        Me.btnProdutos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProdutos.Location = New System.Drawing.Point(2, 421)
        Me.btnProdutos.Name = "btnProdutos"
        Me.btnProdutos.Size = New System.Drawing.Size(213, 47)
        Me.btnProdutos.TabIndex = 25
        Me.btnProdutos.Text = "Cadastro de Produtos"
        Me.btnProdutos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnProdutos, "Cadastro de Produtos")
        Me.btnProdutos.UseVisualStyleBackColor = False
        'btnPlanoDeContasGerencial
        Me.btnPlanoDeContasGerencial.AutoSize = True
        Me.btnPlanoDeContasGerencial.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPlanoDeContasGerencial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPlanoDeContasGerencial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlanoDeContasGerencial.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPlanoDeContasGerencial.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPlanoDeContasGerencial.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnPlanoDeContasGerencial.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnPlanoDeContasGerencial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlanoDeContasGerencial.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnPlanoDeContasGerencial.ForeColor = System.Drawing.Color.White
        Me.btnPlanoDeContasGerencial.Image = My.Resources.Resources.planoDeContasGerencialBranco32
        Me.btnPlanoDeContasGerencial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlanoDeContasGerencial.Location = New System.Drawing.Point(2, 368)
        Me.btnPlanoDeContasGerencial.Name = "btnPlanoDeContasGerencial"
        Me.btnPlanoDeContasGerencial.Size = New System.Drawing.Size(213, 47)
        Me.btnPlanoDeContasGerencial.TabIndex = 23
        Me.btnPlanoDeContasGerencial.Text = "Plano de Contas Gerencial"
        Me.btnPlanoDeContasGerencial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPlanoDeContasGerencial, "Cadastro de Plano de Contas Gerencial")
        Me.btnPlanoDeContasGerencial.UseVisualStyleBackColor = False
        'btnST
        Me.btnST.AutoSize = True
        Me.btnST.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnST.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnST.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnST.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnST.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnST.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnST.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnST.ForeColor = System.Drawing.Color.White
        Me.btnST.Image = My.Resources.Resources.situacaoTributariaBranco34
        Me.btnST.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnST.Location = New System.Drawing.Point(2, 315)
        Me.btnST.Name = "btnST"
        Me.btnST.Size = New System.Drawing.Size(213, 47)
        Me.btnST.TabIndex = 22
        Me.btnST.Text = "Situação Tributária"
        Me.btnST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnST, "Manutenção de Situações Tributárias")
        Me.btnST.UseVisualStyleBackColor = False
        'Button5
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button5.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = My.Resources.Resources.pessoaBranco32
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(2, 262)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(213, 47)
        Me.Button5.TabIndex = 21
        Me.Button5.Text = "Cadastrar Pessoas"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Cadastros de Pessoas ( Clientes / Fornecedores e Funcionários )")
        Me.Button5.UseVisualStyleBackColor = False
        'btnCOI
        Me.btnCOI.AutoSize = True
        Me.btnCOI.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCOI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCOI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCOI.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCOI.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCOI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCOI.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCOI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCOI.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCOI.ForeColor = System.Drawing.Color.White
        Me.btnCOI.Image = My.Resources.Resources.coi32b
        Me.btnCOI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCOI.Location = New System.Drawing.Point(2, 209)
        Me.btnCOI.Name = "btnCOI"
        Me.btnCOI.Size = New System.Drawing.Size(213, 47)
        Me.btnCOI.TabIndex = 20
        Me.btnCOI.Text = "Operações Internas"
        Me.btnCOI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCOI, "Cadastros de Operações internas do Sistema")
        Me.btnCOI.UseVisualStyleBackColor = False
        'btnVeiculoCliente
        Me.btnVeiculoCliente.AutoSize = True
        Me.btnVeiculoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnVeiculoCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnVeiculoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVeiculoCliente.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnVeiculoCliente.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnVeiculoCliente.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnVeiculoCliente.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnVeiculoCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVeiculoCliente.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnVeiculoCliente.ForeColor = System.Drawing.Color.White
        Me.btnVeiculoCliente.Image = My.Resources.Resources.VeiculoCliente32Branco
        Me.btnVeiculoCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVeiculoCliente.Location = New System.Drawing.Point(2, 156)
        Me.btnVeiculoCliente.Name = "btnVeiculoCliente"
        Me.btnVeiculoCliente.Size = New System.Drawing.Size(213, 47)
        Me.btnVeiculoCliente.TabIndex = 19
        Me.btnVeiculoCliente.Text = "Veículo(s) / Bem(s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clientes"
        Me.btnVeiculoCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnVeiculoCliente, "Cadastros de Veículos de Clientes")
        Me.btnVeiculoCliente.UseVisualStyleBackColor = False
        'btnLocalFazenda
        Me.btnLocalFazenda.AutoSize = True
        Me.btnLocalFazenda.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnLocalFazenda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnLocalFazenda.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLocalFazenda.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnLocalFazenda.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnLocalFazenda.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnLocalFazenda.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnLocalFazenda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocalFazenda.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnLocalFazenda.ForeColor = System.Drawing.Color.White
        Me.btnLocalFazenda.Image = My.Resources.Resources.local32branco
        Me.btnLocalFazenda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLocalFazenda.Location = New System.Drawing.Point(2, 109)
        Me.btnLocalFazenda.Name = "btnLocalFazenda"
        Me.btnLocalFazenda.Size = New System.Drawing.Size(213, 47)
        Me.btnLocalFazenda.TabIndex = 18
        Me.btnLocalFazenda.Text = "Local / Fazenda Cliente"
        Me.btnLocalFazenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnLocalFazenda, "Cadastros de Fazendas / Locais de Clientes")
        Me.btnLocalFazenda.UseVisualStyleBackColor = False
        'btnFormaDeParcelamento
        Me.btnFormaDeParcelamento.AutoSize = True
        Me.btnFormaDeParcelamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFormaDeParcelamento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnFormaDeParcelamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFormaDeParcelamento.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnFormaDeParcelamento.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFormaDeParcelamento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnFormaDeParcelamento.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnFormaDeParcelamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFormaDeParcelamento.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnFormaDeParcelamento.ForeColor = System.Drawing.Color.White
        Me.btnFormaDeParcelamento.Image = My.Resources.Resources.formadepagamento32b
        Me.btnFormaDeParcelamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFormaDeParcelamento.Location = New System.Drawing.Point(2, 56)
        Me.btnFormaDeParcelamento.Name = "btnFormaDeParcelamento"
        Me.btnFormaDeParcelamento.Size = New System.Drawing.Size(213, 47)
        Me.btnFormaDeParcelamento.TabIndex = 16
        Me.btnFormaDeParcelamento.Text = "Formas de Parcelamento"
        Me.btnFormaDeParcelamento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnFormaDeParcelamento, "Cadastros de Formas de Parcelamento")
        Me.btnFormaDeParcelamento.UseVisualStyleBackColor = False
        'btnCentrodeCustos
        Me.btnCentrodeCustos.AutoSize = True
        Me.btnCentrodeCustos.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCentrodeCustos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCentrodeCustos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentrodeCustos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCentrodeCustos.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCentrodeCustos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnCentrodeCustos.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnCentrodeCustos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentrodeCustos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnCentrodeCustos.ForeColor = System.Drawing.Color.White
        Me.btnCentrodeCustos.Image = My.Resources.Resources.centrodeCustosBranco32
        Me.btnCentrodeCustos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCentrodeCustos.Location = New System.Drawing.Point(3, 3)
        Me.btnCentrodeCustos.Name = "btnCentrodeCustos"
        Me.btnCentrodeCustos.Size = New System.Drawing.Size(213, 47)
        Me.btnCentrodeCustos.TabIndex = 15
        Me.btnCentrodeCustos.Text = "Centro de Custos"
        Me.btnCentrodeCustos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub
End Class
