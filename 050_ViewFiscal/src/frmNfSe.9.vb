' Backs the NFS-e form: it opens the person and COI lookup dialogs and copies the chosen code into
' form fields, writes edited item values back into the selected product grid row, loads a
' customer's e-mails and looks up service item descriptions. The methods share form state, chiefly
' dtPessoa, dtVendedor, qRowSelecionada and the reusable message box frmModalGlobal.
' RelacionaEmailsPessoa reads row 0 of dtPessoa, so a person must already be loaded, for example
' through ChamaFormPesquisaPessoa and RelacaoPessoa. AlteraValorDoGrid writes to whatever row
' qRowSelecionada points at, so that index must be valid before it is called.
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Key.EmpresaBLL
Imports Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Vendas.BLL

Imports Solar.Fiscal.Integracao.Email
Imports VIew.Cadastros
Imports View.Financeiro

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

#Region "Atributos"

    'FORM MODAL GLOBAL

    '#### FORMULÁRIO DE PESQUISA COI

    '#### FORMULÁRIO DE PESQUISA PESSOA

    '#### DATATABLE PESSOA

    '#### DATATABLE VENDEDOR

    '#### EMAILS DO CLIENTE::

    '### OBTER DESCRIÇÂO DO ITEM/LEI

#End Region

#Region "Propriedades"

#End Region

#Region "Metodos"


