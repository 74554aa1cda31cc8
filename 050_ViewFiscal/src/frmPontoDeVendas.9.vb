' Supports the point-of-sale form's tax and seller lookups. It caches the full CFOP and CST lists,
' loads the CFOP rules for the selected internal operation (the first row of dtCOI), and turns the
' logged-in user's seller record into cash and PDV codes. DadosDoCST is the entry point for a
' product's tax situation: it checks that an operation is selected, records the CST's
' state-specific notes in ListaObssT, then calls DadosParaOTextoCFOP. That method normalizes the
' product's CST in dtProduto, picks the CFOP and ICMS base, and caches the DeOlhoNoImposto table.
' All methods share form-level tables and views and report failures through the shared modal
' frmModalGlobal.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region " Variaveis de instancia dos BO"

#End Region

#Region " Propriedades Publicas "


#End Region

 
    ''' <summary>
    ''' Queries the BO only while dvTodasCFOP is empty, so a filled cache is reused; an empty result
    ''' leaves it empty and the next call queries again.
    ''' </summary>
    Public Sub TodasCFOP()
        Try
            If (dvTodasCFOP.Count = 0) Then
                _ObterRelacaoCFOP = New ObterRelacaoCFOPBo
                dvTodasCFOP = ConvertDataTableParaDataView(_ObterRelacaoCFOP.ObterRelacaoCFOP("", "", ""))
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The BO reference is dropped on every path, including failures, before forcing a
            ' collection.
            _ObterRelacaoCFOP = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the CFOP rules for the COI code in the first row of dtCOI into dtCOICFOP. dtCOICFOP
    ''' keeps its previous contents when dtCOI is Nothing, and an empty dtCOI makes Rows(0) raise
    ''' into the Catch.
    ''' </summary>
    Sub ObterRelacaoCOICFOP_TEMP(Optional ByVal mostrarErro As Boolean = True)
        Try
            If dtCOI IsNot Nothing Then
                _ObterRelacaoCOICFOP = New ObterRelacaoCOICFOPBo
                dtCOICFOP = _ObterRelacaoCOICFOP.ObterRelacaoCOICFOP("", CInt(Val(dtCOI.Rows(0)("CCOi"))), "", "")
            End If
        Catch ex As Exception
            ' Callers passing False get a silent failure and must inspect dtCOICFOP themselves.
            If mostrarErro Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets codigoCaixa from column CGru and codigoPDV from column CList of the first returned row;
    ''' a CClifor of zero or less does nothing.
    ''' </summary>
    Public Sub RelacaoVendedor(ByVal CClifor As Integer)
        Try
            If Val(CClifor) > 0 Then
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = CClifor
                ' The id together with type "FUN" narrows the lookup to this person as an
                ' employee; the other three entities are passed empty.
                _Pessoa.Tipo = "FUN"

                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                ' A Nothing result is treated as a data-access failure and gets the support
                ' message rather than the setup hint.
                If dtVendedor Is Nothing Then
                    Throw New ObterRelacaoClientesExceptions()
                Else

                    If dtVendedor.Rows.Count > 0 Then
                        codigoCaixa = CInt(dtVendedor.Rows(0)("CGru").ToString())
                        codigoPDV = CInt(dtVendedor.Rows(0)("CList").ToString())
                    Else

                        ' With no linked employee, configuration key 572 in dv decides. A Dados
                        ' value of 1 runs a second query with the same BO settings, any other
                        ' value leaves both codes unchanged with no error, and a missing key
                        ' raises the setup message. The filter stays applied to dv after return.
                        filtro = "CHAVE = 572"

                        dv.RowFilter = filtro

                        If dv.Count > 0 Then

                            If CInt(dv(0).Row("Dados").ToString()) = 1 Then
                                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                                If dtVendedor.Rows.Count > 0 Then
                                    codigoCaixa = CInt(dtVendedor.Rows(0)("CGru").ToString())
                                    codigoPDV = CInt(dtVendedor.Rows(0)("CList").ToString())
                                Else
                                    Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                                End If
                            End If

                        Else
                            Throw New Exception("Você precisa vincular o usuario : " & usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbNewLine & "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                        End If

                    End If
                End If

            End If
        Catch wEx As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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
    ''' Returns True only when the whole path completes; the early exit to label 11 and any caught
    ''' exception both leave it False, and the Catch shows nothing.
    ''' </summary>
    Public Function DadosParaOTextoCFOP(Optional ByVal mostrarErro As Boolean = True) As Boolean

        DadosParaOTextoCFOP = False

        Try

            txtCFOP = ""

            ' Example: an empty CSt with COI CSTTP "60" becomes Right("00060", 3) = "060". This
            ' only happens when the COI code is above zero.
            If dtProduto.Rows(0)("CSt").ToString().Trim() = "" Then
                If Val(CInt(Val(dtCOI.Rows(0)("CCOi")))) > 0 Then
                    dtProduto.Rows(0)("CSt") = Microsoft.VisualBasic.Right("000" & dtCOI.Rows(0)("CSTTP").ToString().Trim(), 3)
                End If
            End If

            ' Fallback when the COI supplied nothing: "400" for Simples Nacional companies
            ' (optantepelosimplesnacional = 1), otherwise "40", which the padding below turns into
            ' "040".
            If dtProduto.Rows(0)("CSt").ToString().Trim() = "" Then
                If optantepelosimplesnacional = 1 Then
                    dtProduto.Rows(0)("CSt") = "400"
                Else
                    dtProduto.Rows(0)("CSt") = "40"
                End If
            End If

            If dtCOICFOP.Rows.Count = 0 Then
                ObterRelacaoCOICFOP_TEMP()
            End If

            If dtCOICFOP.Rows.Count = 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Configurações da Operação Interna Incompleta", "A tabela de relação entre as operações internas e o CFOP para este COI esta incompleta ou com dados insuficientes." & vbNewLine & "Não será possível prosseguir, contacte o suporte.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' Jumping to 11 leaves the Try, so Finally still releases the BOs and the function
                ' returns False.
                GoTo 11
            End If

            dtProduto.Rows(0)("CSt") = Microsoft.VisualBasic.Right("000" & dtProduto.Rows(0)("CSt").ToString().Trim(), 3)

            ' Without wildcards, LIKE matches the padded CST exactly, so "040" does not match a
            ' rule row holding "40".
            Dim filtro As String = "CCOi = " & CInt(Val(dtCOI.Rows(0)("CCOi"))) & " and CSt like '" & dtProduto.Rows(0)("CSt").ToString().Trim() & "'"

            Dim dvCOICFOP = New DataView(dtCOICFOP)
            dvCOICFOP.RowFilter = filtro

            ' Non-numeric ICMS bases are zeroed so the CDbl conversions below cannot fail on them.
            If Not IsNumeric(dtProduto.Rows(0)("BCICMS_EXT")) Then
                dtProduto.Rows(0)("BCICMS_EXT") = 0
            End If

            If Not IsNumeric(dtProduto.Rows(0)("BCICMS_INT")) Then
                dtProduto.Rows(0)("BCICMS_INT") = 0
            End If

            If dvCOICFOP.Count > 0 Then

                If IsNumeric(dtProduto.Rows(0)("BCICMS_INT")) Then
                    txtPBCICms = FormatNumber(CDbl(dtProduto.Rows(0)("BCICMS_INT").ToString()), 2)
                Else
                    txtPBCICms = FormatNumber(0, 2)
                End If

                Dim txtCST As Double = Val(dtProduto.Rows(0)("CSt").ToString().Trim())

                ' The negated chain is true when the CST equals any of 10, 30, 60, 70, 90, 201,
                ' 202, 203 or 500, or is 900; those get 5405 and all others get 5102. Example:
                ' "060" gives 60 and 5405, while "040" gives 40 and 5102.
                If Not (txtCST <> 10 AndAlso txtCST <> 30 AndAlso txtCST <> 60 AndAlso txtCST <> 90 AndAlso txtCST <> 70 AndAlso txtCST <> 201 AndAlso txtCST <> 202 AndAlso txtCST <> 203 AndAlso txtCST <> 500) OrElse txtCST = 900 Then
                    txtCFOP = "5405"
                Else
                    txtCFOP = "5102"
                End If

            End If

            ' The COI's Base supplies the ICMS base only when the product's internal base left it
            ' at zero.
            If dtCOI.Rows.Count > 0 Then
                If Not IsNumeric(dtCOI.Rows(0)("Base")) Then dtCOI.Rows(0)("Base") = 0
                If CDbl(dtCOI.Rows(0)("Base").ToString()) > 0 Then
                    If txtPBCICms = 0 Then
                        txtPBCICms = FormatNumber(CDbl(dtCOI.Rows(0)("Base").ToString()), 2)
                    End If
                Else
                    If txtPBCICms = 0 Then
                        txtPBCICms = FormatNumber(0, 2)
                    End If
                End If
            Else
                If txtPBCICms = 0 Then
                    txtPBCICms = FormatNumber(0, 2)
                End If
            End If

            ' A non-empty CCFOPDE on the first matching rule overrides the CFOP chosen above. When
            ' no rule matched, reading row 0 raises, and the Catch returns False with txtCFOP
            ' still empty.
            If dvCOICFOP(0).Row("CCFOPDE").ToString().Trim() <> "" Then
                txtCFOP = dvCOICFOP(0).Row("CCFOPDE").ToString().Trim()
            End If

            dvCOICFOP = Nothing

            GC.Collect()

            ' The DeOlhoNoImposto table for the company's UF is loaded once and reused while dvDOI
            ' has rows.
            If dvDOI Is Nothing OrElse dvDOI.Count = 0 Then
                _ObterDeOlhoNoImposto = New Solar.Fiscal.DeOlhoNoImposto
                _ObterDeOlhoNoImposto._pathApp = _pathApp
                dvDOI = New DataView
                dvDOI = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ConvertDataTableParaDataView(_ObterDeOlhoNoImposto.ObterDeOlhoNoImposto(DadosEmpresaLogada.UF))
            End If

            DadosParaOTextoCFOP = True

        Catch ex As Exception
            _ObterRelacaoCOICFOP = Nothing
            GC.Collect()
        Finally
            _ObterRelacaoCOICFOP = Nothing
            _ObterDeOlhoNoImposto = Nothing
            GC.Collect()
        End Try

