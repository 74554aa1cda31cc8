' Fills the purchase-entry item fields from a product DataTable and opens a product search dialog
' whose result feeds that filling. It also loads the user's permissions for the ENTRADAS module,
' the CST and CFOP lookup views and the COI-to-CFOP relation, then picks the item's CFOP and ICMS
' base percentage. The methods share form-level state: dtProduto, dtProdutoTmp, dtCOI, dtCOICFOP,
' dtPessoa, strUFNF and the coiMaucadastrado flag. dtCOI must hold a row before the COI relation
' or CFOP routines run, and DadosParaOTextoCFOP reads row 0 of dtProduto. Most failures are logged
' under _pathApp\LOG\ and then shown in a modal message box.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Key.BLL
Imports Loguin.Entidades
Imports Key.Entidades

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies row 0 of the given table into the item fields; cprod and ref are not read, so only
    ''' dts and CARREGAROUTRASINFORMACOES change the outcome.
    ''' </summary>
    Public Sub DadosProduto_DATAVIEW(Optional cprod As Integer = 0, Optional ByVal ref As String = "", Optional CARREGAROUTRASINFORMACOES As Boolean = True, Optional ByVal dts As DataTable = Nothing)
        Try
            dtProdutoTmp = dts


            GC.Collect()

            If dtProdutoTmp.Rows.Count > 0 Then
                ' Left-pads the CST to three digits, e.g. "60" becomes "00060" and Right keeps
                ' "060".
                txtCST.Text = Strings.Right("000" & dtProdutoTmp.Rows(0).Item("CST").ToString.ToString.Trim, 3)
                If CARREGAROUTRASINFORMACOES Then
                    DadosDoCST(Val(txtCST.Text))
                End If
                ' The flag can be set during DadosDoCST; when it is true the remaining fields keep
                ' their earlier values.
                If coiMaucadastrado Then
                    Exit Sub
                End If


                txtNCM.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                txtUN2.Text = dtProdutoTmp.Rows(0).Item("UN").ToString.Trim
                txtCProd.Text = dtProdutoTmp.Rows(0).Item("CProd").ToString
                txtRef.Text = dtProdutoTmp.Rows(0).Item("Ref").ToString.Trim
                txtNProd.Text = dtProdutoTmp.Rows(0).Item("NProd").ToString.Trim
                txtCest.Text = dtProdutoTmp.Rows(0).Item("RETVD").ToString.Trim
                ' Quantities and stock use 2 decimals while the unit price and fiscal stock use
                ' 10, so fractional costs are not rounded away on screen.
                txtQEmb.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QEmb").ToString.Trim), 2)
                txtvUnCOM.Text = FormatNumber(CDbl(dtProdutoTmp.Rows(0).Item("VPromo").ToString.Trim), 10)

                txtFISICO.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fisico").ToString.Trim), 2)
                txtFISCAL.Text = FormatNumber(CDbl(dtProdutoTmp.Rows(0).Item("Fiscal").ToString.Trim), 10)


                Try
                    ' A blank or non-date last-purchase value throws here and is replaced by the
                    ' empty date mask rather than aborting the whole fill.
                    txtUCompra_.Text = FormatDateTime(CDate(dtProdutoTmp.Rows(0).Item("DUCom").ToString.Trim), DateFormat.ShortDate)
                Catch ex As Exception
                    txtUCompra_.Text = "__/__/____"
                End Try


                txtCMC_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2)


                Dim Index As Integer = 1
                Dim CSTPIS As String
                CSTPIS = dtProdutoTmp.Rows(0).Item("CSTPIS").ToString.Trim
                ' A positive PIS CST selects the first combo item whose text starts with it, e.g.
                ' "50" picks the entry beginning "50"; otherwise index 1 is used. FindString
                ' returns -1 when nothing matches.
                If CSTPIS.Trim <> "" AndAlso Val(CSTPIS) > 0 Then
                    Index = cboPIS.FindString(CSTPIS)
                Else
                    Index = 1
                End If
                ' The condition is true when the COI is a transfer, a return or a miscellaneous
                ' operation; those cases force the "70" option.
                If Not (CBool(dtCOI.Rows(0)("Transf")) = False AndAlso CBool(dtCOI.Rows(0)("Devol")) = False) OrElse CBool(dtCOI.Rows(0)("Diverso")) Then
                    Index = cboPIS.FindString("70")
                    cboPIS.Text = "70 Operação de Aquisição sem Direito a Crédito"
                End If
                ' SelectedIndex is applied last, so the item it points to replaces the text set
                ' just above.
                cboPIS.SelectedIndex = Index


                ' The ICMS rate is reset to zero for each newly loaded product.
                txtpICMS.Text = "0,00"


            End If
        Catch ex As Exception

            _log = New Key.LOG.KeyLog
            Dim _rotinaErroLog As String = "Erros View.Compras"
            ' The log line joins origin, message, stack trace, user code and name, Windows user
            ' and timestamp, separated by "|".
            msgLog = "Erro Origem DadosProduto_DATAVIEW" & vbNewLine & _
                     ex.Message & vbNewLine & _
                     ex.StackTrace & "|" & _
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                     Environment.UserName & "|" & _
                     FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _rotinaErroLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", "Erro Inesperado na tentativa de coletar dados Do Produto da Relação Temporária" & vbNewLine & ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try

    End Sub
