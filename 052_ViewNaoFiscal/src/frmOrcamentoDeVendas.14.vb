' Handles the client tab and record deletion of the sales quote form. RelacaoPessoa looks up one
' person by code or name into the form field dtPessoa, applies the blocked-visibility rule, fills
' txtCClifor and sets the indicator pictures. Each picture's Tag records the colour shown ("p",
' "v", "vv" or "a"). DadosDOVendedorConfig reads a default seller from configuration key 572 in
' the shared view dv. ExcluirRegistro deletes the document in txtDoc, then its product rows, then
' writes a log line.
Imports Vendas.BLL
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Loguin.BLL
Imports RPT.Vendas.Generic
Imports ChamaBoleto.BLL
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Vendas.BLL.OrcamentoVenda
Imports Wait.BLL
Imports Key.EmpresaBLL
Imports Generic.BLL.EmailBo
Imports Cadastro
Imports Cadastro.View.Cadastros
Imports Key.LOG


Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

    'inicio Aba cliente


    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0, Optional NCLifor As String = "")
        Try
            ' An empty name together with a code of zero or less is treated as no selection: the
            ' box is cleared and no query runs.
            If NCLifor.Trim = "" Then
                If Val(CClifor) <= 0 Then
                    txtCClifor.Text = ""
                    Exit Sub
                End If
            End If
            ' The business object and entity objects are created fresh on each call, and the
            ' Finally block always sets them back to Nothing.
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' A non-empty name takes precedence, and the code is then ignored, so RelacaoPessoa(5,
            ' "ANA") searches by "ANA" only.
            If NCLifor.Trim = "" Then
                _Pessoa.IdClifor = CClifor
            Else

                _Pessoa.NCliFor = NCLifor.Trim
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' A Nothing result is turned into ObterRelacaoClientesExceptions so that its handler
            ' below resets every indicator picture.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If
            If dtPessoa.Rows.Count > 0 Then
                ' Rows whose name contains "CONSUMIDOR" skip the block check, the e-mail load and
                ' the indicator updates; only the text box is filled.
                If dtPessoa.Rows(0)("NClifor").ToString.Contains("CONSUMIDOR") = False Then
                    If usarBloqueioEmVendas = True Then
                        If bloquarVisaoClientesBloqueados = 1 Then
                            ' The person is hidden when Lock or NHabil is True, or when Desab is
                            ' True. For example, Lock False and NHabil True is hidden. This check
                            ' runs only when usarBloqueioEmVendas is set and
                            ' bloquarVisaoClientesBloqueados equals 1.
                            If Not (CBool(dtPessoa.Rows(0)("Lock")) = False AndAlso CBool(dtPessoa.Rows(0)("NHabil")) = False) OrElse CBool(dtPessoa.Rows(0)("Desab")) = True Then
                                frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbCrLf & _
                                                                     "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbCrLf & _
                                                                     "Esta situação pode ser contornada pela Chave de Configuração 562.",
                                                                     6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                txtCClifor.Text = ""
                                ' Clearing both the box and dtPessoa leaves no hidden person
                                ' selected after the message.
                                dtPessoa = Nothing
                                Exit Sub
                            End If
                        End If
                    End If

                    RelacionaEmailsPessoa()
                End If
                ' The code is padded by ZeroFill(5) and joined to the name with two spaces.
                txtCClifor.Text = dtPessoa.Rows(0)("CClifor").ToString.ZeroFill(5) & "  " & dtPessoa.Rows(0)("NClifor").ToString
                If dtPessoa.Rows(0)("NClifor").ToString.Contains("CONSUMIDOR") = False Then

                    ' When the Tag is "a", the picture is left as it is. Otherwise it is reset to
                    ' black and turns green only when both EndCob and BairCob are non-empty.
                    If picEnderecoCobranca.Tag Is "a" Then
                    Else
                        picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                        picEnderecoCobranca.Tag = "p"

                        If dtPessoa.Rows(0)("EndCob").ToString <> "" Then
                            If dtPessoa.Rows(0)("BairCob").ToString <> "" Then
                                picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                picEnderecoCobranca.Tag = "v"

                            End If
                        End If
                    End If

                    If dtPessoa.Rows(0)("Obs").ToString <> "" Then
                        picObsdoCliente.Image = My.Resources.detalhes128Verde
                        picObsdoCliente.Tag = "v"
                    Else
                        picObsdoCliente.Image = My.Resources.detalhes128Preto
                        picObsdoCliente.Tag = "p"
                    End If

                    ' FatuAcimaDE is passed through isNumero before CDbl. Any amount above zero
                    ' shows the red "vv" icon.
                    If CDbl(isNumero(dtPessoa.Rows(0)("FatuAcimaDE").ToString)) > 0 Then
                        picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                        picFaturarAcima.Tag = "vv"
                    Else
                        picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                        picFaturarAcima.Tag = "p"
                    End If

                    If dtPessoa.Rows(0)("Conc").ToString <> "" Then
                        ' A maps to blue, B to green and C to red. Any other non-empty value
                        ' matches no case, so the previous image and Tag stay.
                        Select Case dtPessoa.Rows(0)("Conc").ToString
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

                    ' CBool on a DBNull Lock value throws, which lands in the generic handler and
                    ' resets the pictures.
                    If CBool(dtPessoa.Rows(0)("Lock")) = True Then
                        picStatus.Image = My.Resources.StatusBloqueado128
                        picStatus.Tag = "vv"
                    Else
                        picStatus.Image = My.Resources.StatusOK128
                        picStatus.Tag = "v"
                    End If

                    ' The same "a" rule as the billing picture applies. Otherwise the farm icon
                    ' turns green when at least one location row exists for the client code.
                    If picFazendaCliente.Tag Is "a" Then
                    Else
                        picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                        picFazendaCliente.Tag = "p"

                        _LocalCliente = New ObterLocalClienteBo
                        dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString), "", 0, "", "", "")
                        If dtLocalCliente.Rows.Count > 0 Then
                            picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                            picFazendaCliente.Tag = "v"
                        End If
                    End If
                End If

            Else
                ' When no person is found, only the billing and farm pictures are reset; the other
                ' indicators keep their earlier state.
                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                picEnderecoCobranca.Tag = "p"
                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                picFazendaCliente.Tag = "p"
                txtCClifor.Text = ""
            End If


        Catch cm As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", cm.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Catch ce As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & _
                                                 "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' On a lookup failure all six indicators are reset, and the status icon shows "not
            ' defined" rather than OK or blocked.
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

            Exit Sub
        Catch ex As Exception
            ' Any other error, including cast failures on row values, gets the same full reset as
            ' the lookup failure.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
            Exit Sub
        Finally
            ' Runs even after Exit Sub, so every path releases the lookup objects before forcing a
            ' collection.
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

    Public Sub DadosDOVendedorConfig()
        ' The filter is left applied to the shared dv after this method returns.
        filtro = "CHAVE = 572"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' Only the first matching row is used. Its Dados text must convert with CInt, or the
            ' exception propagates to the caller.
            RelacaoVendedor(CInt(dv(0).Row("Dados").ToString))
        End If
    End Sub

    Public Sub ExcluirRegistro()
        Try
            ' Resetting retorno keeps a True value from an earlier call from carrying over if the
            ' constructor below throws.
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo
            ' The document number is the trimmed txtDoc text. A False return becomes an exception,
            ' so the product rows are not deleted and no log line is written.
            retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, False, True, "", "", False, "", 0, 0, 0, False, "")
            If retorno = False Then
                Throw New ExcluirDocumentoNFeExceptions
            End If

            ' Product rows are removed only after the document deletion has succeeded.
            Excluir_EX_PRODUTODoc(False, True)
            _log = New KeyLog
            ' The third log argument combines user code, user name and the short date passed
            ' through PreparaStringNFe.
            Dim Empresa As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            ' The message is pipe-separated: document, application user, Windows user name and
            ' full timestamp.
            msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' The log is written under the LOG folder beneath _pathApp.
            _log.Log(_pathApp & "\LOG\", msgLog, Empresa)
            _log = Nothing
            GC.Collect()
        Catch ge As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ge.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
