Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.btnGerencial1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGerencial1.Location = New System.Drawing.Point(5, 3)
        Me.btnGerencial1.Name = "btnGerencial1"
        Me.btnGerencial1.Size = New System.Drawing.Size(212, 53)
        Me.btnGerencial1.TabIndex = 18
        Me.btnGerencial1.Text = "Relatório Gerencial"
        Me.btnGerencial1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGerencial1, "Impresão Analítica do Plano de Contas Gerencial do Sistema")
        Me.btnGerencial1.UseVisualStyleBackColor = False
        '
        'Button51
        '
        Me.Button51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button51.AutoSize = True
        Me.Button51.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Button51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button51.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button51.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button51.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button51.ForeColor = System.Drawing.Color.White
        Me.Button51.Image = My.Resources.Resources.produtoBranco32
        Me.Button51.Location = New System.Drawing.Point(3, 171)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(38, 39)
        Me.Button51.TabIndex = 78204
        Me.Button51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button51, "Cadastro de Produtos")
        Me.Button51.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button48.AutoSize = True
        Me.Button48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button48.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button48.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button48.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button48.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button48.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button48.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button48.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button48.ForeColor = System.Drawing.Color.White
        Me.Button48.Image = My.Resources.Resources.sharp_fence_white_18dp
        Me.Button48.Location = New System.Drawing.Point(91, 3)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(38, 36)
        Me.Button48.TabIndex = 78203
        Me.Button48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button48, "Controle Talhão")
        Me.Button48.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button44.AutoSize = True
        Me.Button44.BackColor = System.Drawing.Color.LawnGreen
        Me.Button44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button44.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button44.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button44.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button44.ForeColor = System.Drawing.Color.White
        Me.Button44.Image = My.Resources.Resources.iconfinder_packing_49602
        Me.Button44.Location = New System.Drawing.Point(91, 129)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(38, 36)
        Me.Button44.TabIndex = 78203
        Me.Button44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button44, "Cadastro de Produtos apenas para pesquisa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Este módulo é um módulo externo" &
        " ao sistema. e poderá ficar aberto para consultas")
        Me.Button44.UseVisualStyleBackColor = False
        '
        'btnSenso
        '
        Me.btnSenso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSenso.AutoSize = True
        Me.btnSenso.BackColor = System.Drawing.Color.White
        Me.btnSenso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSenso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSenso.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSenso.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSenso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnSenso.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnSenso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSenso.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnSenso.ForeColor = System.Drawing.Color.White
        Me.btnSenso.Image = My.Resources.Resources._46791_dashboard_icon__1_
        Me.btnSenso.Location = New System.Drawing.Point(135, 171)
        Me.btnSenso.Name = "btnSenso"
        Me.btnSenso.Size = New System.Drawing.Size(40, 39)
        Me.btnSenso.TabIndex = 78201
        Me.btnSenso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSenso, "Senso")
        Me.btnSenso.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button26.AutoSize = True
        Me.Button26.BackColor = System.Drawing.Color.Green
        Me.Button26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button26.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button26.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button26.ForeColor = System.Drawing.Color.White
        Me.Button26.Image = My.Resources.Resources.ContasAReceberBranco32
        Me.Button26.Location = New System.Drawing.Point(91, 171)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(38, 39)
        Me.Button26.TabIndex = 26
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button26, "Menu de Contas a Receber e Contas Recebidas")
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button28.AutoSize = True
        Me.Button28.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button28.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button28.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button28.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button28.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button28.ForeColor = System.Drawing.Color.White
        Me.Button28.Image = My.Resources.Resources.pessoaBranco32
        Me.Button28.Location = New System.Drawing.Point(47, 171)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(38, 39)
        Me.Button28.TabIndex = 27
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button28, "Cadastros de Pessoas ( Clientes / Fornecedores e Funcionários )")
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button20.AutoSize = True
        Me.Button20.BackColor = System.Drawing.Color.Sienna
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button20.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button20.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button20.ForeColor = System.Drawing.Color.White
        Me.Button20.Image = My.Resources.Resources.pedidodeVendas32Branco
        Me.Button20.Location = New System.Drawing.Point(3, 3)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(38, 36)
        Me.Button20.TabIndex = 17
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button20, "Pedido de Vendas")
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button21.AutoSize = True
        Me.Button21.BackColor = System.Drawing.Color.Brown
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button21.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button21.ForeColor = System.Drawing.Color.White
        Me.Button21.Image = My.Resources.Resources.NotaFiscalBranco32
        Me.Button21.Location = New System.Drawing.Point(47, 3)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(38, 36)
        Me.Button21.TabIndex = 19
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button21, "Emissão de Nota Fiscal")
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button27.AutoSize = True
        Me.Button27.BackColor = System.Drawing.Color.Green
        Me.Button27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button27.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button27.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button27.ForeColor = System.Drawing.Color.White
        Me.Button27.Image = My.Resources.Resources.contasaPagar32Branco
        Me.Button27.Location = New System.Drawing.Point(47, 129)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(38, 36)
        Me.Button27.TabIndex = 25
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button27, "Gerenciador de Contas a Pagar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aqui você poderá lançar novas contas e baixa" &
        "r contas existentes.")
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button19.AutoSize = True
        Me.Button19.BackColor = System.Drawing.Color.Sienna
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button19.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button19.ForeColor = System.Drawing.Color.White
        Me.Button19.Image = My.Resources.Resources.orcamento32Branco
        Me.Button19.Location = New System.Drawing.Point(3, 45)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(38, 36)
        Me.Button19.TabIndex = 18
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button19, "Orçamento / Proposta")
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button25.AutoSize = True
        Me.Button25.BackColor = System.Drawing.Color.Green
        Me.Button25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button25.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button25.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button25.ForeColor = System.Drawing.Color.White
        Me.Button25.Image = My.Resources.Resources.fluxoFinanceiro32Branco
        Me.Button25.Location = New System.Drawing.Point(3, 129)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(38, 36)
        Me.Button25.TabIndex = 24
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button25, "Gerenciar e Consolidar informações de Recebimentos e Pagamentos")
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button22.AutoSize = True
        Me.Button22.BackColor = System.Drawing.Color.Brown
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button22.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button22.ForeColor = System.Drawing.Color.White
        Me.Button22.Image = My.Resources.Resources.pdvBranco32
        Me.Button22.Location = New System.Drawing.Point(47, 45)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(38, 36)
        Me.Button22.TabIndex = 21
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button22, "Ponto de Vendas")
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button24.AutoSize = True
        Me.Button24.BackColor = System.Drawing.Color.Brown
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button24.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button24.ForeColor = System.Drawing.Color.White
        Me.Button24.Image = My.Resources.Resources.CteBranco322
        Me.Button24.Location = New System.Drawing.Point(47, 87)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(38, 36)
        Me.Button24.TabIndex = 23
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button24, "CT-e - Emissão de Conhecimento de Transportes Eletrônicos")
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button23.AutoSize = True
        Me.Button23.BackColor = System.Drawing.Color.Sienna
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button23.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button23.ForeColor = System.Drawing.Color.White
        Me.Button23.Image = My.Resources.Resources.pdv_nao_fiscal_32_branco
        Me.Button23.Location = New System.Drawing.Point(3, 87)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(38, 36)
        Me.Button23.TabIndex = 22
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button23, "Ponto de Vendas (Não Fiscal)")
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button42.AutoSize = True
        Me.Button42.BackColor = System.Drawing.Color.DarkOrange
        Me.Button42.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button42.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.Button42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.Button42.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button42.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.Button42.ForeColor = System.Drawing.Color.White
        Me.Button42.Image = CType(resources.GetObject("Button42.Image"), System.Drawing.Image)
        Me.Button42.Location = New System.Drawing.Point(91, 45)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(38, 36)
        Me.Button42.TabIndex = 78203
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button42, "Orcem de Serviços")
        Me.Button42.UseVisualStyleBackColor = False
        '
        'btnAnversariantes
        '
        Me.btnAnversariantes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnAnversariantes.AutoSize = True
        Me.btnAnversariantes.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAnversariantes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAnversariantes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnversariantes.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnAnversariantes.FlatAppearance.CheckedBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAnversariantes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MidnightBlue
        Me.btnAnversariantes.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.btnAnversariantes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnversariantes.Font = New System.Drawing.Font("Segoe UI Semibold", 9.25!)
        Me.btnAnversariantes.ForeColor = System.Drawing.Color.White
        Me.btnAnversariantes.Image = My.Resources.Resources.aniversario32Branco
        Me.btnAnversariantes.Location = New System.Drawing.Point(91, 87)
        Me.btnAnversariantes.Name = "btnAnversariantes"
        Me.btnAnversariantes.Size = New System.Drawing.Size(38, 36)
        Me.btnAnversariantes.TabIndex = 78201
        Me.btnAnversariantes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAnversariantes, "Aniversariantes do DIA.")
        Me.btnAnversariantes.UseVisualStyleBackColor = False
        '
        'picLogoEmpresa
        '
        Me.picLogoEmpresa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoEmpresa.Location = New System.Drawing.Point(68, 62)
        Me.picLogoEmpresa.Name = "picLogoEmpresa"
        Me.picLogoEmpresa.Size = New System.Drawing.Size(171, 82)
        Me.picLogoEmpresa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogoEmpresa.TabIndex = 78203
        Me.picLogoEmpresa.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picLogoEmpresa, "Clique nesta Imagem para abrir um Ticket de Suporte ao Sistema.")
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 2000
        '
        'lblValidadeCertificado
        '
        Me.lblValidadeCertificado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValidadeCertificado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblValidadeCertificado.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblValidadeCertificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidadeCertificado.Location = New System.Drawing.Point(736, 739)
        Me.lblValidadeCertificado.Name = "lblValidadeCertificado"
        Me.lblValidadeCertificado.Size = New System.Drawing.Size(302, 18)
        Me.lblValidadeCertificado.TabIndex = 43
        Me.lblValidadeCertificado.Text = "Certificado Digital Válido até : 29/07/2017 14:44:12"
        Me.lblValidadeCertificado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvisoAtualizacao
        '
        Me.lblAvisoAtualizacao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAvisoAtualizacao.BackColor = System.Drawing.Color.Red
        Me.lblAvisoAtualizacao.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblAvisoAtualizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvisoAtualizacao.ForeColor = System.Drawing.Color.White
        Me.lblAvisoAtualizacao.Location = New System.Drawing.Point(657, 720)
        Me.lblAvisoAtualizacao.Name = "lblAvisoAtualizacao"
        Me.lblAvisoAtualizacao.Size = New System.Drawing.Size(381, 18)
        Me.lblAvisoAtualizacao.TabIndex = 46
        Me.lblAvisoAtualizacao.Tag = "n"
        Me.lblAvisoAtualizacao.Text = "O Solar será finalizado para ser atualizado em : "
        Me.lblAvisoAtualizacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmAlertaUsuario
        '
        Me.tmAlertaUsuario.Interval = 1000
        '
        'BkVerSeAtualizadorTaAtivo
        '
        Me.BkVerSeAtualizadorTaAtivo.WorkerReportsProgress = True
        Me.BkVerSeAtualizadorTaAtivo.WorkerSupportsCancellation = True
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
        Me.btnEntrar.Location = New System.Drawing.Point(415, 246)
        Me.btnEntrar.Name = "btnEntrar"
        Me.btnEntrar.Size = New System.Drawing.Size(107, 27)
        Me.btnEntrar.TabIndex = 3
        Me.btnEntrar.Text = "&Entrar"
        Me.btnEntrar.UseVisualStyleBackColor = False
        '
        'pnLoguin
        '
        Me.pnLoguin.Controls.Add(Me.Label22)
        Me.pnLoguin.Controls.Add(Me.Label21)
        Me.pnLoguin.Controls.Add(Me.Label46)
        Me.pnLoguin.Controls.Add(Me.btnEntrar)
        Me.pnLoguin.Controls.Add(Me.btnSair)
        Me.pnLoguin.Controls.Add(Me.bntTrocar)
        Me.pnLoguin.Controls.Add(Me.lblSenhaExpira)
        Me.pnLoguin.Controls.Add(Me.pictureBox2)
        Me.pnLoguin.Controls.Add(Me.picAtualizar)
        Me.pnLoguin.Controls.Add(Me.picAdicionarConexao)
        Me.pnLoguin.Controls.Add(Me.pictureBox1)
        Me.pnLoguin.Controls.Add(Me.txtSenha)
        Me.pnLoguin.Controls.Add(Me.metroLabel3)
        Me.pnLoguin.Controls.Add(Me.txtNomeUsuario)
        Me.pnLoguin.Controls.Add(Me.metroLabel2)
        Me.pnLoguin.Controls.Add(Me.cboConexoes)
        Me.pnLoguin.Controls.Add(Me.metroLabel1)
        Me.pnLoguin.Controls.Add(Me.Label18)
        Me.pnLoguin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.pnLoguin.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.25!)
        Me.pnLoguin.Location = New System.Drawing.Point(1100, 100)
        Me.pnLoguin.Margin = New System.Windows.Forms.Padding(1)
        Me.pnLoguin.Name = "pnLoguin"
        Me.pnLoguin.Size = New System.Drawing.Size(681, 301)
        Me.pnLoguin.TabIndex = 18
        Me.pnLoguin.TabStop = False
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label46.Location = New System.Drawing.Point(6, 17)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(149, 21)
        Me.Label46.TabIndex = 78108
        Me.Label46.Text = "Acesso ao Sistema"
        '
        'btnSair
        '
        Me.btnSair.BackColor = System.Drawing.Color.LightGray
        Me.btnSair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSair.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.btnSair.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSair.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnSair.Location = New System.Drawing.Point(528, 246)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(107, 27)
        Me.btnSair.TabIndex = 4
        Me.btnSair.Text = "&Sair"
        Me.btnSair.UseVisualStyleBackColor = False
        '
        'bntTrocar
        '
        Me.bntTrocar.BackColor = System.Drawing.Color.LightGray
        Me.bntTrocar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bntTrocar.FlatAppearance.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.bntTrocar.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bntTrocar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bntTrocar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.bntTrocar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntTrocar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.bntTrocar.Location = New System.Drawing.Point(528, 213)
        Me.bntTrocar.Name = "bntTrocar"
        Me.bntTrocar.Size = New System.Drawing.Size(107, 27)
        Me.bntTrocar.TabIndex = 5
        Me.bntTrocar.Text = "&Trocar Senha"
        Me.bntTrocar.UseVisualStyleBackColor = False
        '
        'lblSenhaExpira
        '
        Me.lblSenhaExpira.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblSenhaExpira.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSenhaExpira.Location = New System.Drawing.Point(44, 242)
        Me.lblSenhaExpira.Name = "lblSenhaExpira"
        Me.lblSenhaExpira.Size = New System.Drawing.Size(318, 50)
        Me.lblSenhaExpira.TabIndex = 36
        '
        'pictureBox2
        '
        Me.pictureBox2.Image = My.Resources.Resources.logo_jpeg
        Me.pictureBox2.Location = New System.Drawing.Point(426, 36)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(209, 54)
        Me.pictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox2.TabIndex = 32
        Me.pictureBox2.TabStop = False
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = My.Resources.Resources.acessoSistema128
        Me.pictureBox1.Location = New System.Drawing.Point(45, 139)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(100, 101)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox1.TabIndex = 29
        Me.pictureBox1.TabStop = False
        '
        'txtSenha
        '
        Me.txtSenha.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtSenha.ArrowPersonalized = False
        Me.txtSenha.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Flat
        Me.txtSenha.BackColor = System.Drawing.SystemColors.Window
        Me.txtSenha.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtSenha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSenha.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtSenha.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtSenha.Location = New System.Drawing.Point(160, 213)
        Me.txtSenha.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NÃO
        Me.txtSenha.MEUDecimais = 2
        Me.txtSenha.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtSenha.MEULostFocusColor = System.Drawing.Color.White
        Me.txtSenha.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NÃO
        Me.txtSenha.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtSenha.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtSenha.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PassaFoco = Me.btnEntrar
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(362, 27)
        Me.txtSenha.SizeHeight = 25
        Me.txtSenha.TabIndex = 2
        Me.txtSenha.UF = Nothing
        Me.txtSenha.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSenha.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMarkisOn
        Me.txtSenha.WaterMarkText = "Senha"
        '
        'metroLabel3
        '
        Me.metroLabel3.AutoSize = True
        Me.metroLabel3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.metroLabel3.ForeColor = System.Drawing.Color.Navy
        Me.metroLabel3.Location = New System.Drawing.Point(147, 191)
        Me.metroLabel3.Name = "metroLabel3"
        Me.metroLabel3.Size = New System.Drawing.Size(125, 20)
        Me.metroLabel3.TabIndex = 26
        Me.metroLabel3.Text = "Senha do Usuário"
        '
        'txtNomeUsuario
        '
        Me.txtNomeUsuario.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.txtNomeUsuario.ArrowPersonalized = False
        Me.txtNomeUsuario.ArrowStyle = Solar.Core.SolarTextBox_.enumArrowStyle.Flat
        Me.txtNomeUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.txtNomeUsuario.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNomeUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomeUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeUsuario.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtNomeUsuario.FontSize = Solar.Core.SolarTextBox_.MetroTextBoxSize.Medium
        Me.txtNomeUsuario.Location = New System.Drawing.Point(160, 161)
        Me.txtNomeUsuario.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NÃO
        Me.txtNomeUsuario.MEUDecimais = 2
        Me.txtNomeUsuario.MEUFocusColor = System.Drawing.Color.Gold
        Me.txtNomeUsuario.MEULostFocusColor = System.Drawing.Color.White
        Me.txtNomeUsuario.MEUObrigatorio = Solar.Core.SolarTextBox_.Obrigatorio.NÃO
        Me.txtNomeUsuario.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.txtNomeUsuario.MEUPercentagem = Solar.Core.SolarTextBox_.SimNao2.Não
        Me.txtNomeUsuario.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.Nenhum
        Me.txtNomeUsuario.Name = "txtNomeUsuario"
        Me.txtNomeUsuario.PassaFoco = Me.txtSenha
        Me.txtNomeUsuario.Size = New System.Drawing.Size(475, 27)
        Me.txtNomeUsuario.SizeHeight = 25
        Me.txtNomeUsuario.TabIndex = 0
        Me.txtNomeUsuario.UF = Nothing
        Me.txtNomeUsuario.WaterMarkColor = System.Drawing.Color.Silver
        Me.txtNomeUsuario.WaterMarkOption = Solar.Core.SolarTextBox_.WaterMarkOP.WaterMarkisOn
        Me.txtNomeUsuario.WaterMarkText = "Usuário"
        '
        'metroLabel2
        '
        Me.metroLabel2.AutoSize = True
        Me.metroLabel2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.metroLabel2.ForeColor = System.Drawing.Color.Navy
        Me.metroLabel2.Location = New System.Drawing.Point(147, 139)
        Me.metroLabel2.Name = "metroLabel2"
        Me.metroLabel2.Size = New System.Drawing.Size(126, 20)
        Me.metroLabel2.TabIndex = 27
        Me.metroLabel2.Text = "Nome do Usuário"
        '
        'cboConexoes
        '
        Me.cboConexoes.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.cboConexoes.ArrowPersonalized = False
        Me.cboConexoes.ArrowStyle = Solar.Core.SolarComboBox_.enumArrowStyle.Flat
        Me.cboConexoes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cboConexoes.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.cboConexoes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConexoes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cboConexoes.FontSize = Solar.Core.SolarComboBox_.MetroTextBoxSize.Small
        Me.cboConexoes.FormattingEnabled = True
        Me.cboConexoes.HighlightColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboConexoes.ItemHeight = 17
        Me.cboConexoes.Location = New System.Drawing.Point(45, 96)
        Me.cboConexoes.MEUBloqueiaDigitacao = Solar.Core.SolarComboBox_.BloqueiaDigitacao.NÃO
        Me.cboConexoes.MEUFocusColor = System.Drawing.Color.Gold
        Me.cboConexoes.MEULostFocusColor = System.Drawing.Color.White
        Me.cboConexoes.MEUPassaFoco = Solar.Core.SimNao.Não
        Me.cboConexoes.MEUWatermark = "Opcional"
        Me.cboConexoes.Name = "cboConexoes"
        Me.cboConexoes.PassaFoco = Me.txtNomeUsuario
        Me.cboConexoes.Size = New System.Drawing.Size(504, 25)
        Me.cboConexoes.SizeHeight = 25
        Me.cboConexoes.TabIndex = 0
        Me.cboConexoes.WaterMarkColor = System.Drawing.Color.Silver
        Me.cboConexoes.WaterMarkOption = Solar.Core.SolarComboBox_.WaterMarkOP.WaterMark
        Me.cboConexoes.WaterMarkText = "Opcional"
        '
        'metroLabel1
        '
        Me.metroLabel1.AutoSize = True
        Me.metroLabel1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.metroLabel1.ForeColor = System.Drawing.Color.Navy
        Me.metroLabel1.Location = New System.Drawing.Point(41, 72)
        Me.metroLabel1.Name = "metroLabel1"
        Me.metroLabel1.Size = New System.Drawing.Size(146, 20)
        Me.metroLabel1.TabIndex = 28
        Me.metroLabel1.Text = "Selecione a Empresa"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(7, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(147, 13)
        Me.Label18.TabIndex = 78109
        Me.Label18.Text = "Entre com suas Credenciais"
        '
        'lblRight
        '
        Me.lblRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblRight.Location = New System.Drawing.Point(1040, 60)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(4, 699)
        Me.lblRight.TabIndex = 51
        '
        'lblLeft
        '
        Me.lblLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.lblLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!)
        Me.lblLeft.Location = New System.Drawing.Point(62, 60)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(4, 699)
        Me.lblLeft.TabIndex = 78177
        '
        'BackAvisos
        '
        Me.BackAvisos.WorkerReportsProgress = True
        Me.BackAvisos.WorkerSupportsCancellation = True
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.AxisX.Title = "Peródo"
        ChartArea1.AxisX.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea1.AxisX2.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea1.AxisY.Title = "Quantidade"
        ChartArea1.AxisY.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Cursor = System.Windows.Forms.Cursors.Hand
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(890, 63)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        Me.Chart1.Size = New System.Drawing.Size(0, 166)
        Me.Chart1.TabIndex = 78181
        Me.Chart1.Text = "Chart1"
        Me.Chart1.Visible = False
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.Cursor = System.Windows.Forms.Cursors.Hand
        Legend2.Alignment = System.Drawing.StringAlignment.Center
        Legend2.Name = "Legend1"
        Legend2.Title = "Financeiro a Receber"
        Legend2.TitleForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(788, 235)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SeaGreen
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series1.XValueMember = "tempo"
        Series1.YValueMembers = "0"
        Me.Chart2.Series.Add(Series1)
        Me.Chart2.Size = New System.Drawing.Size(26, 30)
        Me.Chart2.TabIndex = 78182
        Me.Chart2.Text = "Chart2"
        Me.Chart2.Visible = False
        '
        'Chart3
        '
        Me.Chart3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea3.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea3)
        Me.Chart3.Cursor = System.Windows.Forms.Cursors.Hand
        Legend3.Alignment = System.Drawing.StringAlignment.Center
        Legend3.Name = "Legend1"
        Legend3.Title = "Financeiro a Pagar"
        Legend3.TitleForeColor = System.Drawing.Color.DarkRed
        Me.Chart3.Legends.Add(Legend3)
        Me.Chart3.Location = New System.Drawing.Point(756, 235)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SeaGreen
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Series2.XValueMember = "tempo"
        Series2.YValueMembers = "0"
        Me.Chart3.Series.Add(Series2)
        Me.Chart3.Size = New System.Drawing.Size(26, 30)
        Me.Chart3.TabIndex = 78183
        Me.Chart3.Text = "Chart3"
        Me.Chart3.Visible = False
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button14.Location = New System.Drawing.Point(647, 659)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 23)
        Me.Button14.TabIndex = 78184
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button15
        '
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button15.Location = New System.Drawing.Point(647, 635)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 78185
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'Chart4
        '
        Me.Chart4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea4.AxisX.Title = "Período"
        ChartArea4.AxisX.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea4.AxisY.Title = "Quantidade"
        ChartArea4.AxisY.TitleForeColor = System.Drawing.SystemColors.HotTrack
        ChartArea4.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea4)
        Me.Chart4.Cursor = System.Windows.Forms.Cursors.Hand
        Legend4.ForeColor = System.Drawing.SystemColors.HotTrack
        Legend4.Name = "Pagamentos X Recebimentos"
        Me.Chart4.Legends.Add(Legend4)
        Me.Chart4.Location = New System.Drawing.Point(788, 271)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
        Me.Chart4.Size = New System.Drawing.Size(20, 67)
        Me.Chart4.TabIndex = 78187
        Me.Chart4.Text = "Chart4"
        Me.Chart4.Visible = False
        '
        'Timer6
        '
        Me.Timer6.Interval = 15000
        '
        'BackSaberUsuario
        '
        Me.BackSaberUsuario.WorkerReportsProgress = True
        Me.BackSaberUsuario.WorkerSupportsCancellation = True
        '
        'pnAtalhos
        '
        Me.pnAtalhos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnAtalhos.ColumnCount = 4
        Me.pnAtalhos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.pnAtalhos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.pnAtalhos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.pnAtalhos.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.99813!))
        Me.pnAtalhos.Controls.Add(Me.Button51, 0, 4)
        Me.pnAtalhos.Controls.Add(Me.Button48, 2, 0)
        Me.pnAtalhos.Controls.Add(Me.Button44, 2, 3)
        Me.pnAtalhos.Controls.Add(Me.btnSenso, 2, 4)
        Me.pnAtalhos.Controls.Add(Me.Button26, 1, 4)
        Me.pnAtalhos.Controls.Add(Me.Button28, 0, 4)
        Me.pnAtalhos.Controls.Add(Me.Button20, 0, 0)
        Me.pnAtalhos.Controls.Add(Me.Button21, 1, 0)
        Me.pnAtalhos.Controls.Add(Me.Button27, 1, 3)
        Me.pnAtalhos.Controls.Add(Me.Button19, 0, 1)
        Me.pnAtalhos.Controls.Add(Me.Button25, 0, 3)
        Me.pnAtalhos.Controls.Add(Me.Button22, 1, 1)
        Me.pnAtalhos.Controls.Add(Me.Button24, 1, 2)
        Me.pnAtalhos.Controls.Add(Me.Button23, 0, 2)
        Me.pnAtalhos.Controls.Add(Me.Button42, 2, 1)
        Me.pnAtalhos.Controls.Add(Me.btnAnversariantes, 2, 2)
        Me.pnAtalhos.Location = New System.Drawing.Point(178, 467)
        Me.pnAtalhos.Name = "pnAtalhos"
        Me.pnAtalhos.RowCount = 5
        Me.pnAtalhos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.pnAtalhos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.pnAtalhos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.pnAtalhos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.pnAtalhos.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.pnAtalhos.Size = New System.Drawing.Size(178, 213)
        Me.pnAtalhos.TabIndex = 78197
        Me.pnAtalhos.Visible = False
        '
        'tmVencimento
        '
        Me.tmVencimento.Interval = 3000
        '
        'tmChavesRemota
        '
        Me.tmChavesRemota.Interval = 1000
        '
        'bkgInternetSOLAR
        '
        Me.bkgInternetSOLAR.WorkerReportsProgress = True
        Me.bkgInternetSOLAR.WorkerSupportsCancellation = True
        '
        'tmXMLContador
        '
        Me.tmXMLContador.Interval = 20000
        '
        'pnConfig
        '
        Me.pnConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnConfig.Controls.Add(Me.Button43)
        Me.pnConfig.Controls.Add(Me.btnConfig)
        Me.pnConfig.Controls.Add(Me.btnAtualizar)
        Me.pnConfig.Controls.Add(Me.Label15)
        Me.pnConfig.Location = New System.Drawing.Point(508, 284)
        Me.pnConfig.Name = "pnConfig"
        Me.pnConfig.Size = New System.Drawing.Size(32, 41)
        Me.pnConfig.TabIndex = 45
        Me.pnConfig.Tag = "Subm"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(-392, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 14
        '
        'pnVendas
        '
        Me.pnVendas.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnVendas.Controls.Add(Me.Button50)
        Me.pnVendas.Controls.Add(Me.Button40)
        Me.pnVendas.Controls.Add(Me.btnSpedContribuicoes)
        Me.pnVendas.Controls.Add(Me.btnSpedFiscal)
        Me.pnVendas.Controls.Add(Me.Button18)
        Me.pnVendas.Controls.Add(Me.btnPedidoDeVendas)
        Me.pnVendas.Controls.Add(Me.Label20)
        Me.pnVendas.Location = New System.Drawing.Point(420, 71)
        Me.pnVendas.Name = "pnVendas"
        Me.pnVendas.Size = New System.Drawing.Size(93, 67)
        Me.pnVendas.TabIndex = 78189
        Me.pnVendas.Tag = "Subm"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(-331, 49)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 13)
        Me.Label20.TabIndex = 14
        '
        'pnapagar
        '
        Me.pnapagar.BackColor = System.Drawing.Color.White
        Me.pnapagar.Controls.Add(Me.Button13)
        Me.pnapagar.Controls.Add(Me.lblapagar)
        Me.pnapagar.Location = New System.Drawing.Point(1129, 310)
        Me.pnapagar.Name = "pnapagar"
        Me.pnapagar.Size = New System.Drawing.Size(373, 28)
        Me.pnapagar.TabIndex = 78179
        Me.pnapagar.Visible = False
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.DarkRed
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.White
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(337, 2)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(23, 22)
        Me.Button13.TabIndex = 78139
        Me.Button13.UseVisualStyleBackColor = False
        '
        'lblapagar
        '
        Me.lblapagar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblapagar.BackColor = System.Drawing.Color.DarkRed
        Me.lblapagar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblapagar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblapagar.ForeColor = System.Drawing.Color.White
        Me.lblapagar.Location = New System.Drawing.Point(1, -3)
        Me.lblapagar.Name = "lblapagar"
        Me.lblapagar.Size = New System.Drawing.Size(369, 34)
        Me.lblapagar.TabIndex = 47
        Me.lblapagar.Tag = "n"
        Me.lblapagar.Text = "Você tem Contas para Pagar Hoje !!!"
        Me.lblapagar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pncareceber
        '
        Me.pncareceber.BackColor = System.Drawing.Color.White
        Me.pncareceber.Controls.Add(Me.Button12)
        Me.pncareceber.Controls.Add(Me.lblCAreceber)
        Me.pncareceber.Location = New System.Drawing.Point(1129, 345)
        Me.pncareceber.Name = "pncareceber"
        Me.pncareceber.Size = New System.Drawing.Size(373, 28)
        Me.pncareceber.TabIndex = 78178
        Me.pncareceber.Visible = False
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub
End Class
