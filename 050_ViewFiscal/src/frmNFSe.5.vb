' These routines handle the service part of an NFS-e form: creating a new service product,
' choosing one through a search dialog, loading its data into the text boxes, choosing a client
' location and filling the cost-center combo. AdicionarServico reserves the next product code,
' saves a product of type "S", writes a log line and then reloads it through DadosDoServico by
' name. ChamaFormPesquisaServicos and ChamaFormPesquisaLocal open modal search forms and read the
' user's choice from shared members of those form classes after ShowDialog returns. Shared form
' state such as _PRODUTO, dtServicosNF and frmModalGlobal is overwritten on each call. Errors are
' shown in a MetroMessageBox and are not passed to the caller.
Imports ImportarNFe.BLL
Imports View.Fiscal.ImportarNFe
Imports Solar.Fiscal
Imports System.Windows.Forms
Imports Extencoes_Solar.Solar

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

#Region "Variaveis Publicas"

#End Region
#Region "Variaveis Privadas"

#End Region
#Region "Property"

#End Region
#Region "Funções Internas"

    ''' <summary>
    ''' Builds a new service record from txtValor, txtNProd and txtItemLei and saves it; retorno
    ''' ends True only when AdicionarProduto reports success.
    ''' </summary>
    Public Sub AdicionarServico()
        ' Reset first so retorno stays False if anything throws before AdicionarProduto runs.
        retorno = False

        Dim ultimoProduto As Integer

        Try
            Try

                Dim oProduto As Cadastro.BLL.ObterUltimoProdutoBo
                Try
                    oProduto = New Cadastro.BLL.ObterUltimoProdutoBo()
                    ' If ObterUltimoProduto throws, the message is shown and execution continues
                    ' with ultimoProduto still at its default of 0.
                    ultimoProduto = oProduto.ObterUltimoProduto()
                Catch ex As Cadastro.BLL.ObterUltimProdutoExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo cadastro." & vbNewLine & _
                                                                    "Informe o problema ao Suporte.!!!", _
                                                                    ex.Message, Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails, Solar.Core.MessageBoxDefaultButton_.Button1)
                    frmModalGlobal.ShowDialog()
                Finally
                    ' Runs whether or not the code was obtained, so
                    ' ExcluirUltimoNumeroUsadoProduto always gets the value held at that point,
                    ' which is 0 after a failure.
                    Dim oExcluirProduto As Cadastro.BLL.ExcluirUltimoNumeroUsadoProdutoBo = New Cadastro.BLL.ExcluirUltimoNumeroUsadoProdutoBo()
                    oExcluirProduto.ExcluirUltimoNumeroUsadoProduto(ultimoProduto)
                    oExcluirProduto = Nothing
                    oProduto = Nothing
                    GC.Collect()
                End Try

                _AdicionarServico = New Cadastro.BLL.AdicionarProdutoBo()
                _PRODUTO = New Key.Entidades.PRODUTO()

                With _PRODUTO
                    ' Tipo "S" matches the filter DadosDoServico uses, so the reload at the end
                    ' can find this record.
                    .Tipo = "S"
                    .AEspec = True
                    .Desab = False
                    .CProd = ultimoProduto
                    .Venda = Extencao.ExtencaoSolar.isNumero(txtValor.Text.Trim())
                    .NProd = Extencao.ExtencaoSolar.PreparaStringNFe(txtNProd.Text.Trim(), True)
                    ' Comp keeps at most five characters of the item-lei text, e.g. "01.05.1"
                    ' becomes "01.05".
                    .Comp = Extencao.ExtencaoSolar.Left(txtItemLei.Text.Trim(), 5)
                End With

                _AdicionarServico._PRODUTO = _PRODUTO
                retorno = _AdicionarServico.AdicionarProduto()

                ' A False result becomes ExcluirProdutoExceptions, so the inner catch shows the
                ' "Faltam Informações" warning, and logging and the reload are skipped.
                If retorno = False Then
                    Throw New Cadastro.BLL.ExcluirProdutoExceptions("Não conseguimos completar a operação !!!.")
                End If
                Dim cUsuario As String
                _log = New Key.LOG.KeyLog


                ' cUsuario joins user code, user name and the short date passed through
                ' PreparaStringNFe; it is the third argument to Log.
                cUsuario = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now(), DateFormat.ShortDate).ToString(), True, True)

                ' Pipe-separated entry: service name | user code-name | Windows user name | full
                ' date and time.
                msgLog = "Incluiu novo Serviço " & txtNProd.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now(), DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, cUsuario)
                _log = Nothing
                GC.Collect()

                ' Reloads by name with code 0. Because nProd is not empty, DadosDoServico only
                ' fills txtCProd and leaves the name, value and item-lei untouched.
                DadosDoServico(0, txtNProd.Text.Trim(), True)

            Catch ex As Cadastro.BLL.ExcluirProdutoExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.",
                                          ex.Message,
                                          Solar.Core.MessageBoxButtons_.WarningOKCancelDetails,
                                          Solar.Core.MessageBoxDefaultButton_.Button1)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                ex.Message,
                                                Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                                Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmConsultaServicos modally with the config, user and company data; the selection
    ''' comes back through the shared _CProd and _NProd members of that class.
    ''' </summary>
    Public Sub ChamaFormPesquisaServicos()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")


            oFormServicos = New VIew.Cadastros.frmConsultaServicos()
            oFormServicos.dtConfigGeral = dtConfigGeral
            oFormServicos.usuario = usuario
            oFormServicos.DadosEmpresaLogada = DadosEmpresaLogada

            ' The wait indicator is closed before the modal dialog opens. The Finally block closes
            ' it again for the case where building the form throws first.
            Wait.BLL.Wait.Close()
            oFormServicos.ShowDialog()

            ' A value above zero means a service was picked. For _CProd 42, txtCProd gets the
            ' zero-filled code and DadosDoServico(42, "") loads the name, value and item-lei.
            If (Val(VIew.Cadastros.frmConsultaServicos._CProd) > 0) Then
                txtCProd.Text = Extencao.ExtencaoSolar.ZeroFill(VIew.Cadastros.frmConsultaServicos._CProd.ToString(), 5)
                txtNProd.Text = VIew.Cadastros.frmConsultaServicos._NProd.Trim()
                DadosDoServico(Val(VIew.Cadastros.frmConsultaServicos._CProd), "", True)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                ex.Message,
                                                Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                                Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a service by name when nProd is not empty, otherwise by code, and only among
    ''' enabled, active "S" records. Carregar decides whether the name and value boxes are
    ''' overwritten.
    ''' </summary>
    Public Sub DadosDoServico(idCProd As Integer, Optional nProd As String = "", Optional Carregar As Boolean = True)
        Try
            ' With Carregar True, an empty name and a code of 0 or less clears the three boxes,
            ' and Exit Try skips the query (Finally still runs). With Carregar False, the query
            ' runs even for code 0.
            If Carregar = True Then
                If (nProd.Trim() = "") Then
                    If (Val(idCProd) <= 0) Then
                        txtCProd.Text = ""
                        txtNProd.Text = ""
                        txtValor.Text = "0,00"
                        Exit Try
                    End If
                End If
            End If
            _ObterRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutosBo()

            _PRODUTO = New Key.Entidades.PRODUTO()
            ' Only one filter is set, and the name wins over the code when both are given.
            If (nProd.Trim() <> "") Then
                _PRODUTO.NProd = nProd
            Else
                _PRODUTO.CProd = idCProd
            End If
            _PRODUTO.Tipo = "S"
            _PRODUTO.NHabil = False
            _PRODUTO.Desab = False

            _ObterRelacaoProdutos._PRODUTO = _PRODUTO
            dtServicosNF = _ObterRelacaoProdutos.ObterRelacaoProdutos("")

            ' A Nothing result is turned into ObterRelacaoProdutosExceptions, so the user sees the
            ' specific message and picInfoCoi is hidden.
            If dtServicosNF Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoProdutosExceptions()
            End If
            ' Only the first row is used when several records match.
            If dtServicosNF.Rows.Count > 0 Then
                txtCProd.Text = Extencao.ExtencaoSolar.ZeroFill(dtServicosNF.Rows(0)("CProd").ToString(), 5)

                If nProd.Trim() = "" Then
                    If (Carregar = True) Then
                        txtNProd.Text = dtServicosNF.Rows(0)("Nprod").ToString()
                        ' Venda is shown with two decimals in the current culture, e.g. 150.5
                        ' appears as "150,50" under a comma-decimal culture.
                        txtValor.Text = FormatNumber(Extencao.ExtencaoSolar.isNumero(dtServicosNF.Rows(0)("Venda").ToString()), 2)
                    End If
                    ' Only for lookups by code. Comp goes to RelacionaItemLei with commas replaced
                    ' by dots, e.g. "01,05" becomes "01.05", and this happens even when Carregar
                    ' is False.
                    If dtServicosNF.Rows(0)("Comp").ToString() <> "" Then
                        Call RelacionaItemLei(dtServicosNF.Rows(0)("Comp").ToString().Replace(",", "."))
                    End If
                End If
            Else
                ' No match clears the boxes the same way as the early exit.
                txtCProd.Text = ""
                txtNProd.Text = ""
                txtValor.Text = "0,00"

            End If
        Catch ex As Cadastro.BLL.ObterRelacaoProdutosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Serviços.",
                                          "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                          "Informe o problema ao Suporte.",
                                          Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                          Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                ex.Message,
                                                Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                                Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
            picInfoCoi.Visible = False
        Finally
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Gets a location code, either from frmConsultaLocais (filtered by CClifor through a shared
    ''' field set before it opens) or from _oCLocal, then loads that location for the client in
    ''' dtPessoa row 0.
    ''' </summary>
    Public Sub ChamaFormPesquisaLocal(CClifor As Integer, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Integer = 0)
        Try
            Dim _CLocal As Integer = 0
            If ABRIRFORMPesquisaLOCAL Then
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
                oFormLocal = New VIew.Cadastros.frmConsultaLocais()
                oFormLocal.dtConfigGeral = dtConfigGeral
                oFormLocal.usuario = usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                VIew.Cadastros.frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                _CLocal = Val(VIew.Cadastros.frmConsultaLocais._sCLocal)
            Else
                _CLocal = _oCLocal
            End If

            ' A code of 0 or less means nothing was chosen, and both icons keep their current
            ' image and Tag.
            If (Val(_CLocal)) > 0 Then
                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo()
                Try
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString()), "", _CLocal, "", "", "")
                    ' If the query returns no rows, Rows(0) throws and the inner catch reverts the
                    ' farm icon.
                    cLocal = CInt(dtLocalCliente.Rows(0)("CLocal").ToString())
                    ' The Tag holds the icon state. "a" is re-evaluated here: "v" (green) when
                    ' both EndCob and BairCob are filled, otherwise "p" (black).
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0)("EndCob").ToString() <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString() <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If

                    ' A successful load marks the farm icon "a" with the blue image.
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                        ex.Message,
                                        Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                        Solar.Core.MessageBoxDefaultButton_.Button1)
                    frmModalGlobal.ShowDialog()
                    ' On failure a "v" state is kept with its image; any other state falls back to
                    ' "p" with the black image.
                    If picFazendaCliente.Tag = "v" Then
                        picFazendaCliente.Tag = "v"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                    Else
                        picFazendaCliente.Tag = "p"
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                    End If
                End Try
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                ex.Message,
                                Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            End If
        Finally
            ' The Finally block closes the wait indicator, which also covers an exception thrown
            ' while building the search form.
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboCCusto from the cost-center query. ccusto 0 is the default filter value passed to
    ''' the query.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)

        ' Clearing first keeps repeated calls from duplicating the entries.
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New Cadastro.BLL.ObterRelacaoCentroDeCustosBo()
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")

            ' A Nothing result shows a warning that no cost centers are registered, and the combo
            ' stays empty.
            If dtCentroDecustos Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            For Each row As DataRow In dtCentroDecustos.Rows
                Dim iCCusto As Integer
                Dim nCCusto As String
                ' Implicit conversion to Integer; a DBNull value here throws and is reported by
                ' the general catch.
                iCCusto = row("CCusto")
                nCCusto = row("NCusto").ToString
                ' Each entry is the five-digit zero-filled code, a space and the name, e.g. CCusto
                ' 3 with "Administrativo" gives "00003 Administrativo".
                cboCCusto.Items.Add(Extencao.ExtencaoSolar.ZeroFill(iCCusto.ToString(), 5) + " " + nCCusto.ToString())
            Next


        Catch ex As Cadastro.BLL.ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não Existem dados para Exibição",
                                      ex.Message,
                                      Solar.Core.MessageBoxButtons_.WarningOKCancelDetails,
                                      Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                                                ex.Message,
                                                Solar.Core.MessageBoxButtons_.ErrorOKCancelDetails,
                                                Solar.Core.MessageBoxDefaultButton_.Button1)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub


#End Region

#Region "Funções Generalizadas"


#End Region

End Class