11:

    End Function

    ''' <summary>
    ''' Returns True whenever no exception escapes, whatever DadosParaOTextoCFOP returned, because
    ''' the final assignment overwrites that result. Caught errors show a message and return False.
    ''' </summary>
    Public Function DadosDoCST(ByVal CST As String) As Boolean
        Try
            DadosDoCST = False
            If dtCOI.Rows.Count = 0 Then
                Throw New Exception("Primeiro você deve selecionar uma operação interna.!!!")
            Else
                If dvTodasCST.Count = 0 Then TodasCST()
                ' The CST is padded to three digits, so "60" is searched as 060. The filter stays
                ' on dvTodasCST afterwards.
                filtro = "CST = " & Microsoft.VisualBasic.Right("000" & CST.Trim(), 3)
                dvTodasCST.RowFilter = filtro
                If dvTodasCST.Count > 0 Then dtCST = dvTodasCST.ToTable()
            End If

            ' dtCST is assigned only when the filter finds a row; otherwise its earlier value is
            ' what gets checked here.
            If dtCST Is Nothing Then
                Throw New ObterRelacaoCSTExceptions
            Else
                If dtCST.Rows.Count = 0 Then
                    Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & CST)
                Else
                    ' The notes come from columns named after the company's UF, for example
                    ' SP_Obs1 and SP_Obs2 for UF "SP".
                    obsSt1 = dtCST.Rows(0)(DadosEmpresaLogada.UF.Trim() & "_Obs1").ToString()
                    obsSt2 = dtCST.Rows(0)(DadosEmpresaLogada.UF.Trim() & "_Obs2").ToString()
                    ' Entries take the form "CST-note", and the Contains checks keep each pair
                    ' listed once across calls.
                    If ListaObssT.Items.Contains(CST & "-" & obsSt1) = False Then ListaObssT.Items.Add(CST & "-" & obsSt1)
                    If ListaObssT.Items.Contains(CST & "-" & obsSt2) = False Then ListaObssT.Items.Add(CST & "-" & obsSt2)
                    DadosDoCST = DadosParaOTextoCFOP()
                End If
            End If
            DadosDoCST = True
        Catch wEx As ObterRelacaoCSTExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Function


End Class
