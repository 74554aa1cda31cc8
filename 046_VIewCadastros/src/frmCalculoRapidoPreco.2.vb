' Loads one product's cost, tax, margin and price figures into this quick pricing form, and writes
' the edited figures back. ObterDadosProduto reads the row for idProduto through
' ObterRelacaoProdutosBo and fills the text boxes, using form-level default values wherever the
' row holds zero. AtualizarPreco reads the same boxes back into a PRODUTO, saves it through
' AlterarProdutoBo and then writes a local log entry. The two methods share _produto and
' idProduto, and pass data only through the text boxes, so a load is expected before a save.
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Solar.Fiscal
Imports GENERIC.BLL

Partial Public Class frmCalculoRapidoPreco
    Inherits System.Windows.Forms.Form

#Region " Detalhes do Produto "

    ''' <summary>
    ''' Fills the form for the product in idProduto. Each column goes through isNumero and then
    ''' FormatNumber with two decimals, so every box shows the same two-decimal format.
    ''' </summary>
    Public Sub ObterDadosProduto()

        Try

            _ObterRelacaoProdutos = New ObterRelacaoProdutosBo

            _produto = New Key.Entidades.PRODUTO
            ' The entity carries only the product code, which is the key the lookup uses.
            _produto.CProd = idProduto

            _ObterRelacaoProdutos._PRODUTO = _produto
            dtProdutoTmp = _ObterRelacaoProdutos.ObterRelacaoProdutos("")

            ' Only the first row is read. An empty result goes to the Else branch, which throws
            ' and ends in the error box below.
            If dtProdutoTmp.Rows.Count > 0 Then

                txtVFab.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("Fabrica").ToString), 2)
                txtADesc.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("ADescC").ToString), 2)
                txtAFrete.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AFrete").ToString), 2)
                txtAIPI.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AIPI").ToString), 2)
                txtAOutros.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AOutro").ToString), 2)
                txtVCVC.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("CMC").ToString), 2)
                txtAICMSD.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AICMSD").ToString), 2)

                txtValorPra.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("Venda").ToString), 2)
                txtValorVis.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("VVista").ToString), 2)
                txtValorMin.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("VMinimo").ToString), 2)
                txtValorPro.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("VPromo").ToString), 2)

                ' Under the LucroRealSt pricing formula, the ST rate box is forced to zero instead
                ' of being taken from the row.
                Select Case formuladePreco

                    Case Solar.Fiscal.TTributos.LucroRealSt
                        txtAGST.Text = "0,00"

                    Case Else
                        txtAGST.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AST").ToString), 2)

                End Select

                txtAIF.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AIF").ToString), 2)
                txtVtrib.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AFx").ToString), 2)

                'decidimos que se existir o valor do Base Int será a ART
                If isNumero(dtProdutoTmp.Rows(0)("BCICMS_INT").ToString) > 0 Then
                    ' Priority is BCICMS_INT, then BCICMS_EXT, then ART. With values 0, 18 and 12
                    ' the box shows 18,00. If all three are zero, txtART keeps whatever text it
                    ' already had.
                    txtART.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("BCICMS_INT").ToString), 2)
                ElseIf isNumero(dtProdutoTmp.Rows(0)("BCICMS_EXT").ToString) > 0 Then
                    txtART.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("BCICMS_EXT").ToString), 2)
                ElseIf isNumero(dtProdutoTmp.Rows(0)("ART").ToString) > 0 Then
                    txtART.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("ART").ToString), 2)
                End If

                txtACOmis.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AComis").ToString), 2)

                txtAICMSC.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AICMSC").ToString), 2)


                'se estiver zerado retorno a aliquota que está no registro do cliente
                If isNumero(txtAIF.Text) = 0 Then
                    ' These fallbacks test the already formatted box. A zero from the row is
                    ' replaced by the default value (dblASimples here), assigned as it is without
                    ' FormatNumber.
                    txtAIF.Text = dblASimples
                End If

                'se estiver zerado retorno a comissão que está no registro do cliente
                If isNumero(txtACOmis.Text) = 0 Then
                    txtACOmis.Text = dblAComis
                End If

                'se estiver zerado retorno a aliquota que está no registro do cliente
                If isNumero(txtAOutros.Text) = 0 Then
                    txtAOutros.Text = dblOutro
                End If

                'se estiver zerado retorno ao desconto que está no registro do cliente
                If isNumero(txtAICMSD.Text) = 0 Then
                    txtAICMSD.Text = dblICMSUF
                End If

                ' Each margin uses the row value unless it is zero, in which case the matching
                ' default fills the box. For example, AVenda 0 with dblMAP 30 puts 30 in txtMP.
                If isNumero(dtProdutoTmp.Rows(0)("AVenda").ToString) = 0 Then
                    txtMP.Text = dblMAP
                Else
                    txtMP.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AVenda").ToString), 2)
                End If

                If isNumero(dtProdutoTmp.Rows(0)("AVVista").ToString) = 0 Then
                    txtMV.Text = dblMAV
                Else
                    txtMV.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AVVista").ToString), 2)
                End If

                If isNumero(dtProdutoTmp.Rows(0)("AVMinimo").ToString) = 0 Then
                    txtMM.Text = dblMin
                Else
                    txtMM.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AVMinimo").ToString), 2)
                End If

                If isNumero(dtProdutoTmp.Rows(0)("AVPromo").ToString) = 0 Then
                    txtMPr.Text = dblMPromo
                Else
                    txtMPr.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0)("AVPromo").ToString), 2)
                End If

            Else
                ' The catch below shows its own fixed text, so this message is never displayed.
                Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
            End If

        Catch ex As ObterRelacaoProdutosExceptions

            frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto Escolhido.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs whether or not the lookup succeeded. It releases only the business object, and
            ' _produto and dtProdutoTmp remain assigned.
            _ObterRelacaoProdutos = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Saves the boxes' values for the current product and returns True only when AlterarProduto
    ''' reports success. When AlterarPreco is False it exits at once and returns False, without
    ''' touching the database or retorno.
    ''' </summary>
    Function AtualizarPreco() As Boolean

        If AlterarPreco = False Then Exit Function

        retorno = False

        Try

            _AlterarProduto = New AlterarProdutoBo

            _produto = New Key.Entidades.PRODUTO
            ' CInt(Val(...)) converts before the zero check, so a non-numeric idProduto becomes 0
            ' and is rejected just below with a warning.
            _produto.CProd = CInt(Val(idProduto))

            If Val(idProduto) = 0 Then
                Throw New AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
            End If

            ' Each field is read back through isNumero and rounded to two decimals, mirroring the
            ' load.
            _produto.Fabrica = (FormatNumber(isNumero(txtVFab.Text.Trim), 2))
            _produto.ADescC = (FormatNumber(isNumero(txtADesc.Text.Trim), 2))

            _produto.AICMSC = (FormatNumber(isNumero(txtAICMSC.Text.Trim), 2))

            _produto.AFrete = (FormatNumber(isNumero(txtAFrete.Text.Trim), 2))
            _produto.AIPI = (FormatNumber(isNumero(txtAIPI.Text.Trim), 2))
            _produto.AOutro = (FormatNumber(isNumero(txtAOutros.Text.Trim), 2))
            _produto.CMC = (FormatNumber(isNumero(txtVCVC.Text.Trim), 2))
            _produto.AICMSD = (FormatNumber(isNumero(txtAICMSD.Text.Trim), 2))
            ' CMV is filled from the same box as CMC, so both are sent with equal values.
            _produto.CMV = (FormatNumber(isNumero(txtVCVC.Text.Trim), 2))

            _produto.Venda = (FormatNumber(isNumero(txtValorPra.Text.Trim), 2))         'valor a prazo
            _produto.VVista = (FormatNumber(isNumero(txtValorVis.Text.Trim), 2))        'valor a vista
            _produto.VMinimo = (FormatNumber(isNumero(txtValorMin.Text.Trim), 2))      'preço minimo
            _produto.ADescV = (FormatNumber(isNumero(Text10.Text.Trim), 2))
            _produto.AComis = (FormatNumber(isNumero(txtACOmis.Text.Trim), 2))
            _produto.VPromo = (FormatNumber(isNumero(txtValorPro.Text.Trim), 2))

            _produto.AVenda = (FormatNumber(isNumero(txtMP.Text.Trim), 2))
            _produto.AVVista = (FormatNumber(isNumero(txtMV.Text.Trim), 2))
            _produto.AVMinimo = (FormatNumber(isNumero(txtMM.Text.Trim), 2))
            _produto.AVPromo = (FormatNumber(isNumero(txtMPr.Text.Trim), 2))

            'numeros Fiscais 
            _produto.ART = (FormatNumber(isNumero(txtART.Text.Trim), 2))
            _produto.AFx = (FormatNumber(isNumero(txtVtrib.Text.Trim), 2))
            _produto.AST = (FormatNumber(isNumero(txtAGST.Text.Trim), 2))
            _produto.AIF = (FormatNumber(isNumero(txtAIF.Text.Trim), 2))

            ' ASTrib and Larg are sent as zero on every save, whatever the form shows.
            _produto.ASTrib = 0

            _produto.Larg = 0

            ' DUReaj receives today's short date as the price adjustment date.
            _produto.DUReaj = FormatDateTime(Date.Now, DateFormat.ShortDate)

            _AlterarProduto._PRODUTO = _produto
            retorno = _AlterarProduto.AlterarProduto()

            ' A False result is turned into an exception so the warning box below shows it. In
            ' that case retorno stays False and is returned.
            If retorno = False Then
                Throw New AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")
            Else

                ' The log is written only after a successful save. The header joins the user code,
                ' the user name and the date passed through PreparaStringNFe. The message carries
                ' SubTitle, the user, the Windows user name and a timestamp, and is written under
                ' _pathApp\LOG\.
                _log = New Key.LOG.KeyLog

                'gravo o arquivo de log no HD do usuario, pois é um Acesso sem acesso ao servidor, 
                'isso evita ter que dar permissão a todos os clientes no diretorios dos servidores

                Dim _header As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou VALORES DO PRODUTO " & SubTitle.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _header)
                _log = Nothing
                GC.Collect()

                frmModalGlobal = New MetroMessageBox("Alteração do Preço de Venda do Produto !.", "Atualização de Preço Concluída !!!", MetroMessageBoxIcon.Info, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As AdicionarProdutoExceptions

            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As AlterarProdutoExceptions

            ' Covers both the missing product code and a failed save, and shows the exception's
            ' own message.
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception

            ' Catches any other error. If it is raised after a successful save, for example while
            ' writing the log, retorno is already True and the function still returns True.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Releases the business object on every path before the result is returned.
            _AlterarProduto = Nothing
            GC.Collect()
        End Try

        Return retorno

    End Function

#End Region

End Class
