' Prints duplicatas for the documents ticked in the grid, registers a minimal client from a name,
' adds cash and received-payment entries, and deletes an open receivable. Each database operation
' follows one pattern: create a BLL object, hand it an entity through form-level fields, call its
' add or delete method, show a MetroMessageBox on failure, write a line under _pathApp\LOG\ on
' success, then set the fields to Nothing. The methods share frmModalGlobal, _log, msgLog, usuario
' and DadosEmpresaLogada, and the print reads the client record that DadosPessoa leaves in
' dtPessoa.
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Partial Public Class meupinto
    Inherits System.Windows.Forms.Form



#Region "Imprimir Documentos Selecionados..."
    ''' <summary>
    ''' rotina de impressão em DPL
    ''' </summary>
    Sub ImprimirDPLSelecionados()
        ' Never assigned, so it holds 0 when the observation loop compares against linhaObs - 1.
        Dim linhaObs As Byte
        Try
            ' Both tables are rebuilt on each call so rows from an earlier print do not carry
            ' over, and so they can join the new DataSet below, since a DataTable may belong to
            ' only one DataSet.
            dtEmpresaCarne = New RPT.Financeiro.Areceber_1.DSCarneeDPL.dtEmpresaDataTable()
            dtDPL = New RPT.Financeiro.Areceber_1.DSCarneeDPL.dtDPLDataTable()
            Dim ds As New DataSet
            Dim dr As DataRow


            ' A single company row serves as the report header, built from the logged-in company's
            ' data.
            dr = dtEmpresaCarne.NewRow()
            dr.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString().Trim()
            dr.Item("Fant") = DadosEmpresaLogada.Fant.ToString().Trim()
            dr.Item("End") = DadosEmpresaLogada.End.ToString().Trim()
            dr.Item("Bair") = DadosEmpresaLogada.Bair.ToString().Trim()
            dr.Item("Cid") = DadosEmpresaLogada.Cid.ToString().Trim()
            dr.Item("UF") = DadosEmpresaLogada.UF.ToString().Trim()
            dr.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString().Trim)
            dr.Item("Fone") = DadosEmpresaLogada.Fone.ToString().Trim()
            dr.Item("Email") = DadosEmpresaLogada.email.ToString().Trim()
            ' The CGC field may hold either a CNPJ or a CPF. Its digits are checked as a CNPJ, and
            ' anything that fails that check is formatted as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString().Trim, True, True)) = True Then
                dr.Item("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString().Trim)
            Else
                dr.Item("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString().Trim)
            End If

            dr.Item("IE") = DadosEmpresaLogada.IE.ToString().Trim()


            dtEmpresaCarne.Rows.Add(dr)
            ' AcceptChanges marks the new row as unchanged before the table is handed to the
            ' report.
            dtEmpresaCarne.AcceptChanges()

            Dim tot As Double = 0
            For i As Integer = 0 To Me.dvDocumentos.Columns.Count - 1
            Next

            ' Only rows whose Selecionar cell is checked produce a duplicata row, one per
            ' document.
            For i As Integer = 0 To Me.dvDocumentos.Rows.Count - 1
                Dim Taga As Boolean = CBool(Me.dvDocumentos.Rows(i).Cells("Selecionar").Value)
                If Taga = True Then
                    'preenchimento dos dados do Boleto
                    dr = dtDPL.NewRow()
                    dr.Item("CClifor") = Me.dvDocumentos.Rows(i).Cells("CClifor").Value.ToString
                    'Hora para as informações do pagador
                    DadosPessoa(CInt(dr.Item("CClifor")), "", "")
                    dr.Item("NCliFor") = Trim(dtPessoa.Rows(0)("NClifor").ToString)
                    dr.Item("End") = Trim(dtPessoa.Rows(0)("End").ToString)
                    dr.Item("Bair") = Trim(dtPessoa.Rows(0)("Bair").ToString)
                    dr.Item("Cid") = Trim(dtPessoa.Rows(0)("Cid").ToString)
                    dr.Item("UF") = Trim(dtPessoa.Rows(0)("UF").ToString)
                    dr.Item("CEP") = Trim(dtPessoa.Rows(0)("CEP").ToString())
                    dr.Item("Postal") = ""
                    Dim Fone1 As String = dtPessoa.Rows(0)("FOne1").ToString().Trim()
                    dr.Item("Fone1") = Fone1
                    dr.Item("Celular") = dtPessoa.Rows(0)("Celu")
                    dr.Item("Praca") = Trim(dtPessoa.Rows(0)("Cid").ToString)
                    Dim cpftxt As String = ""
                    ' The CPF column is tried first. If it yields no digits, or reading it throws,
                    ' the digits of the CGC column are used instead.
                    Try
                        cpftxt = PegaNUmerodeumaString(dtPessoa.Rows(0)("CPF").ToString())
                        If cpftxt.Trim = "" Then
                            cpftxt = PegaNUmerodeumaString(dtPessoa.Rows(0)("CGC").ToString())
                        End If

                    Catch ex As Exception
                        cpftxt = PegaNUmerodeumaString(dtPessoa.Rows(0)("CGC").ToString())
                    End Try

                    ' Exactly 14 digits marks a company document: for example, 12.345.678/0001-90
                    ' gives 12345678000190. In that case CGC fills both the CGC and CPF fields and
                    ' the RG column goes into IE. Any other length stores the CPF in both fields
                    ' and moves IE into RG.
                    If cpftxt.Trim.Length = 14 Then
                        dr.Item("CGC") = Trim(dtPessoa.Rows(0)("CGC").ToString())
                        dr.Item("IE") = Trim(dtPessoa.Rows(0)("RG").ToString())
                        dr.Item("CPF") = Trim(dtPessoa.Rows(0)("CGC").ToString())
                        dr.Item("RG") = ""
                    Else
                        dr.Item("CGC") = Trim(dtPessoa.Rows(0)("CPF").ToString())
                        dr.Item("IE") = ""
                        dr.Item("CPF") = Trim(dtPessoa.Rows(0)("CPF").ToString())
                        dr.Item("RG") = Trim(dtPessoa.Rows(0)("IE").ToString()) & ""
                    End If
                    Dim strLista As String
                    ' The emission date goes through its short-date text before its month and year
                    ' are taken, so MesAno ends up as a two-digit month, a slash and a four-digit
                    ' year.
                    strLista = FormatDateTime(CDate(Me.dvDocumentos.Rows(i).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                    dr.Item("MesAno") = Format(Month(CDate(strLista)), "00") + "/" + Format(Year(CDate(strLista)), "0000")
                    ' The installment number comes from the last three characters of Doc, keeping
                    ' only digits: for example, a Doc of 1234/02 gives /02, which becomes 02.
                    dr.Item("Parcela") = PegaNUmerodeumaString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(Me.dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim, 3))
                    dr.Item("Demis") = FormatDateTime(CDate(Me.dvDocumentos.Rows(i).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                    ' Total comes from the txtBaixar text box, so every selected row carries the
                    ' same figure, rounded to two decimals.
                    dr.Item("Total") = FormatNumber(isNumero(Me.txtBaixar.Text.Trim.ToString), 2)
                    dr.Item("Doc") = Me.dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim
                    dr.Item("DVenc") = FormatDateTime(CDate(Me.dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateFormat.ShortDate)
                    ' Valor and the amount in words both come from the outstanding Saldo, not from
                    ' an original document value.
                    dr.Item("Valor") = FormatNumber(isNumero(Me.dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim), 2)
                    dr.Item("JuroDia") = FormatNumber(isNumero(Me.dvDocumentos.Rows(i).Cells("Juro").Value.ToString.Trim), 2)

                    Dim strext As String
                    strext = Extenco(CDec(Me.dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim))
                    dr.Item("Extenso") = UCase(strext)

                    'Adicionando endereço de cobrança...
                    dr.Item("EndCob") = dtPessoa.Rows(0)("EndCob").ToString
                    dr.Item("BairCob") = dtPessoa.Rows(0)("bairCob").ToString
                    dr.Item("UFCob") = dtPessoa.Rows(0)("ufCob").ToString
                    dr.Item("CepCob") = dtPessoa.Rows(0)("CepCob").ToString
                    ' Because linhaObs is 0, the branch that appends the balance does not run, and
                    ' each of the four passes sets Obs to the document number followed by a line
                    ' break.
                    For TxtObs As Integer = 0 To 3
                        If TxtObs = linhaObs - 1 Then
                            dr.Item("Obs") = dr.Item("Obs") & Me.dvDocumentos.Rows(i).Cells("Doc").Value.ToString & " " & Me.dvDocumentos.Rows(i).Cells("Saldo").Value.ToString & vbCrLf
                        Else
                            dr.Item("Obs") = Me.dvDocumentos.Rows(i).Cells("Doc").Value.ToString & vbCrLf
                        End If
                    Next

                    dtDPL.Rows.Add(dr)
                    dtDPL.AcceptChanges()
                End If

            Next
            Dim tpImpr As Byte = 0
            ' A No result gives tpImpr 0, and every other result, including closing the dialog,
            ' gives 1. The value is passed to the report form as its last argument.
            frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é SUA !!!", "Escolha como quer imprimir sua Duplicata ?", 5, 0, "1 VIA", "2 VIAS", False, False, "")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    tpImpr = 0
                Case Else
                    tpImpr = 1
            End Select


            ' The tables go into a fresh DataSet with the duplicatas first and the company header
            ' second.
            ds = Nothing
            ds = New DataSet()
            ds.Tables.Add(dtDPL)
            ds.Tables.Add(dtEmpresaCarne)

            Dim vis_Rel_FormDpl As New RPT.Financeiro.Areceber_1.frmDPLAR()
            vis_Rel_FormDpl.executavelUninfe = executavelUninfe
            ' This second construction replaces the instance created above. The report receives
            ' the app path, user, company, connection string, titles, general configuration, the
            ' DataSet and the copy choice.
            vis_Rel_FormDpl = New RPT.Financeiro.Areceber_1.frmDPLAR(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Duplicatas ", "(a Receber). ", "Duplicatas (a Receber)", True, "", Nothing, dtConfigGeral, ds, tpImpr)
            vis_Rel_FormDpl.ShowInTaskbar = False
            ' Show is non-modal, so this method returns while the report window stays open.
            vis_Rel_FormDpl.Show()

        Catch ex As Exception
            ' The wait indicator is closed before the error dialog opens so it does not sit over
            ' the message; Finally closes it again.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Select Case frmModalGlobal.ShowDialog()
                Case DialogResult.OK
            End Select
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Registers a client from a bare name: person type F, category CLI, the name in uppercase as
    ''' both legal and trade name, country 1058 BRASIL and tax code 9. The empty Cliente and
    ''' Fornecedor entities travel with it through AdicionarFornecedorBo.
    ''' </summary>
    Sub CadastrarPessoa(ByVal nomepessoa As String)
        Try

            _Pessoa = New Pessoa
            _Fornecedor = New Fornecedor
            _Cliente = New Cliente
            _incluirFornecedor = New Cadastro.BLL.AdicionarFornecedorBo

            'DADOS GERAIS DO CONTROLE
            _Pessoa.Pessoa = "F"
            _Pessoa.Tipo = "CLI"
            _Pessoa.NCliFor = nomepessoa.ToString.Trim.ToUpper
            _Pessoa.Fant = nomepessoa.ToString.Trim.ToUpper
            ' The registration date is today's date in short format.
            _Fornecedor.DCad = FormatDateTime(CDate(Now()), DateFormat.ShortDate)
            _Pessoa.CPais = "1058"
            _Pessoa.NPais = "BRASIL"

            _Fornecedor.tTributo = 9

            _incluirFornecedor._Pessoa = _Pessoa
            _incluirFornecedor._Fornecedor = _Fornecedor
            _incluirFornecedor._Cliente = _Cliente

            ' A False result is turned into an exception, so it reaches the same Catch and message
            ' box as any other failure.
            retorno = _incluirFornecedor.AdicionarFornecedor

            If retorno = False Then
                Throw New Cadastro.BLL.AdicionarClienteExceptions("Não conseguimos INCLUIR O NOVO CADASTRO DE PESSOA !!!.")
            End If

            _log = New Key.LOG.KeyLog
            ' The Tarefa key combines user code, user name and today's date passed through
            ' PreparaStringNFe. The log line is written only after a successful insert.
            Dim Tarefa As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString(), True, True)
            msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, Tarefa)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Select Case frmModalGlobal.ShowDialog()
                Case DialogResult.OK

            End Select
        Finally
            ' The entity fields are cleared whether or not the insert succeeded;
            ' _incluirFornecedor is left as it is.
            _Cliente = Nothing

            _Fornecedor = Nothing

            _Pessoa = Nothing

        End Try
    End Sub



    ''' <summary>
    ''' Returns the result of AdicionarCX_CAIXA. Only AdicionarCX_CAIXAExceptions is caught here, so
    ''' any other exception passes to the caller after Finally has run.
    ''' </summary>
    Function AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, ByVal Doc As String) As Boolean
        Dim res = False
        Try

            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo

            ' The caller's entity is stored in the shared _CX_CAIXA field and then handed to the
            ' BLL object; Finally clears the field again.
            _CX_CAIXA = _oCX_CAIXA


            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA


            res = _AdicionarCX_CAIXA.AdicionarCX_CAIXA


            ' A False result shows a message naming the entry's own Doc, while the log uses the
            ' Doc argument, so the two can differ.
            If res = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                Select Case frmModalGlobal.ShowDialog()
                    Case DialogResult.OK

                End Select

            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Select Case frmModalGlobal.ShowDialog()
                Case DialogResult.OK

            End Select
        Finally
            ' The log is written in Finally but only when the insert returned True, so a failed or
            ' thrown insert leaves no log line.
            If res = True Then
                _log = New Key.LOG.KeyLog
                Dim Tarefa As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, Tarefa)
                _log = Nothing
            End If

            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
        Return res

    End Function

    ''' <summary>
    ''' Same flow as AdicionarMovimentoCaixa, applied to received-payment entries: it returns the
    ''' BLL result and catches only AdicionarCX_RECEBIDASExceptions.
    ''' </summary>
    Function AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS, ByVal doc As String) As Boolean
        Dim res As Boolean = False
        Try
            _AdicionarCX_RECEBIDAS = New Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo

            _CX_RECEBIDAS = _oCX_RECEBIDAS


            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS


            res = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS


            If res = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & doc & " para esta operação.", 2, 0, "", "", False, False, "")
                Select Case frmModalGlobal.ShowDialog()
                    Case DialogResult.OK

                End Select

            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Select Case frmModalGlobal.ShowDialog()
                Case DialogResult.OK

            End Select
        Finally
            ' A log line is written only for a successful insert, with the caller's doc in the
            ' message.
            If res = True Then
                _log = New Key.LOG.KeyLog
                Dim Tarefa As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString(), True, True)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, Tarefa)
                _log = Nothing
            End If

            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
        Return res
    End Function


