' Fills the service-order form's client, seller and location data through modal search forms or
' direct codes. Business objects load the results into form-level tables such as dtPessoa,
' dtVendedor and dtLocalCliente, and each client's state is shown through icon images whose Tag
' holds a short code ("p", "v", "a", "vv") that later calls test. RelacaoPessoa has to fill
' dtPessoa first, because the phone, email and location methods read dtPessoa.Rows(0). Each method
' creates its business objects on entry, sets them to Nothing in Finally and calls GC.Collect.
' Failures are shown in a MetroMessageBox and are not rethrown.
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Solar.Core
Imports Vendas.BLL
Imports Solar.Core.Utils
Imports Loguin.Entidades
Imports Solar.Core.Encrypt
Imports Solar.Form.Base.Utils
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Wait.BLL

Imports Entidades = Key.Entidades
Imports Exceptions = Key.Exceptions
Imports Business = Key.BLL
Imports Entities = Key.Entidades

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the cost centres for the given code, where 0 is the default, and leaves indexX holding
    ''' a cost-centre code; a missing table is reported as an alert and not as an error.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        Dim row As DataRow
        Dim codCusto As Integer
        Dim NCusto As String

        ' Reset happens before the Try, so indexX stays 0 when the query fails or the table has no
        ' rows.
        indexX = 0


        Try

            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo

            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto)

            If dtCentroDecustos Is Nothing Then
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            ' Each pass overwrites indexX, so after the loop it holds the CCusto of the last row;
            ' rows 3, 7 and 12 leave indexX = 12.
            For Each row In dtCentroDecustos.Rows
                codCusto = row.Item("CCusto")
                NCusto = row.Item("NCusto").ToString
                indexX = codCusto
            Next

        Catch ex1 As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex1.Message, Global.Solar.Core.Enums.TipoModal.modalAlerta)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search modally and writes the chosen code and name into the seller box when
    ''' quePessoa is Funcionario, or into the client box for any other type, then runs the matching
    ''' lookup.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional quePessoa As TipoPessoa = TipoPessoa.Todos)

        Try
            ' The wait screen is closed before ShowDialog so it does not cover the modal search;
            ' Finally closes it again when an error happens before that point.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            'associando os parametros de configuração

            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            ' Only the value 1 is passed on; any other value leaves the search form's own setting
            ' in place.
            If bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If

            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()


            ' Val turns a blank or non-numeric code, such as after a cancelled search, into 0, so
            ' nothing is filled in.
            If Val(oFormPessoa.CClifor) > 0 Then


                If quePessoa = TipoPessoa.Funcionario Then

                    ' The box text is the ZeroFill(5) code, two spaces and the name. Left(5) on
                    ' the next line reads the code back and CInt converts it, so "00042  JOAO"
                    ' gives 42.
                    txtCVend.Text = oFormPessoa.CClifor.ToString.ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString

                    RelacaoVendedor(CInt(txtCVend.Text.ToString.Trim.Left(5)))


                Else

                    txtCClifor.Text = oFormPessoa.CClifor.ToString.ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString
                    RelacaoPessoa(CInt(txtCClifor.Text.ToString.Trim.Left(5)))
                End If

            End If

            ' The timer is switched on at every path that reaches this line, including a cancelled
            ' search; an exception skips it.
            tm2.Enabled = True


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Picks a client location, either from the locations search filtered by CClifor or directly
    ''' from _oCLocal when ABRIRFORMPesquisaLOCAL is False. It then loads that location and marks
    ''' the location icon with Tag "a".
    ''' </summary>
    Public Sub ChamaFormPesquisaLocal(CClifor As Integer, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Integer = 0)

        Try

            Dim _cLocal As Integer = 0

            If ABRIRFORMPesquisaLOCAL Then

                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

                oFormLocal = New VIew.Cadastros.frmConsultaLocais
                'associando os parametros de configuração

                oFormLocal.dtConfigGeral = dtConfigGeral
                oFormLocal.usuario = usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                oFormLocal.CClifor = CClifor


                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                ' A blank _sCLocal gives 0, which skips the whole lookup below.
                _cLocal = Val(oFormLocal._sCLocal)
            Else
                _cLocal = _oCLocal

            End If

            If Val(_cLocal) > 0 Then

                _LocalCliente = New ObterLocalClienteBo

                Try
                    ' The client code comes from dtPessoa and not from the CClifor parameter, so
                    ' RelacaoPessoa must have loaded a row first. The middle argument is left at
                    ' its default.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, , _cLocal)

                    ' An empty result makes Rows(0) throw, which lands in the inner Catch and
                    ' reverts the location icon.
                    cLocal = dtLocalCliente.Rows(0).Item("CLocal").ToString

                    ' The billing icon is only recalculated while its Tag is "a": it turns green
                    ' ("v") when both EndCob and BairCob are filled, and black ("p") otherwise.
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then

                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If

                    ' Tag "a" marks a chosen location. While it is set, RelacaoPessoa leaves this
                    ' icon and the billing icon unchanged and reuses dtLocalCliente.
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
                    frmModalGlobal.ShowDialog()


                    ' A failed load keeps the "v" image when the tag was "v". Any other tag,
                    ' including "a", goes back to black "p".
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
            ' This handles failures outside the inner block, such as building or showing the
            ' search form, and uses the same icon rollback.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()


            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Vende


            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto

            End If



        Finally
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Looks up a seller by code and shows it in txtCVend and oVendedor. It returns at once for
    ''' codes of 0 or less.
    ''' </summary>
    Public Sub RelacaoVendedor(CClifor As Integer)

        Try

            If Val(CClifor) <= 0 Then
                Exit Sub
            End If

            ' Empty Cliente, Funcionario and Fornecedor entities go with a Pessoa that has only
            ' IdClifor set, so the query filters by that code alone.
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Entidades.Pessoa
            _Cliente = New Entidades.Cliente
            _Funcionario = New Entidades.Funcionario
            _Fornecedor = New Entidades.Fornecedor


            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes

            If dtVendedor Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            If dtVendedor.Rows.Count > 0 Then
                ' CInt turns the padded code back into a plain number, so this text has no leading
                ' zeros: "00042" becomes "42  NAME".
                txtCVend.Text = CInt(dtVendedor.Rows(0).Item("CClifor").ToString.ZeroFill(5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                oVendedor = CInt(dtVendedor.Rows(0).Item("CClifor").ToString.ZeroFill(5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
            Else
                ' With no match, the search reopens for Funcionario, and that search calls this
                ' method again with the new choice. This repeats until a code returns a row or the
                ' search is cancelled.
                ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
            End If


        Catch ex1 As ObterRelacaoClientesExceptions
            ' A missing table shows a fixed support message instead of the exception text.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()
        Finally
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing

            _Fornecedor = Nothing

            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the phone numbers of the person in dtPessoa into dtFones. It needs dtPessoa with at
    ''' least one row, otherwise Rows(0) throws and the generic error box is shown.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()

        Try

            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then
                Exit Sub
            End If

            ' dtFones is replaced by the business object's result on the next lines, so the empty
            ' table only remains if that call throws.
            dtFones = New DataTable
            _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
            dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(Val(dtPessoa.Rows(0).Item("CClifor")))


        Catch ex1 As ObterRelacaoEmailsClienteExceptions
            ' The message itself reads dtPessoa.Rows(0) again for the person's name.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString, ex1.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the e-mail addresses of the person in dtPessoa into dtEmails. RelacaoPessoa calls it
    ''' only for people whose name does not contain "CONSUMIDOR".
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()

        Try
            ' The same precondition as the phone lookup applies: dtPessoa needs a first row, and a
            ' code of 0 or less returns without querying.
            If Val(dtPessoa.Rows(0).Item("CClifor")) <= 0 Then
                Exit Sub
            End If
            dtEmails = New DataTable
            _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
            dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(dtPessoa.Rows(0).Item("CClifor")))

        Catch ex1 As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0).Item("NClifor").ToString, ex1.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a person by name, or by code when the name is blank. It fills txtCClifor and
    ''' dtPessoa, may refuse blocked records, loads e-mails and sets every client icon from the
    ''' first row found.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")

        Try

            ' A non-blank name takes priority. The code is only checked when the name is blank,
            ' and a code of 0 or less then clears the box and returns.
            If NCLifor.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    txtCClifor.Text = ""
                    Exit Sub
                End If
            End If

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Entidades.Pessoa
            _Cliente = New Entidades.Cliente
            _Funcionario = New Entidades.Funcionario
            _Fornecedor = New Entidades.Fornecedor

            If NCLifor.Trim = "" Then
                _Pessoa.IdClifor = CClifor
            Else
                _Pessoa.NCliFor = NCLifor.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes

            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If

            If dtPessoa.Rows.Count > 0 Then

                ' Names containing "CONSUMIDOR" (case-sensitive) skip the block check, the e-mail
                ' load and all icon updates below. They only get their text written.
                If Not dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") Then

                    ' Refusal needs the sales lock switched on, the visibility setting equal to 1,
                    ' and any of Lock, NHabil or Desab true on the record.
                    If usarBloqueioEmVendas Then
                        If bloquarVisaoClientesBloqueados = 1 Then
                            If CBool(dtPessoa.Rows(0).Item("Lock")) OrElse CBool(dtPessoa.Rows(0).Item("NHabil")) OrElse CBool(dtPessoa.Rows(0).Item("Desab")) Then
                                frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbNewLine & "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbNewLine & "Esta situação pode ser contornada pela Chave de Configuração 562.", Global.Solar.Core.Enums.TipoModal.modalAlerta)
                                frmModalGlobal.ShowDialog()
                                txtCClifor.Text = ""
                                ' Setting dtPessoa to Nothing makes later phone, e-mail or
                                ' location calls fail until a new lookup succeeds.
                                dtPessoa = Nothing
                                Exit Sub
                            End If
                        End If
                    End If

                    RelacionaEmailsPessoa()
                End If

                txtCClifor.Text = dtPessoa.Rows(0).Item("CClifor").ToString.ZeroFill(5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString

                If Not dtPessoa.Rows(0).Item("NClifor").ToString.Contains("CONSUMIDOR") Then

                    ' Tag "a", set by ChamaFormPesquisaLocal, keeps the billing icon. Otherwise it
                    ' starts black and turns green only when both EndCob and BairCob are filled.
                    If picEnderecoCobranca.Tag Is "a" Then
                        ' Não modificar o estado da imagem.
                    Else
                        picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                        picEnderecoCobranca.Tag = "p"

                        If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        End If
                    End If

                    If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                        picObsdoCliente.Image = My.Resources.detalhes128Verde
                        picObsdoCliente.Tag = "v"
                    Else
                        picObsdoCliente.Image = My.Resources.detalhes128Preto
                        picObsdoCliente.Tag = "p"
                    End If

                    ' A FatuAcimaDE value above 0 according to isNumero shows the red icon with
                    ' Tag "vv".
                    If dtPessoa.Rows(0).Item("FatuAcimaDE").ToString.isNumero > 0 Then
                        picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                        picFaturarAcima.Tag = "vv"
                    Else
                        picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        picFaturarAcima.Tag = "p"
                    End If

                    ' Only A, B and C have images. Any other non-empty value leaves the VIP icon
                    ' and its Tag as they were.
                    If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then
                        Select Case dtPessoa.Rows(0).Item("Conc").ToString
                            Case "A"
                                picVIp.Image = My.Resources.vip128Azul
                                picVIp.Tag = "a"
                            Case "B"
                                picVIp.Image = My.Resources.vip128Verde
                                picVIp.Tag = "v"
                            Case "C"
                                picVIp.Image = My.Resources.vip128Vermelho
                                picVIp.Tag = "vv"
                        End Select
                    Else
                        picVIp.Image = My.Resources.vip128Preto
                        picVIp.Tag = "p"
                    End If

                    If CBool(dtPessoa.Rows(0).Item("Lock")) Then
                        picStatus.Image = My.Resources.StatusBloqueado128
                        picStatus.Tag = "vv"
                    Else
                        picStatus.Image = My.Resources.StatusOK128
                        picStatus.Tag = "v"
                    End If

                    ' Unless a location was chosen (Tag "a"), all locations of the client are
                    ' queried. The icon turns "v" when at least one exists.
                    If picFazendaCliente.Tag Is "a" Then
                        ' Não modificar o estado da imagem.
                    Else
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                        picFazendaCliente.Tag = "p"

                        _LocalCliente = New ObterLocalClienteBo
                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(dtPessoa.Rows(0).Item("CClifor").ToString, "", 0)

                        If dtLocalCliente.Rows.Count > 0 Then
                            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                            picFazendaCliente.Tag = "v"
                        End If
                    End If

                    picVeiculosClientes.Image = My.Resources.car_insurance
                    picVeiculosClientes.Tag = "p"

                    Dim _ObterVeiculosCliente As ObterVeiculosClienteBo = New ObterVeiculosClienteBo
                    _Local = New Entidades.CLI_LOCAL
                    _Veiculo = New Entidades.CLI_VEIC

                    ' The shared _Pessoa is reused with the code read back from the first five
                    ' characters of txtCClifor.
                    _Pessoa.IdClifor = Val(txtCClifor.Text.Trim.Left(5))

                    ' When the location icon was "a", dtLocalCliente still holds the chosen
                    ' location, so vehicles are filtered by it. Otherwise the client's first
                    ' location is used, and with no rows CLocal keeps its default.
                    If dtLocalCliente.Rows.Count > 0 Then
                        _Local.CLocal = Val(dtLocalCliente.Rows(0).Item("CLocal").ToString.Trim)
                    End If

                    _ObterVeiculosCliente._Pessoa = _Pessoa
                    _ObterVeiculosCliente._Cli_Local = _Local
                    _ObterVeiculosCliente._Cli_Veic = _Veiculo

                    dtVeiculos = _ObterVeiculosCliente.ObterVeiculosCliente

                    ' The vehicle icon changes only when at least one vehicle is returned. It
                    ' stays on the default image with Tag "p" otherwise.
                    If dtVeiculos IsNot Nothing Then
                        If dtVeiculos.Rows.Count > 0 Then
                            picVeiculosClientes.Image = My.Resources.car_insurance__1_
                        End If
                    End If

                    _ObterVeiculosCliente = Nothing
                End If

            Else
                ' No matching person clears the box and sets the billing and location icons to
                ' black.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""
            End If

        Catch ex2 As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex2.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

        Catch ex1 As ObterRelacaoClientesExceptions
            ' On failure every client icon goes back to its neutral image with Tag "p", so no icon
            ' from the previous client stays on screen.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
            picVeiculosClientes.Image = My.Resources.car_insurance
            picVeiculosClientes.Tag = "p"

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Global.Solar.Core.Enums.TipoModal.modalErro)
            frmModalGlobal.ShowDialog()

            picEnderecoCobranca.Image = My.Resources.cobranca128Preto
            picEnderecoCobranca.Tag = "p"
            picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
            picFazendaCliente.Tag = "p"
            picObsdoCliente.Image = My.Resources.detalhes128Preto
            picObsdoCliente.Tag = "p"
            picVIp.Image = My.Resources.vip128Preto
            picVIp.Tag = "p"
            picFaturarAcima.Image = My.Resources.faturarAcimade128preto
            picFaturarAcima.Tag = "p"
            picStatus.Image = My.Resources.StatusNaoDefinido128
            picStatus.Tag = "p"
            picVeiculosClientes.Image = My.Resources.car_insurance
            picVeiculosClientes.Tag = "p"

        Finally
            ' All business objects and entities are released here, including after the early Exit
            ' Sub of a blocked record.
            _AlterarDadosSeletivosPessoaBo = Nothing
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub


End Class