#Region "FUNÇÕES GERAIS"

    ''' <summary>
    ''' CHAMA FORMULÀRIO DE PESQUISA DE PESSOAS
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal quePessoa As TipoPessoa = TipoPessoa.Todos)

        ' The wait screen is closed before ShowDialog so it does not sit over the modal lookup,
        ' and the Finally block closes it again so an error while building the form does not leave
        ' it open.
        Try

            'INICIA TELA DE ESPERA
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = Me.dtConfigGeral
            oFormPessoa.usuario = Me.usuario
            oFormPessoa.DadosEmpresaLogada = Me.DadosEmpresaLogada
            ' The flag is copied only when it is 1; otherwise the lookup form keeps its own value.
            If (Me.bloquarVisaoClientesBloqueados = 1) Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If
            'FINALIZA TELA DE ESPERA
            Wait.BLL.Wait.Close()
            'ABRE FORMULÀRIO MODAL DE CONSULTA PESSOAS
            oFormPessoa.ShowDialog()

            ' An empty, zero or non-numeric code means nothing was chosen, so the form fields are
            ' left untouched.
            If Val(oFormPessoa.CClifor) > 0.0 Then

                If quePessoa = TipoPessoa.Funcionario Then

                    ' The code is zero-filled to 5 characters and followed by two spaces and the
                    ' name; Left(…, 5) then takes back just those five characters for the vendor
                    ' lookup.
                    Me.txtCVend.Text = ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString(), 5) & Space(2) & oFormPessoa.NClifor.ToString()

                    Me.RelacaoVendedor(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))

                    ' If the first lookup returns no rows it is repeated once with the same code;
                    ' an empty result after that is not reported.
                    If Me.dtVendedor.Rows.Count = 0 Then

                        Me.RelacaoVendedor(ExtencaoSolar.Left(txtCVend.Text.ToString().Trim(), 5))

                    End If

                Else

                    ' Non-employee lookups fill the client field and dtPessoa the same way,
                    ' including the single repeat when nothing is found.
                    Me.txtCClifor.Text = ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString(), 5) & Space(2) & oFormPessoa.NClifor.ToString()

                    Me.RelacaoPessoa(ExtencaoSolar.Left(txtCClifor.Text.ToString().Trim(), 5), "")

                    If Me.dtPessoa.Rows.Count = 0 Then

                        Me.RelacaoPessoa(ExtencaoSolar.Left(txtCClifor.Text.ToString().Trim(), 5), "")

                    End If
                End If


            End If

        Catch ex As Exception
            ' Any error while building or reading the lookup is shown in the shared message box
            ' instead of propagating.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            'FINALIZA TELA DE ESPERA
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the COI lookup; the filter values and the selected result are written and read through
    ''' the class name frmCOnsultaCOI, not through the oFormCOI instance.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI()

        Try

            'INICIA TELA DE ESPERA
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormCOI = New frmCOnsultaCOI

            oFormCOI.dtConfigGeral = Me.dtConfigGeral
            oFormCOI.usuario = Me.usuario

            'DADOS OPERAÇÂO PARA FORM INICIAR
            frmCOnsultaCOI._ScboClass = "NF"
            frmCOnsultaCOI._ScboTipo = "TODOS"
            oFormCOI.DadosEmpresaLogada = Me.DadosEmpresaLogada

            'FINALIZA TELA DE ESPERA
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()

            ' With no selection, cboCOi and obsCoi keep their previous values; the field is
            ' selected and focused in either case.
            If Val(frmCOnsultaCOI._sCCoi) > 0.0 Then '// SE TIVER ALGUM VALOR SELECIONADO NA CONSULTA

                Me.cboCOi.Text = ExtencaoSolar.ZeroFill(frmCOnsultaCOI._sCCoi.ToString(), 5) & Space(2) & frmCOnsultaCOI._sNcoi.ToString()
                obsCoi = frmCOnsultaCOI._ObsCoi
                ' CInt(Val(...)) turns the code text into the integer used for the lookup.
                Me.RelacaoCOI(CInt(Val(frmCOnsultaCOI._sCCoi)))
            End If
            Me.cboCOi.SelectAll()
            Me.cboCOi.Focus()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()
        Finally
            'FINALIZA TELA DE ESPERA
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' APÒS ALTERAR O PRODUTO NO GRID CHAMAR ESTA FUNÇÂO PARA SALVAR  A ALTERAÇÂO EM MEMÒRIA
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AlteraValorDoGrid()

        ' When btnPesquisar's Tag is "sim" the grid is not written.
        If Me.btnPesquisar.Tag = "sim" Then
            Exit Sub
        End If

        If dgvProdutos.RowCount = 0 Then
            Exit Sub
        End If

        Dim sTotalNota As Double

        ' The confirmation appears only while chkPergunta is unchecked, and only No stops the
        ' save; Yes and Cancel both go on.
        If chkPergunta.Checked = False Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Deseja mesmo Fazer Alterações ?.", Solar.Core.Msg.TrocaItemNota _
                                & vbNewLine & "Que é : " & Me.dgvProdutos.Rows(qRowSelecionada).Cells("NProd").Value.ToString() _
                                & "-" & Me.dgvProdutos.Rows(qRowSelecionada).Cells("NProd").Value.ToString(), Solar.Core.MetroMessageBoxButtons.YesNoCancel, Solar.Core.MetroMessageBoxIcon.Error)

            frmModalGlobal.ShowDialog()

            'PEGAR RESPOSTA DA AÇÂO DO USUARIO ANTES DE DECIDIR QUAL AÇÂO TOMAR
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    ' Focus returns to the form and the grid row stays as it was.
                    Me.Select()
                    Exit Sub
            End Select
        End If

        ' Item total is quantity times unit value minus discount, e.g. 3 × 10.50 − 1.50 = 30.00,
        ' shown with two decimals in txtVTotProd.
        sTotalNota = ExtencaoSolar.isNumero(Me.txtQuant.Text.Trim()) * ExtencaoSolar.isNumero(Me.txtValor.Text.Trim())
        sTotalNota -= ExtencaoSolar.isNumero(Me.txtvDesc.Text.Trim())

        Me.txtVTotProd.Text = FormatNumber(sTotalNota, 2).ToString()
        Me.txtDeducoes.Text = FormatNumber(Me.txtDeducoes.Text, 2).ToString()

        ' Every value goes into row qRowSelecionada by column name, so each named column must
        ' exist in dgvProdutos.
        With Me.dgvProdutos
            'RECEBE NOVOS VALORES COM REGRA DE NEGOCIO DEVIDA

            .Rows.Item(qRowSelecionada).Cells.Item("CProd").Value = ExtencaoSolar.ZeroFill(txtCProd.Text.Trim(), 5)
            .Rows.Item(qRowSelecionada).Cells.Item("NProd").Value = txtNProd.Text.Trim()

            .Rows.Item(qRowSelecionada).Cells.Item("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtQuant.Text.Trim()), 2).ToString()
            ' subTotal is read back from txtVTotProd, so the row holds the same rounded total the
            ' field shows.
            .Rows.Item(qRowSelecionada).Cells.Item("subTotal").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtVTotProd.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtQuant.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("vUnCom").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValor.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("DescontoIncondicionado").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtvDesc.Text.Trim()), 2).ToString()
            ' Other withholdings are always reset to zero when a row is edited.
            .Rows.Item(qRowSelecionada).Cells.Item("OutrasRetencoes").Value = "0.00"
            .Rows.Item(qRowSelecionada).Cells.Item("ValorDeducoes").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtDeducoes.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("ValorPis").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValorPis.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("ValorCofins").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValorCofins.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("ValorCsll").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValorCsll.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("ValorInss").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValorInss.Text.Trim()), 2).ToString()
            .Rows.Item(qRowSelecionada).Cells.Item("ValorIr").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtValorIr.Text.Trim()), 2).ToString()


            .Rows.Item(qRowSelecionada).Cells.Item("Aliquota").Value = FormatNumber(ExtencaoSolar.isNumero(Me.txtAliquota.Text.Trim()), 2).ToString()
            ' Only the first five characters of the item/law field are kept in Column1.
            .Rows.Item(qRowSelecionada).Cells.Item("Column1").Value = ExtencaoSolar.Left(Me.txtItemLei.Text.Trim(), 5)

            ' AliquotaISSQN keeps the rate of the last edited row as a two-decimal string.
            Me.AliquotaISSQN = FormatNumber(ExtencaoSolar.isNumero(Me.txtAliquota.Text.Trim()), 2).ToString()
        End With

        ' TotalizaItem runs last, after the row already holds the new values.
        TotalizaItem()
    End Sub


    ''' <summary>
    ''' Loads dtEmails for the person in row 0 of dtPessoa; with a zero code the previous dtEmails
    ''' is kept. An empty dtPessoa makes Rows(0) throw, which lands in the general handler.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()
        Try

            If Val(Me.dtPessoa.Rows(0).Item("CClifor")) > 0 Then

                Me.dtEmails = New DataTable()
                ' A new business object is created on each call and released in Finally, where a
                ' garbage collection is also forced.
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo()
                Me.dtEmails = Me._ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(Me.dtPessoa.Rows(0).Item("CClifor"))), "", "", "")
            End If

        Catch ex As ObterRelacaoEmailsClienteExceptions
            ' Errors from the e-mail lookup name the record's NClifor in the message title; any
            ' other error gets a generic title.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & Me.dtPessoa.Rows(0).Item("NClifor").ToString(),
                                                               ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.",
                                                               ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the node whose name equals the class name EnviarLoteRpsSincronoResposta, so the node
    ''' searched for follows that type's name.
    ''' </summary>
    Public Function CarregarStringDeXMLNFSe(ByVal arquivoXml As String) As String
        Dim resposta As String

        resposta = Solar.Fiscal.FuncoesXml.ObterNodeDeArquivoXml(GetType(EnviarLoteRpsSincronoResposta).Name, arquivoXml)

        Return resposta

    End Function

    ''' <summary>
    ''' Normalises the item code before the lookup and returns the first matching description in
    ''' upper case, or the fixed not-found text when nothing matches or the lookup raises
    ''' ObterItemLeiExceptions.
    ''' </summary>
    Public Function ObterItemLei(item As String) As String

        Dim retorno As String = "NÃO ENCONTRAMOS A DESCRIÇÃO DESTE ITEM/LEI EM NOSSA BASE DE DADOS"
        Dim dt As New DataTable()

        Try

            Dim resultadoFormatado As String = item
            ' The length is taken from the untrimmed text, while the dot test below uses the
            ' trimmed text.
            Dim qtdeCaracter As Integer = resultadoFormatado.Length
            '#### ESTOU INSERINDO MANUALMENTE A PONTO
            If item.Trim().Contains(".") = False Then

                ' Only 3- and 4-character codes without a dot get one inserted; other lengths are
                ' looked up as given.
                Select Case qtdeCaracter
                    Case 3 '101

                        ' "101" becomes "1.01".
                        resultadoFormatado = ExtencaoSolar.Left(resultadoFormatado, 1) & "." & resultadoFormatado.Substring(1, 2)
                    Case 4 '1201

                        ' "1201" becomes "12.01".
                        resultadoFormatado = ExtencaoSolar.Left(resultadoFormatado, 2) & "." & resultadoFormatado.Substring(2, 2)
                End Select
            End If

            If ExtencaoSolar.Left(resultadoFormatado.Trim(), 1) = "0" Then
                item = item.TrimStart("0"c)
            End If

            item = resultadoFormatado
            ' Other exception types are not caught here; they propagate after Finally releases the
            ' table and business object.
            _ObterItemLei = New ObterItemLeiBo()
            dt = _ObterItemLei.ObterItemLei(item, "")
            If dt.Rows.Count > 0 Then
                retorno = dt.Rows(0)("Descricao").ToString().ToUpper()
            End If

        Catch ex As ObterItemLeiExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados ItemLei116!", ex.Message, Solar.Core.MetroMessageBoxButtons.OK, Solar.Core.MetroMessageBoxIcon.Error)
            frmModalGlobal.ShowDialog()

        Finally
            dt = Nothing
            _ObterItemLei = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function


#End Region

#End Region


End Class
