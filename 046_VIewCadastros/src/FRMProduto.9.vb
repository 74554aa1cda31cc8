' Saves the product form to the product business objects and manages the product code that is
' reserved for a new record. NovoCodigoProduto gets the next code and writes it into lblCprod, and
' GravarDados later reads the last five characters of that label back as the product code.
' GravarDados validates the panel fields and the tax situation, fills a PRODUTO from the controls,
' and then adds or alters it. The mode comes from the Tag values of btnEditar and btnNovo. After a
' successful insert it logs the action and calls ExcluirUltimoNumeroUsado. LIBERANUMERO and
' ExcluirUltimoNumeroUsado both depend on the shared ultimoProduto and blUsouNumero fields.
Imports System.Drawing.Imaging
Imports System.IO

Imports Cadastro.BLL
Imports Key.BLL


Imports Key.Entidades
Imports NFe.Classes
Imports Newtonsoft.Json
Imports System.Net.Http

Imports System.Data.SqlClient

Imports System.Windows.Forms

Imports Key.LOG

Imports Extencoes_Solar.Solar.Extencao

Imports Solar.Fiscal
Imports System.Threading
Imports Vendas.BLL
Imports Financeiro.BLL
Imports EmailUnidanfe.BLL
Imports Solar.Core


Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the shared retorno field, which is True only when the add or alter business object
    ''' reports success. Every failure is shown in a modal dialog instead of being rethrown, so
    ''' callers only see the Boolean.
    ''' </summary>
    Function GravarDados()
        retorno = False
        Try
            ' Checks only SolarTextBox_ controls placed directly on pnCadastros, not controls
            ' nested inside them. The first empty one found aborts the save through the general
            ' catch.
            For Each ctlB_ As Control In pnCadastros.Controls

                If TypeOf ctlB_ Is Solar.Core.SolarTextBox_ Then
                    Dim ctlTexto As SolarTextBox_

                    ctlTexto = DirectCast(ctlB_, SolarTextBox_)

                    If ctlTexto.MEUObrigatorio = SolarTextBox_.Obrigatorio.NAO Then
                        If ctlTexto.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If

                End If


            Next

            ' The CST is parsed with Val, so a value such as "060 - ..." becomes 60, and text that
            ' does not start with a digit becomes 0.
            Dim cstInterno As Double

            cstInterno = Val(txtCTri.Text.Trim)

            ' The block runs when the CST equals one of 10, 30, 60, 70, 90, 201, 202, 203, 500 or
            ' 900. For these values, RelacionaCestNCM runs first and txtlegal_tbc must then hold
            ' at least seven characters. For example, a CST of 60 with "12345" in txtlegal_tbc
            ' fails the save.
            If Not (cstInterno <> 10 AndAlso cstInterno <> 30 AndAlso cstInterno <> 60 AndAlso cstInterno <> 90 AndAlso cstInterno <> 70 AndAlso
                cstInterno <> 201 AndAlso cstInterno <> 202 AndAlso cstInterno <> 203 AndAlso cstInterno <> 500) OrElse cstInterno = 900 Then

                Call RelacionaCestNCM()

                If txtlegal_tbc.Text.Trim.Length < 7 Then

                    Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")

                End If

            End If

            ' When the company's NFe prefix is 1, a CST below 100 is rejected. For example, "060"
            ' parses to 60, so the product is refused.
            If Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then

                If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCTri.Text.Trim, 5)) < 100 Then

                    frmModalGlobal = New MetroMessageBox("Não iremos incluir este produto PORQUE...", "A Situação tributária do Item está em desacordo com o regime de tributação de sua empresa. " & vbNewLine &
                                                         "Os valores esperados para o campo CST devem estar selelhantes aos que seguem 102,103,202,203,400,500,900 etc...", 6)
                    frmModalGlobal.ShowDialog()

                    ' Exit Function skips both the save and the final Return retorno. The Finally
                    ' block still runs, and the caller gets the function's default value rather
                    ' than retorno.
                    Exit Function

                End If

            End If

            Dim Codigo As String


            Codigo = ""

            ' Creates a new PRODUTO on every call, so nothing from an earlier save carries over
            ' into this one.
            _produto = New PRODUTO


            ' New mode is btnEditar.Tag "nao" with btnNovo.Tag "sim", and edit mode is the
            ' reverse. Any other pair creates no business object, so retorno stays False and no
            ' exception is raised further down.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                _AdicionarNovoProduto = New AdicionarProdutoBo

                ' Takes the last five characters of the label written by NovoCodigoProduto. For
                ' example, "Produto Código :00042" gives "00042", Val gives 42, and Codigo becomes
                ' "42".
                Codigo = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))


                _produto.CProd = Codigo

            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                _AlterarProduto = New AlterarProdutoBo

                Codigo = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(lblCprod.Text.Trim, 5))

                _produto.CProd = Codigo

                ' In edit mode a code of 0 means no saved product was loaded. The
                ' AlterarProdutoExceptions raised here is shown with the "start a search first"
                ' title.
                If Val(Codigo) = 0 Then

                    Throw New AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")

                End If

            End If


            ' Group, subgroup and section codes are the leading five characters of each text box,
            ' parsed numerically. For example, "00012 ..." gives 12.
            _produto.CGru = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCGru.Text.Trim, 5))

            _produto.CSub = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCSub.Text.Trim, 5))


            _produto.CSec = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCSec.Text.Trim, 5))


            _produto.Tipo = "M"


            _produto.CprodForn = txtANP.Text.Trim

            _produto.NProd = LTrim(RTrim(txtNProd.Text.Trim)).Trim


            _produto.Un = txtUN1.Text.Trim

            _produto.Ref = LTrim(RTrim(txtRef.Text.Trim)).Trim


            _produto.Original = LTrim(RTrim(txtNOrig.Text.Trim))

            _produto.Marca = txtMarca.Text.Trim

            ' Quantities are stored as text formatted with two decimal places after isNumero
            ' processes the raw text.
            _produto.QMaximo = FormatNumber(isNumero(txtEmax.Text.Trim), 2)


            _produto.QMinimo = FormatNumber(isNumero(txtEmin.Text.Trim), 2)


            _produto.QEmb = FormatNumber(isNumero(txtQEmb.Text.Trim), 2)


            _produto.Local = txtLocal.Text.Trim


            ' Only the first character of the origin combo is kept. The same value also goes to
            ' ORIG_MERC.
            _produto.ClFisc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboOrigemMerc.Text.Trim, 1)

            _produto.Obs = txtObs.Text.Trim


            _produto.CBarra = txtBarr.Text.Trim

            _produto.Bitola = IIf(Check4.Checked = True, "C", "")


            _produto.Espe = txtBarras2.Text.Trim

            If chkTledo.Checked = True Then

                _produto.MPreco = True

            Else

                _produto.MPreco = False

            End If

            If chkFilizola.Checked = True Then

                _produto.CPerc = True

            Else

                _produto.CPerc = False

            End If

            ' NEstoque is the inverse of optEs. NHabil, Lock and Desab are likewise the inverse of
            ' optHa, so all three always carry the same value.
            _produto.NEstoque = IIf(optEs.Checked = True, False, True)


            _produto.NHabil = IIf(optHa.Checked = True, False, True)


            ' The MCF flag is read from PictureBox3.Tag rather than from a check box. Only the
            ' exact value "v" sets it.
            If PictureBox3.Tag = "v" Then

                _produto.MCF = True

            Else
                _produto.MCF = False
            End If

            If chkPromo.Checked = True Then

                _produto.Promo = True

                ' The promotion date is set to today only when the promotion box is checked.
                ' Otherwise DPromo keeps its default.
                _produto.DPromo = FormatDateTime(Date.Now, DateFormat.ShortDate)

            Else

                _produto.Promo = False

            End If

            _produto.VPromo = FormatNumber(isNumero(txtVPromo.Text.Trim), 2)


            _produto.AEspec = IIf(chkAEspec.Checked = True, True, False)


            _produto.DCad = lblDCad.Text.Trim


            _produto.CCliFor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCForn.Text.Trim, 5))


            _produto.Lote = False


            ' Both CST and CSTFE are taken from the first three characters of txtCTri. PIS and
            ' COFINS keep the first two characters of their combos as text.
            _produto.CST = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCTri.Text.Trim, 3))

            _produto.UNC = txtUN2.Text.Trim


            _produto.RETVD = txtlegal_tbc.Text.Trim

            _produto.RetVN = FormatNumber(isNumero(Text1.Text.Trim), 2)

            _produto.Lock = IIf(optHa.Checked = True, False, True)

            _produto.Grade = False
            _produto.AComisAP = FormatNumber(isNumero(txtComiAP.Text.Trim), 2)
            _produto.AComisAV = FormatNumber(isNumero(txtComiAP.Text.Trim), 2)
            _produto.Indea = False

            _produto.Serie = False
            _produto.Fator = False

            ' A photo path pointing to a file that no longer exists is cleared, so the stored Foto
            ' is either an existing file or "".
            If Not File.Exists(caminhoImagem) Then

                caminhoImagem = ""

            End If

            _produto.Foto = caminhoImagem

            _produto.Desab = IIf(optHa.Checked = True, False, True)


            _produto.NCM = text30.Text.Trim
            _produto.Implem = 0

            _produto.peca = -1
            _produto.imobil = 0

            _produto.Insumo = False
            _produto.CSTFE = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCTri.Text.Trim, 3))
            _produto.CSTPIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
            _produto.CSTCOFINS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2)
            _produto.CSTIPI = "999"

            ' The ICMS base values are formatted with three decimal places, unlike the two used
            ' for quantities and prices.
            _produto.BCICMS_INT = FormatNumber(isNumero(txtBCICMS_INT.Text.Trim), 3)
            _produto.BCICMS_EXT = FormatNumber(isNumero(txtBCICMS_EXT.Text.Trim), 3)

            _produto.ORIG_MERC = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboOrigemMerc.Text.Trim, 1)

            _produto.TEmb = ""
            _produto.T = ""
            _produto.Peso = ""
            _produto.Comp = ""

            ' Cost, price, stock and tax-rate fields are sent as Nothing. This form does not
            ' supply them.
            _produto.APromo = Nothing
            _produto.DUReaj = Nothing
            _produto.DUCom = Nothing
            _produto.DUVen = Nothing

            _produto.UFabrica = Nothing
            _produto.UADesc = Nothing
            _produto.UAFrete = Nothing
            _produto.UAIPI = Nothing
            _produto.UFabIPI = Nothing

            _produto.UCMC = Nothing
            _produto.UCMV = Nothing
            _produto.UALucro = Nothing
            _produto.UVVista = Nothing
            _produto.UVenda = Nothing

            _produto.UMED = Nothing
            _produto.AComis = Nothing
            _produto.AISS = Nothing

            _produto.Fisico = Nothing
            _produto.Fiscal = Nothing
            _produto.FisicoP = Nothing
            _produto.FiscalP = Nothing
            _produto.Reserva = Nothing
            _produto.Fabrica = Nothing
            _produto.ADescC = Nothing
            _produto.AICMSC = Nothing
            _produto.AFrete = Nothing
            _produto.AIPI = Nothing
            _produto.AOutro = Nothing
            _produto.FabIPI = Nothing
            _produto.CMC = Nothing
            _produto.AICMSD = Nothing
            _produto.CMV = Nothing
            _produto.ALucro = Nothing
            _produto.Venda = Nothing

            _produto.VVista = Nothing
            _produto.VMinimo = Nothing
            _produto.ADescV = Nothing
            _produto.FabFisc = Nothing

            _produto.Depos = Nothing
            _produto.Consig = Nothing
            _produto.Empres = Nothing
            _produto.AVenda = Nothing
            _produto.AVVista = Nothing
            _produto.AVMinimo = Nothing
            _produto.AVPromo = Nothing
            _produto.ART = Nothing
            _produto.AICMSDST = Nothing
            _produto.AST = Nothing
            _produto.AFx = Nothing
            _produto.AIF = Nothing
            _produto.NMo = Nothing
            _produto.ALIQ_ICMS_EXT = Nothing
            _produto.ALIQ_ICMS_IPI = Nothing

            ' The mode test is repeated here so that the business object created earlier for the
            ' same mode receives the filled product.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarNovoProduto._PRODUTO = _produto
                retorno = _AdicionarNovoProduto.AdicionarProduto

            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                _AlterarProduto._PRODUTO = _produto
                retorno = _AlterarProduto.AlterarProduto

            End If

            ' A failed result is turned into the matching typed exception, which the catch blocks
            ' below display.
            If retorno = False Then

                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AdicionarProdutoExceptions("Não conseguimos completar a operação !!!.")


                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    Throw New AlterarProdutoExceptions("Não conseguimos completar a operação !!!.")

                End If

            Else

                ' Only a successful insert consumes the reserved number through
                ' ExcluirUltimoNumeroUsado. An alteration only writes the log.
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then

                    _log = New KeyLog
                    Dim stringUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    ' The log line holds the code, the name, the application user, the Windows
                    ' user and the timestamp, separated by "|". It is written under the LOG folder
                    ' of _pathApp.
                    msgLog = "Incluiu novo PRODUTO " & Codigo & "--" & txtNProd.Text.Trim & "|" & (usuario.CUsuario & "-" & usuario.NUsuario) & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, stringUsuario)


                    _log = Nothing
                    GC.Collect()

                    ExcluirUltimoNumeroUsado()

                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then

                    _log = New KeyLog
                    Dim stringUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Alterou PRODUTO " & Codigo & "-" & txtNProd.Text.Trim & "|" & (usuario.CUsuario & "-" & usuario.NUsuario) & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, stringUsuario)


                    _log = Nothing
                    GC.Collect()

                End If

            End If

        Catch ex As AdicionarProdutoExceptions

            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()


        Catch ex As AlterarProdutoExceptions

            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6)
            frmModalGlobal.ShowDialog()


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally

            ' Releases whichever business object the current mode created. Because the tags are
            ' read again here, a tag change during the save would leave the other reference set.
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _AdicionarNovoProduto = Nothing
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarProduto = Nothing
            End If
            GC.Collect()

        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Removes the reserved product number, but only when a number was reserved (ultimoProduto &gt;
    ''' 0) and blUsouNumero is True. Only ObterUltimProdutoExceptions is caught and displayed, and
    ''' any other exception reaches the caller.
    ''' </summary>
    Sub ExcluirUltimoNumeroUsado()

        Try

            If ultimoProduto > 0 Then

                If blUsouNumero = True Then

                    _ExcluirNumeradorUsado = New ExcluirUltimoNumeroUsadoProdutoBo

                    _ExcluirNumeradorUsado.ExcluirUltimoNumeroUsadoProduto(ultimoProduto)

                End If

            End If

        Catch ex As ObterUltimProdutoExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoProduto, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsado = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' The counterpart of ExcluirUltimoNumeroUsado. When a reserved number was not used, it calls
    ''' the business object with status 0 so the number is released. It does nothing when
    ''' ultimoProduto is 0 or less.
    ''' </summary>
    Sub LIBERANUMERO()

        Try

            If ultimoProduto > 0 Then

                If blUsouNumero = False Then

                    _ModificoStatusUltimoNUmeroProduto = New AlterarSituacaoUltimoNumeroUsadoProdutoBo

                    _ModificoStatusUltimoNUmeroProduto.AlterarSituacaoUltimoNumeroUsadoProduto(ultimoProduto, 0)

                End If

            End If

        Catch ex As ObterUltimProdutoExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos liberar o Numerador : ." & ultimoProduto, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ModificoStatusUltimoNUmeroProduto = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Reserves the next product code and shows it zero-filled to five digits. For example, 42
    ''' becomes "Produto Código :00042", the format GravarDados parses back.
    ''' </summary>
    Sub NovoCodigoProduto()

        Try

            _ObterUltimoCProd = New ObterUltimoProdutoBo
            ultimoProduto = _ObterUltimoCProd.ObterUltimoProduto

            lblCprod.Text = "Produto Código :" & ZeroFill(ultimoProduto.ToString, 5)

            ' Resetting the flag marks the fresh number as unused. Until the flag becomes True,
            ' LIBERANUMERO will release the number and ExcluirUltimoNumeroUsado will not remove
            ' it.
            blUsouNumero = False

        Catch ex As ObterUltimProdutoExceptions

            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo cadastro." & vbNewLine & "Informe o problema ao Suporte.!!!", ex.Message, 2)
            frmModalGlobal.ShowDialog()
            ' If no number can be obtained, the form is cleared through the Limpar button handler
            ' so that no stale code remains in the label.
            btnLimpar_Click(Nothing, Nothing)

        Finally

            _ObterUltimoCProd = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
