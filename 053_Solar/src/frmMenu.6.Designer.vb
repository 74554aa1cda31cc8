Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento abaixo é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.pnSubRelVendas.Controls.Add(Me.Label17)
        Me.pnSubRelVendas.Location = New System.Drawing.Point(596, 405)
        Me.pnSubRelVendas.Name = "pnSubRelVendas"
        Me.pnSubRelVendas.Size = New System.Drawing.Size(47, 49)
        Me.pnSubRelVendas.TabIndex = 48
        Me.pnSubRelVendas.Tag = "S_Subm"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(-377, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 13)
        Me.Label17.TabIndex = 14
        '
        'pnSubRelFinanceiro
        '
        Me.pnSubRelFinanceiro.BackColor = System.Drawing.Color.FromArgb(CType(CType(13, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button46)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button32)
        Me.pnSubRelFinanceiro.Controls.Add(Me.btnRContasPagas)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button16)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button11)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button10)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button8)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button7)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Button6)
        Me.pnSubRelFinanceiro.Controls.Add(Me.Label16)
        Me.pnSubRelFinanceiro.Controls.Add(Me.btnGerencial1)
        Me.pnSubRelFinanceiro.Location = New System.Drawing.Point(80, 68)
        Me.pnSubRelFinanceiro.Name = "pnSubRelFinanceiro"
        Me.pnSubRelFinanceiro.Size = New System.Drawing.Size(50, 50)
        Me.pnSubRelFinanceiro.TabIndex = 47
        Me.pnSubRelFinanceiro.Tag = "S_Subm"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(-374, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 13)
        Me.Label16.TabIndex = 14
        '
        'MetroPanel3
        '
        Me.MetroPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel3.BackColor = System.Drawing.Color.White
        Me.MetroPanel3.Controls.Add(Me.lblAvisoBloqueio)
        Me.MetroPanel3.Location = New System.Drawing.Point(178, 688)
        Me.MetroPanel3.Name = "MetroPanel3"
        Me.MetroPanel3.Size = New System.Drawing.Size(455, 70)
        Me.MetroPanel3.TabIndex = 27
        '
        'PrevisaoDoTempo1
        '
        Me.PrevisaoDoTempo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrevisaoDoTempo1.Location = New System.Drawing.Point(820, 233)
        Me.PrevisaoDoTempo1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.PrevisaoDoTempo1.Name = "PrevisaoDoTempo1"
        Me.PrevisaoDoTempo1.ScrollBarsEnabled = False
        Me.PrevisaoDoTempo1.Size = New System.Drawing.Size(218, 159)
        Me.PrevisaoDoTempo1.TabIndex = 78195
        Me.PrevisaoDoTempo1.Visible = False
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1044, 787)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.PictureBox15)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.pnConfig)
        Me.Controls.Add(Me.pnFinanceiro)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.lblValidadeCertificado)
        Me.Controls.Add(Me.pnVendas)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Chart3)
        Me.Controls.Add(Me.pnapagar)
        Me.Controls.Add(Me.pncareceber)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.picBusca)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.pnLoguin)
        Me.Controls.Add(Me.pnRelatorios)
        Me.Controls.Add(Me.pnSubRelCadastros)
        Me.Controls.Add(Me.lblAvisoAtualizacao)
        Me.Controls.Add(Me.pnCompras)
        Me.Controls.Add(Me.pnSeguranca)
        Me.Controls.Add(Me.txtBusca)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.SolarPanel1)
        Me.Controls.Add(Me.SolarBarraMenu)
        Me.Controls.Add(Me.pnCadastros)
        Me.Controls.Add(Me.pnEstoque)
        Me.Controls.Add(Me.pnFaturamento)
        Me.Controls.Add(Me.MetroPanel5)
        Me.Controls.Add(Me.PrevisaoDoTempo1x)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PrevisaoDoTempo1)
        Me.Controls.Add(Me.pnSubFinanceiroAP)
        Me.Controls.Add(Me.pnSubProdutos)
        Me.Controls.Add(Me.pnSubFinanceiroAR)
        Me.Controls.Add(Me.pnSubRelCompras)
        Me.Controls.Add(Me.pnSubRelVendas)
        Me.Controls.Add(Me.pnSubRelFinanceiro)
        Me.Controls.Add(Me.MetroPanel3)
        Me.Controls.Add(Me.Chart4)
        Me.Controls.Add(Me.pnAtalhos)
        Me.Controls.Add(Me.picLogoEmpresa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMenu"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solar Sistemas (Menu Principal)"
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBusca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAtualizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAdicionarConexao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCheckUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcChaveRemota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChaveLocal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAtualizaDolar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnLoguin.ResumeLayout(False)
        Me.pnLoguin.PerformLayout()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnAtalhos.ResumeLayout(False)
        Me.pnAtalhos.PerformLayout()
        Me.pnConfig.ResumeLayout(False)
        Me.pnConfig.PerformLayout()
        Me.pnVendas.ResumeLayout(False)
        Me.pnVendas.PerformLayout()
        Me.pnapagar.ResumeLayout(False)
        Me.pncareceber.ResumeLayout(False)
        Me.pnRelatorios.ResumeLayout(False)
        Me.pnRelatorios.PerformLayout()
        Me.pnSubRelCadastros.ResumeLayout(False)
        Me.pnSubRelCadastros.PerformLayout()
        Me.pnCompras.ResumeLayout(False)
        Me.pnCompras.PerformLayout()
        Me.pnFinanceiro.ResumeLayout(False)
        Me.pnFinanceiro.PerformLayout()
        Me.pnSeguranca.ResumeLayout(False)
        Me.pnSeguranca.PerformLayout()
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SolarPanel1.ResumeLayout(False)
        Me.SolarPanel1.PerformLayout()
        Me.SolarBarraMenu.ResumeLayout(False)
        Me.SolarBarraMenu.PerformLayout()
        CType(Me.picFotoUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnControl.ResumeLayout(False)
        Me.pnCadastros.ResumeLayout(False)
        Me.pnCadastros.PerformLayout()
        Me.pnEstoque.ResumeLayout(False)
        Me.pnEstoque.PerformLayout()
        Me.pnFaturamento.ResumeLayout(False)
        Me.pnFaturamento.PerformLayout()
        Me.MetroPanel5.ResumeLayout(False)
        Me.pnSubFinanceiroAP.ResumeLayout(False)
        Me.pnSubFinanceiroAP.PerformLayout()
        Me.pnSubProdutos.ResumeLayout(False)
        Me.pnSubProdutos.PerformLayout()
        Me.pnSubFinanceiroAR.ResumeLayout(False)
        Me.pnSubFinanceiroAR.PerformLayout()
        Me.pnSubRelCompras.ResumeLayout(False)
        Me.pnSubRelCompras.PerformLayout()
        Me.pnSubRelVendas.ResumeLayout(False)
        Me.pnSubRelVendas.PerformLayout()
        Me.pnSubRelFinanceiro.ResumeLayout(False)
        Me.pnSubRelFinanceiro.PerformLayout()
        Me.MetroPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