#Region "Excluir Documento em Aberto..."
    ''' <summary>
    ''' funçaõ para excluir os lançamentos em aberto recebimentos clientes
    ''' </summary>
    Function ExcluirAreceber() As Boolean
        ' Returns False without any message when the document box is empty or the delete button's
        ' Tag check does not pass.
        Dim res As Boolean = False
        Try

            _ExcluirAReceber = New Global.Financeiro.BLL.ExcluirAReceberBo

            If txtDocumento.Text.Trim() <> "" Then
                If btnExcluir.Tag Is "sim" Then

                    _Areceber = New AReceber
                    ' The record to delete is chosen by the ID in lblID. Text that CInt cannot
                    ' convert throws, is shown in the Catch, and the method returns False.
                    _Areceber.ID = CInt(lblID.Text.Trim)
                    _ExcluirAReceber._Areceber = _Areceber
                    res = _ExcluirAReceber.ExcluirAReceber
                    If res = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Não conseguimos excluir o registro selecionado.", 2, 0, "", "", False, False, "")
                        Select Case frmModalGlobal.ShowDialog()
                            Case DialogResult.OK

                        End Select
                    Else
                        ' The success log names the document from txtDocumento, not the ID that
                        ' was actually deleted.
                        _log = New Key.LOG.KeyLog
                        Dim Tarefa As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString(), True, True)
                        msgLog = "Excluiu Contas a Receber pela Operação Documento : " & Me.txtDocumento.Text.Trim.ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                        _log.Log(_pathApp & "\LOG\", msgLog, Tarefa)
                        _log = Nothing
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Select Case frmModalGlobal.ShowDialog()
                Case DialogResult.OK

            End Select
        Finally
            ' Only the BLL object is cleared here; _Areceber keeps the last entity used.
            _ExcluirAReceber = Nothing
            GC.Collect()

        End Try
        Return res
    End Function
#End Region
End Class
