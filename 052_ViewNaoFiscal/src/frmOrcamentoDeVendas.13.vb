' Handles choosing a person, a seller and a delivery place for the sales-quote form, and loads
' that person's linked data into form-level tables. ChamaFormPesquisaPessoa opens a modal person
' search and sends the chosen code to RelacaoVendedor, RelacaoPessoa or RelacaoPessoaSimples,
' depending on the requested type and mode. When a lookup finds no row, RelacaoVendedor and
' RelacaoPessoaSimples reopen the search, so the two sides call each other until a row is found or
' the dialog returns no code. ChamaFormPesquisaLocal, RelacionaTelefonesPessoa and
' RelacionaEmailsPessoa all read the customer code from the first row of dtPessoa, so that table
' must already be filled. Business objects are held in form fields that each method creates and
' then clears in its Finally block.
Imports Key.Entidades
Imports VIew.Cadastros
Imports Solar.Core
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Hides the conversion panel, total panel and Converti column and resets the total first, so
    ''' they end up visible only through the parameter-mode branch below. With quePessoa Funcionario
    ''' the seller field is filled; with any other value the customer field is filled, or the
    ''' parameter field when noParametro is True.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional quePessoa As TipoPessoa = TipoPessoa.Todos, Optional noParametro As Boolean = False)

        Try

            pnConvert.Visible = False
            txtTotalConverter.Text = "0,00"
            pnTotalSelecionado.Visible = False
            dgNFProcessos.Columns("Converti").Visible = False

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = Me.dtConfigGeral
            oFormPessoa.usuario = Me.usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The blocked-clients restriction is copied only when it is 1; otherwise the search
            ' form keeps its own value.
            If Me.bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If
            ' The wait window is closed before ShowDialog so it does not stay over the modal
            ' search; Finally closes it again in case building the form throws first.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            ' Val gives 0 for an empty or zero code, which means the dialog ended without a
            ' selection, and no field is filled.
            If Val(oFormPessoa.CClifor) > 0 Then
                If quePessoa = TipoPessoa.Funcionario Then
                    ' The text is the ZeroFill(5) code, two spaces, then the name, and Left(...,5)
                    ' takes the code back out of it for the lookup; this relies on the code
                    ' occupying the first five characters.
                    txtCVend.Text = oFormPessoa.CClifor.ToString.ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString

                    RelacaoVendedor(ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                Else
                    If Not noParametro Then
                        txtCClifor.Text = oFormPessoa.CClifor.ToString.ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString
                        RelacaoPessoa(ExtencaoSolar.Left(txtCClifor.Text.ToString.Trim, 5), "")
                    Else
                        txtParametro1.Text = oFormPessoa.CClifor.ToString.ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString
                        RelacaoPessoaSimples(ExtencaoSolar.Left(txtParametro1.Text.ToString.Trim, 5))

                        pnConvert.Visible = True
                        pnTotalSelecionado.Visible = True
                        dgNFProcessos.Columns("Converti").Visible = True
                        cboFiltrar.SelectedIndex = 3

                        Call Relaciona()
                    End If
                End If
            End If

            ' Runs even when nothing was selected: outside parameter mode the tm2 timer is
            ' started, and in parameter mode focus goes back to the parameter box instead.
            If Not noParametro Then
                tm2.Enabled = True
            Else
                txtParametro1.Focus()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The place comes from the frmConsultaLocais dialog, or directly from _oCLocal when
    ''' ABRIRFORMPesquisaLOCAL is False. The customer code and the selected place are exchanged
    ''' through members reached on the frmConsultaLocais type itself rather than on the oFormLocal
    ''' instance.
    ''' </summary>
    Public Sub ChamaFormPesquisaLocal(CClifor As Int32, Optional ABRIRFORMPesquisaLOCAL As Boolean = True, Optional _oCLocal As Int32 = 0)
        Try
            Dim iLocal As Int32 = 0

            If ABRIRFORMPesquisaLOCAL Then
                Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

                oFormLocal = New frmConsultaLocais
                oFormLocal.dtConfigGeral = Me.dtConfigGeral
                oFormLocal.usuario = Me.usuario
                oFormLocal.DadosEmpresaLogada = DadosEmpresaLogada
                frmConsultaLocais.CClifor = CClifor
                Wait.BLL.Wait.Close()
                oFormLocal.ShowDialog()
                ' Val turns an empty or non-numeric selection into 0, which skips the lookup
                ' below.
                iLocal = CInt(Val(frmConsultaLocais._sCLocal))
            Else
                iLocal = _oCLocal
            End If

            If Val(iLocal) > 0 Then
                _LocalCliente = New ObterLocalClienteBo

                Try
                    ' The lookup uses the customer code from dtPessoa's first row, not the CClifor
                    ' parameter. If no place row comes back, Rows(0) throws and the inner Catch
                    ' handles it.
                    dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0)("CClifor").ToString), "", iLocal, "", "", "")
                    cLocal = CInt(dtLocalCliente.Rows(0)("CLocal").ToString)

                    ' The billing icon is re-evaluated only while its Tag is "a". It becomes green
                    ' with Tag "v" when both EndCob and BairCob are non-empty, and black with Tag
                    ' "p" otherwise.
                    If picEnderecoCobranca.Tag = "a" Then
                        If dtPessoa.Rows(0)("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0)("BairCob").ToString <> "" Then
                            picEnderecoCobranca.Image = My.Resources.Resources.cobranca128Verde
                            picEnderecoCobranca.Tag = "v"
                        Else
                            picEnderecoCobranca.Image = My.Resources.Resources.cobranca128Preto
                            picEnderecoCobranca.Tag = "p"
                        End If
                    End If

                    ' A successful lookup always leaves the farm icon blue with Tag "a".
                    picFazendaCliente.Tag = "a"
                    picFazendaCliente.Image = My.Resources.Resources.FazendaCliente128Azul

                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
                    frmModalGlobal.ShowDialog()

                    ' On failure, a Tag that is already "v" keeps "v" with the
                    ' FazendaCliente128Vende image; any other Tag becomes "p" with the black
                    ' image.
                    If picFazendaCliente.Tag = "v" Then
                        picFazendaCliente.Tag = "v"
                        picFazendaCliente.Image = My.Resources.Resources.FazendaCliente128Vende
                    Else
                        picFazendaCliente.Tag = "p"
                        picFazendaCliente.Image = My.Resources.Resources.FazendaCliente128Preto
                    End If
                End Try
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

            If picFazendaCliente.Tag = "v" Then
                picFazendaCliente.Tag = "v"
                picFazendaCliente.Image = My.Resources.Resources.FazendaCliente128Vende
            Else
                picFazendaCliente.Tag = "p"
                picFazendaCliente.Image = My.Resources.Resources.FazendaCliente128Preto
            End If
        Finally
            ' Clears the business object, forces a collection and closes the wait window on every
            ' path, including when no dialog was opened.
            _LocalCliente = Nothing
            GC.Collect()
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the person by code and writes it to txtParametro1. If no row matches, it reopens
    ''' the search in customer parameter mode, and that search calls back here with the new choice.
    ''' </summary>
    Public Sub RelacaoPessoaSimples(CClifor As Int32)
        Try
            If Val(CClifor) > 0 Then
                dtPessoaS = New DataTable
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo

                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                ' Only IdClifor is given a value; the Cliente, Funcionario and Fornecedor objects
                ' are attached blank.
                _Pessoa.IdClifor = CClifor
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtPessoaS = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' A Nothing result is turned into ObterRelacaoClientesExceptions so that the
                ' dedicated support message is shown instead of the generic one.
                If dtPessoaS Is Nothing Then
                    Throw New ObterRelacaoClientesExceptions
                End If

                If dtPessoaS.Rows.Count > 0 Then
                    ' CInt drops the ZeroFill padding, so code 42 with name ANA is written as "42
                    ' ANA".
                    txtParametro1.Text = CInt(CType(dtPessoaS.Rows(0)("CClifor").ToString.ZeroFill(5), String)) & "  " & dtPessoaS.Rows(0)("NClifor").ToString
                Else
                    ChamaFormPesquisaPessoa(TipoPessoa.Cliente, True)
                End If

                ' The conversion controls are shown even after the re-search branch, whether or
                ' not that search returned a person.
                pnConvert.Visible = True
                pnTotalSelecionado.Visible = True
                dgNFProcessos.Columns("Converti").Visible = True
                cboFiltrar.SelectedIndex = 3

            End If

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                             "Informe o problema ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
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
    ''' Same lookup as RelacaoPessoaSimples, but for the seller: the result goes to dtVendedor, and
    ''' both txtCVend and oVendedor receive the same code-and-name text.
    ''' </summary>
    Public Sub RelacaoVendedor(CClifor As Int32)
        Try
            If Val(CClifor) > 0 Then
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo

                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                _Pessoa.IdClifor = CClifor
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                If dtVendedor Is Nothing Then
                    Throw New ObterRelacaoClientesExceptions
                End If

                If dtVendedor.Rows.Count > 0 Then
                    txtCVend.Text = CInt(CType(dtVendedor.Rows(0)("CClifor").ToString.ZeroFill(5), String)) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                    oVendedor = CInt(CType(dtVendedor.Rows(0)("CClifor").ToString.ZeroFill(5), String)) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                Else
                    ' No match reopens the search in Funcionario mode, which calls back here with
                    ' the new choice. The cycle stops once a row is found or the dialog returns no
                    ' code.
                    ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                End If

            End If

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                             "Informe o problema ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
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
    ''' Loads the phone list of the person in dtPessoa's first row into dtFones; a zero code leaves
    ''' dtFones as it was.
    ''' </summary>
    Public Sub RelacionaTelefonesPessoa()
        Try
            ' If dtPessoa has no rows, Rows(0) throws inside the Try and the generic Catch shows
            ' "Erro Inesperado".
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtFones = New DataTable
                _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo

                dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")

            End If

        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' The typed Catch puts the person's name from dtPessoa in the title and shows the
            ' exception text as the message.
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the phone loader, but fills dtEmails.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()
        Try
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtEmails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo

                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")

            End If

        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString, ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the business object is cleared; dtEmails keeps the loaded rows for the rest of
            ' the form.
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try

    End Sub

#End Region

End Class