#Region "Buscar Produto"

    ''' <summary>
    ''' TonoCprod is not read; CarregarProdutoTela decides whether the chosen product is loaded into
    ''' the fields.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal TonoCprod As Boolean = True, Optional CarregarProdutoTela As Boolean = True)


        Try

            ' The wait window is closed before the modal search opens so it does not stay over the
            ' dialog; Finally closes it again if setup throws first.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos

            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao


            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            ' Code and reference boxes are locked after any search, even if the user picked
            ' nothing.
            txtCProd.Enabled = False
            txtRef.Enabled = False

            ' Val returns 0 for an empty or non-numeric code, so a cancelled search leaves the
            ' code and name boxes as they were.
            If Val(oFormProduto._CProd) > 0 Then
                txtCProd.Text = oFormProduto._CProd.ToString
                txtNProd.Text = oFormProduto._NProd.ToString
            End If

            If CarregarProdutoTela Then
                'Agora chama a Procedure que vai coletar todos os dados do Produto.
                If txtCProd.Text.Trim <> "" Then
                    ' The search form's own table becomes dtProduto, which DadosParaOTextoCFOP
                    ' later reads and edits.
                    dtProduto = oFormProduto.dtProduto
                Else
                    Exit Sub
                End If
                If dtProduto.Rows.Count = 0 Then
                    Exit Sub
                End If
                DadosProduto_DATAVIEW(CInt(txtCProd.Text), , , dtProduto)
                ' Timer2 starts only after the fields are filled successfully.
                Timer2.Enabled = True
            End If

        Catch ex As Exception

            _log = New Key.LOG.KeyLog
            Dim _rotinaErroLog As String = "Erros View.Compras"
            msgLog = "Erro Origem ChamaFormPesquisaProduto" & vbNewLine & _
                     ex.Message & vbNewLine & _
                     ex.StackTrace & "|" & _
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                     Environment.UserName & "|" & _
                     FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _rotinaErroLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            Wait.BLL.Wait.Close()
        End Try


    End Sub

#End Region


#Region " Permissoes Usuario "

    ' Coleta as permissões do usuário
    Public Function ChecarPermissaoUsuarioModulo() As DataTable 'Status: Feito, Testado, Revisado
        Dim resultado As DataTable
        ' Cleared first so any failure returns Nothing instead of permissions from an earlier
        ' call.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            resultado = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ENTRADAS", 0)

            permissaoUsuario = resultado

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions

            ' A lookup failure specific to permissions gets its own wording; any other exception
            ' shows its raw message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                CType(6, Solar.Core.MessageBoxButtons), Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return permissaoUsuario
        Catch ex As Exception
            'finalizar com MsgBox
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return permissaoUsuario

        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

#End Region


#Region " Visual "

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0; the next step reaches 1.5, which passes 1.1 and ends
    ''' the loop, so the fade takes three short frames.
    ''' </summary>
    Public Sub fade_in()
        Dim j As Double = 0

        Do
            Me.Opacity = j
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            j = j + 0.5
        Loop Until j > 1.1

    End Sub
    Public Sub CentralizaForm()
        ' The result is rounded on assignment, e.g. screen height 1080 and form height 600 give
        ' Top 240.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2

    End Sub

    Private Sub Maximizar()
        ' Uses the working area of the screen under the form's location, so the taskbar stays
        ' visible.
        Dim s = Screen.FromPoint(Me.Location)
        Me.Size = s.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub


#End Region
    Public Sub TodasCST()

        Try
            ' A new view starts with no rows, so the check passes and the full CST list is
            ' reloaded on each call.
            dvTodasCST = New DataView
            If dvTodasCST.Count = 0 Then
                _ObterRelacaoCST = New ObterRelacaoCSTBo
                ' Empty filters request the whole relation.
                dvTodasCST = ConvertDataTableParaDataView(_ObterRelacaoCST.ObterRelacaoCST("", ""))
            End If


        Catch ex As Exception
            _log = New Key.LOG.KeyLog
            Dim _rotinaErroLog As String = "Erros View.Compras"
            msgLog = "Erro Origem TodasCST" & vbNewLine & _
                     ex.Message & vbNewLine & _
                     ex.StackTrace & "|" & _
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                     Environment.UserName & "|" & _
                     FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _rotinaErroLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()

        End Try
    End Sub
    Public Sub TodasCFOP()
        ' As with TodasCST, the fresh view has no rows, so the full CFOP list is fetched on each
        ' call.
        dvTodasCFOP = New DataView
        Try
            If dvTodasCFOP.Count = 0 Then
                _ObterRelacaoCFOP = New ObterRelacaoCFOPBo
                dvTodasCFOP = ConvertDataTableParaDataView(_ObterRelacaoCFOP.ObterRelacaoCFOP("", "", ""))
            End If

        Catch ex As Exception

            _log = New Key.LOG.KeyLog
            Dim _rotinaErroLog As String = "Erros View.Compras"
            msgLog = "Erro Origem TodasCFOP" & vbNewLine & _
                     ex.Message & vbNewLine & _
                     ex.StackTrace & "|" & _
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                     Environment.UserName & "|" & _
                     FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _rotinaErroLog)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            _ObterRelacaoCFOP = Nothing
            GC.Collect()

        End Try
    End Sub

    Public Sub ObterRelacaoCOICFOP_TEMP(Optional mostrarErro As Boolean = True)

        Try
            ' Without a COI table there is no code to query, so dtCOICFOP keeps its current
            ' contents.
            If dtCOI Is Nothing Then Exit Sub
            _ObterRelacaoCOICFOP = New ObterRelacaoCOICFOPBo
            ' Val turns a non-numeric COI code into 0.
            dtCOICFOP = _ObterRelacaoCOICFOP.ObterRelacaoCOICFOP("", Val(dtCOI.Rows(0).Item("CCOi")), "", "")

        Catch ex As Exception
            _log = New Key.LOG.KeyLog
            Dim _rotinaErroLog As String = "Erros View.Compras"
            msgLog = "Erro Origem ObterRelacaoCOICFOP_TEMP" & vbNewLine & _
                     ex.Message & vbNewLine & _
                     ex.StackTrace & "|" & _
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                     Environment.UserName & "|" & _
                     FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _rotinaErroLog)
            _log = Nothing
            GC.Collect()
            ' With mostrarErro false the failure is still logged but not shown.
            If mostrarErro Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.OK, Solar.Core.MessageBoxIcon.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets txtCFOP and, when it reads as zero, txtPBCICms from the COI relation row matching the
    ''' item's CST, choosing interstate or in-state columns by comparing the supplier's UF with the
    ''' company's.
    ''' </summary>
    Public Sub DadosParaOTextoCFOP(Optional ByVal mostrarErro As Boolean = True)
        If dtPessoa.Rows.Count = 0 Then Exit Sub

        Try
            txtCFOP.Text = ""
            If txtCST.Text.Trim = "" Then
                If CInt(Val(dtCOI.Rows(0).Item("CCOi"))) > 0 Then
                    ' With no CST typed, the COI's default CST is used, padded to three digits.
                    txtCST.Text = Strings.Right("000" & dtCOI.Rows(0).Item("CSTTP").ToString.Trim, 3)
                End If
            End If
            If txtCST.Text.Trim = "" Then
                Exit Sub
            End If
            If CInt(Val(dtCOI.Rows(0).Item("CCOi"))) = 0 Then
                Exit Sub
            End If

            ' The relation is loaded once and reused while it has rows.
            If dtCOICFOP.Rows.Count = 0 Then
                ObterRelacaoCOICFOP_TEMP()
            End If
            coiMaucadastrado = False

            Dim substituiu As Boolean = False
            Dim cstTipo As String = txtCST.Text.Trim
            Dim contCst As Integer = 0

            txtCST.Text = Strings.Right("000" & txtCST.Text.Trim, 3)
            ' Example filter: "CCOi = 12 and CSt like '060'"; with no wildcard, like only matches
            ' the exact CST.
            Dim filtro As String = "CCOi = " & CInt(Val(dtCOI.Rows(0).Item("CCOi"))) & " and CSt like '" & txtCST.Text.Trim & "'"
            Dim dvCOICFOP As DataView = New DataView(dtCOICFOP)
            dvCOICFOP.RowFilter = filtro

            ' Non-numeric bases are written back as 0 in dtProduto so the later CDbl calls cannot
            ' fail on them.
            If Not IsNumeric(dtProduto.Rows(0).Item("BCICMS_EXT")) Then dtProduto.Rows(0).Item("BCICMS_EXT") = 0
            If Not IsNumeric(dtProduto.Rows(0).Item("BCICMS_INT")) Then dtProduto.Rows(0).Item("BCICMS_INT") = 0


            ' With no rule for this COI and CST, the local counter goes from 0 to 1 on this call,
            ' so the CST is replaced by 090, the CFOP becomes 1949 and the base is zeroed.
            If dvCOICFOP.Count = 0 Then
                If contCst = 2 Then
                    coiMaucadastrado = True
                End If
                contCst += 1
                If contCst = 1 Then
                    substituiu = True
                    txtCST.Text = "090"
                ElseIf contCst = 2 Then
                    substituiu = True
                    txtCST.Text = "060"
                End If
                txtCFOP.Text = "1949"
                txtPBCICms.Text = FormatNumber(0, 2)
            Else

                coiMaucadastrado = False


                If dvCOICFOP.Count > 0 Then

                    If dtPessoa.Rows.Count > 0 Then
                        strUFNF = dtPessoa.Rows(0)("UF").ToString
                        ' A blank supplier UF falls back to the company's UF, making the operation
                        ' count as in-state.
                        If strUFNF.Trim = "" Then strUFNF = DadosEmpresaLogada.UF.Trim

                        If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                            ' The base is filled only while the box reads as zero, so a percentage
                            ' already entered is kept.
                            If txtPBCICms.Text.Trim = 0 Then
                                If IsNumeric(dtProduto.Rows(0).Item("BCICMS_EXT")) Then
                                    txtPBCICms.Text = FormatNumber(CDbl(dtProduto.Rows(0).Item("BCICMS_EXT").ToString), 2)
                                Else
                                    txtPBCICms.Text = FormatNumber(0, 2)
                                End If
                            End If
                            ' Interstate entries take the FE CFOP column; in-state entries take
                            ' the DE column; a blank column leaves txtCFOP empty for the default
                            ' below.
                            If dvCOICFOP(0).Row("CCFOPFE").ToString.Trim <> "" Then
                                txtCFOP.Text = dvCOICFOP(0).Row("CCFOPFE").ToString.Trim
                            End If
                        Else
                            If txtPBCICms.Text.Trim = 0 Then
                                If IsNumeric(dtProduto.Rows(0).Item("BCICMS_INT")) Then
                                    txtPBCICms.Text = FormatNumber(CDbl(dtProduto.Rows(0).Item("BCICMS_INT").ToString), 2)
                                Else
                                    txtPBCICms.Text = FormatNumber(0, 2)
                                End If
                            End If


                            If dvCOICFOP(0).Row("CCFOPDE").ToString.Trim <> "" Then
                                txtCFOP.Text = dvCOICFOP(0).Row("CCFOPDE").ToString.Trim
                            End If
                        End If

                        If txtCFOP.Text.Trim = "" Then
                            ' Default CFOP when the rule row has none, e.g. CST 060 from another
                            ' state gives 6403 and CST 000 in-state gives 5102.
                            Select Case Val(txtCST.Text)

                                'CST DE ENTRADA
                                Case 10, 30, 60, 90, 70, 201, 202, 203, 500, 900

                                    If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                                        txtCFOP.Text = "6403"
                                    Else
                                        txtCFOP.Text = "5405"
                                    End If
                                Case Else

                                    If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                                        txtCFOP.Text = "6102"
                                    Else
                                        txtCFOP.Text = "5102"
                                    End If
                            End Select
                        End If

                    Else
                        ' Without a supplier row the base comes from the COI's Base column, with
                        ' non-numeric values stored as 0 first.
                        If dtCOI.Rows.Count > 0 Then
                            If Not IsNumeric(dtCOI.Rows(0).Item("Base")) Then dtCOI.Rows(0).Item("Base") = 0


                            If CDbl(dtCOI.Rows(0).Item("Base").ToString) > 0 Then
                                If txtPBCICms.Text.Trim = 0 Then
                                    txtPBCICms.Text = FormatNumber(CDbl(dtCOI.Rows(0).Item("Base").ToString), 2)
                                End If
                            Else
                                If txtPBCICms.Text.Trim = 0 Then
                                    txtPBCICms.Text = FormatNumber(0, 2)
                                End If
                            End If
                        Else
                            If txtPBCICms.Text.Trim = 0 Then
                                txtPBCICms.Text = FormatNumber(0, 2)
                            End If
                        End If
                        If dvCOICFOP(0).Row("CCFOPDE").ToString.Trim <> "" Then
                            txtCFOP.Text = dvCOICFOP(0).Row("CCFOPDE").ToString.Trim
                        End If
                        ' Setting strUFNF to the company UF makes later steps treat this entry as
                        ' in-state.
                        strUFNF = DadosEmpresaLogada.UF.Trim

                    End If
                End If
                dvCOICFOP = Nothing
                GC.Collect()
            End If

        Catch ex As Exception

            ' Any exception ends the method with no log or message, leaving whichever fields were
            ' already set.
            _ObterRelacaoCOICFOP = Nothing
            GC.Collect()
        Finally
            _ObterRelacaoCOICFOP = Nothing
            GC.Collect()

        End Try
    End Sub

End Class
