' Partial form code that links the products of an imported NF-e to the store's own product codes
' and shows each row's link state in the product grid. Each grid row carries a status in the
' deletarvinculo column. VincularProduto and DeletarVinculoEmMassa act on rows by that status.
' Before calling the add or delete business objects they check the in-memory dvProdutosVinculo
' view, and AjustaGrid then recolors rows and recomputes whether every item is linked.
' CarregaVinculosDV fills dvProdutosVinculo, and the view is reloaded after changes, so lookups
' see current links. Business objects are created per call and cleared in Finally blocks, and
' caught errors are generally shown in a modal MetroMessageBox instead of being rethrown.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports System.Windows.Forms
Imports NFe.Classes
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Fiscal
Imports Loguin.Entidades
Imports System.IO
Imports Solar.Core
Imports Cadastro.BLL

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the CEST relation for an NCM code and returns the trimmed legal_tbc column of the
    ''' first row. Any failure is swallowed by the empty Catch, including an empty result table
    ''' where Rows(0) raises. Callers then get an empty string and cannot tell "no relation" from an
    ''' error.
    ''' </summary>
    Function RelacionaCestNCM(ncm As String) As String
        RelacionaCestNCM = ""
        Try
            _ObterRelacaoCest = New ObterRelacaoCestBo

            Dim dtRelacaoCest As New DataTable
            dtRelacaoCest = _ObterRelacaoCest.ObterRelacaoCest(0, "", ncm, "")

            If Not dtRelacaoCest Is Nothing Then
                RelacionaCestNCM = dtRelacaoCest.Rows(0).Item("legal_tbc").ToString.Trim
            End If

        Catch ex As Exception
        Finally
            ' Cleared in Finally so the business object is released on both the success and the
            ' error path.
            _ObterRelacaoCest = Nothing
            GC.Collect()
        End Try

    End Function

    ''' <summary>
    ''' Repaints the grid from each row's status in the deletarvinculo column and recomputes the
    ''' completion flags. It is also called from the Finally of VincularProduto and
    ''' DeletarVinculoEmMassa, so colors follow every batch change.
    ''' </summary>
    Public Sub AjustaGrid()
        Try

            ' Both flags are reset before the scan. tudoCadastradoeVinculado starts True and is
            ' cleared by any row still awaiting an action, so it ends True only when no row is
            ' ESCOLHA, VINCULAR NOVO, VINCULAR EXISTENTE or CADASTRAR PRODUTO. For example, rows
            ' "DELETAR VÍNCULO" and "ESCOLHA" leave it False.
            tudoCadastradoeVinculado = True
            concluiuprocesso = False

            For i = 0 To dgvProdutos.RowCount() - 1
                ' A row with no vProd value is treated as the end of the items, so it and every
                ' later row are not painted.
                If dgvProdutos.Rows(i).Cells("vProd").Value Is Nothing Then
                    Exit For
                End If

                ' The CProdForn background and CProd text color encode the pending action.
                ' "DELETAR VÍNCULO" is the listed status for a link that already exists, which is
                ' why it is the only case that keeps the flag True.
                Select Case dgvProdutos.Rows(i).Cells("deletarvinculo").Value.ToString.Trim
                    Case "ESCOLHA"
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.BackColor = Color.PowderBlue
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.ForeColor = Color.Black
                        dgvProdutos.Rows(i).Cells("CProd").Style.ForeColor = Color.Blue
                        tudoCadastradoeVinculado = False
                    Case "DELETAR VÍNCULO"
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.BackColor = Color.Crimson
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.ForeColor = Color.White
                        dgvProdutos.Rows(i).Cells("CProd").Style.ForeColor = Color.Red
                    Case "VINCULAR NOVO"
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.BackColor = Color.DarkKhaki
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.ForeColor = Color.Black
                        dgvProdutos.Rows(i).Cells("CProd").Style.ForeColor = Color.Blue
                        tudoCadastradoeVinculado = False
                    Case "VINCULAR EXISTENTE"
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.BackColor = Color.DarkGoldenrod
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.ForeColor = Color.White
                        dgvProdutos.Rows(i).Cells("CProd").Style.ForeColor = Color.Blue
                        tudoCadastradoeVinculado = False
                    Case "CADASTRAR PRODUTO"
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.BackColor = SystemColors.MenuHighlight
                        dgvProdutos.Rows(i).Cells("CProdForn").Style.ForeColor = Color.White
                        dgvProdutos.Rows(i).Cells("CProd").Style.ForeColor = Color.Green
                        tudoCadastradoeVinculado = False
                End Select

            Next


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message,
                                                              2,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs even when the loop raised, so concluiuprocesso becomes True only if no scanned
            ' row cleared the flag.
            If tudoCadastradoeVinculado = True Then
                concluiuprocesso = True
            End If
            VerificaDadosDataGridProdutosVenda()
            Label38.Focus()

            'OBSERVAR COPIA DO XML PARA A PASTA COCRETA
            Dim pastaUninfe As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaDownloadNFeDest").ToString
            Dim chaveNFe As String = ""

            ' Without a loaded NF-e there is no key, so no path is built and no copy is attempted.
            If Not _NFe Is Nothing Then
                chaveNFe = ObterChaveNFe.ChaveNFe(_NFe).Trim
                caminhoPadraoDownloadOriginal = pastaUninfe & "\" & chaveNFe & "-procNFe.xml"

                'COPIA O ARQUIVO SE ELE AINDA NÃO EXISTIR
                If Not System.IO.File.Exists(caminhoPadraoDownloadOriginal) Then
                    If System.IO.File.Exists(caminhoPadraoDownload) Then
                        System.IO.File.Copy(caminhoPadraoDownload, caminhoPadraoDownloadOriginal)
                    End If
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Deletes one product link, identified by the own product code and the supplier's code from
    ''' the XML, then reloads dvProdutosVinculo and writes an audit line. The result is also kept in
    ''' the shared retorno field.
    ''' </summary>
    Public Function ExcluirProdutoXML(lblCprod As Integer, txtProdXML As String) As Boolean
        retorno = False
        Try

            Dim _CodProduto As Integer = CInt(Val(lblCprod))
            Dim _prodXml As String = txtProdXML.Trim


            ' A zero code or a blank supplier code raises an exception that is caught below, so
            ' the function returns False without calling the business object.
            If Val(_CodProduto) = 0 Then
                Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um Produto para prosserguir !!!.")
            End If

            If _prodXml.Trim = "" Then
                Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um VÍNCULO de Produto para prosserguir !!!.")
            End If

            'somente apartir desse quando cod do produto forosnelecionado o objeto é instanciado
            _ExcluirProdXML = New ExcluirProdXMLBo

            ' The first argument is passed as 0, so the link is chosen by product code and
            ' supplier code only.
            retorno = _ExcluirProdXML.ExcluirProdXML(0, _CodProduto, _prodXml)
            If retorno = False Then
                Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
            Else
                ' Reloading here matters for DeletarVinculoEmMassa. Each deletion replaces
                ' dvProdutosVinculo with a fresh, unfiltered view, so the check for the next row
                ' sees current data.
                CarregaVinculosDV()

                _log = New KeyLog
                ' codFuncionario is the user code and name joined by "-" with today's short date
                ' passed through PreparaStringNFe. The message lists product and link, then user,
                ' Windows login and timestamp, separated by "|", and both are written to the LOG
                ' folder under _pathApp.
                Dim codFuncionario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu VÍNCULOS DE PRODUTOS XML " & _CodProduto & " VÍNCULO : " & _prodXml & "|" + CType(usuario.CUsuario, String) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp + "\LOG\", msgLog, codFuncionario)
                _log = Nothing
                GC.Collect()
            End If


        Catch ex As ExcluirMonofasicosExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message,
                                                              6,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                                              2,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirProdXML = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Loads every product link (arguments 0, 0 and empty) into dvProdutosVinculo. The link and
    ''' delete routines filter this view instead of querying per row. If the query fails, the
    ''' previous view is left in place.
    ''' </summary>
    Private Sub CarregaVinculosDV()
        Try
            _ObterRelacaoProdXML = New ObterRelacaoProdXMLBo

            Dim _dt As New DataTable

            _dt = _ObterRelacaoProdXML.ObterProdXML(0, 0, "")

            dvProdutosVinculo = New DataView(_dt)

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                                              2,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdXML = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the user's permission table for the PRODUTOS module. It returns Nothing when the
    ''' query failed, because permissaoUsuario is reset before the call.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            'ATENÇÃO ----> CONSULTA PRODUTO 0 PARA O SISTEMA RETORNAR A PERMISSAO AO MODULO MESMO
            'assim ele recupera a permissão ao Modulo e não a Permissão ao produto

            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                          6,
                                                              0,
                                                              "", "",
                                                              False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                                           2,
                                                               0,
                                                               "", "",
                                                               False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()

        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' The mode is chosen by lblCprod. A non-zero code links that one product to txtProdXML and
    ''' updates the selected grid row qRowSelecionada, while zero runs a batch over every "VINCULAR
    ''' NOVO" row. In both modes an insert happens only if dvProdutosVinculo has no matching link,
    ''' and the outer Finally calls AjustaGrid so colors and flags follow the result.
    ''' </summary>
    Public Function VincularProduto(Optional lblCprod As Integer = 0, Optional txtProdXML As String = "") As Boolean
        retorno = False
        Dim dt As DataTable
        Try
            If (lblCprod = 0) Then
            Else
                Dim _CodProduto As Integer = CInt(Val(lblCprod))
                Dim _prodXml As String = txtProdXML.Trim

                If Val(_CodProduto) = 0 Then
                    Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um Produto para prosserguir !!!.")
                End If

                If _prodXml.Trim = "" Then
                    Throw New ExcluirProdXMLExceptions("Você precisa selecionar antes um VÍNCULO de Produto para prosserguir !!!.")
                End If

                dt = New DataTable

                'TEST SE EXISTE UM PRODUTO CADASTRADO
                If idPessoa > 0 Then
                    ' The RowFilter expression matches supplier (ID), product and supplier code,
                    ' with single quotes doubled so the code stays one string literal. For
                    ' example, idPessoa 12, code 345 and AB'C give ID= 12 AND  CPRod = 345 AND
                    ' CPRodForn ='AB''C'. The filter is applied only when the view has rows and is
                    ' cleared right after, so later lookups see the whole view.
                    filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & lblCprod & " AND  CPRodForn ='" & txtProdXML.Trim.Replace("'", "''") & "'"

                    If dvProdutosVinculo.Count > 0 Then
                        dvProdutosVinculo.RowFilter = filtroDVProdutos

                        If dvProdutosVinculo.Count > 0 Then
                            dt = dvProdutosVinculo.ToTable
                        End If

                    End If
                    dvProdutosVinculo.RowFilter = ""
                End If

                ' When idPessoa is not positive, no lookup is done, dt stays empty and the insert
                ' is always attempted.
                If dt.Rows.Count = 0 Then
                    _IncluirProdXML = New AdicionarProdXMLBo
                    retorno = _IncluirProdXML.AdicionarProdXML(idPessoa, lblCprod, txtProdXML.Trim)
                Else
                    ' An existing link is not inserted again. The selected row just takes the
                    ' supplier code and the linked status, and retorno is set True so the success
                    ' path still runs.
                    retorno = True
                    dgvProdutos.Rows(qRowSelecionada).Cells("CprodForn").Value = txtProdXML.Trim
                    dgvProdutos.Rows(qRowSelecionada).Cells("deletarvinculo").Value = "DELETAR VÍNCULO"
                End If

                If retorno = False Then
                    Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
                Else
                    dgvProdutos.Rows(qRowSelecionada).Cells("deletarvinculo").Value = "DELETAR VÍNCULO"
                    _log = New KeyLog
                    Dim codFuncionario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Incluiu novo VÍNCULO DE PRODUTO XML: " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " -- " & lblCprod & " - " & txtProdXML.Trim & "|" + CType(usuario.CUsuario, String) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(Me._pathApp + "\LOG\", msgLog, codFuncionario)
                    _log = Nothing
                    GC.Collect()
                End If
                ' Returning here skips the batch code below, but the outer Finally still runs
                ' AjustaGrid before the caller gets the result.
                Return retorno
            End If

            ' Batch mode. The wait window and progress bar are shown only here and are closed
            ' again in the inner Finally on every exit.
            Wait.BLL.Wait.Show("Aguarde !!!" & vbNewLine & "Incluindo Vínculos.")
            Try
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1 'must be here only ONCE or never at all  
                'PASSE PARA O MAXIMO QUANTIDADE DE ITENS EXISTENTES NO DataGrifView 
                Pb.Maximum = dgvProdutos.RowCount()
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Incluindo Vínculos dos Produtos !!!"

                ' Rows are processed in grid order up to the first one with an empty NProd, which
                ' marks the end of the items.
                For i = 0 To dgvProdutos.RowCount() - 1
                    If dgvProdutos.Rows(i).Cells("NProd").Value.ToString.Trim = "" Then
                        Exit For
                    End If

                    Select Case dgvProdutos.Rows(i).Cells("deletarvinculo").Value.ToString.Trim
                        Case "VINCULAR NOVO"
                            dt = New DataTable
                            'TEST SE EXISTE UM PRODUTO CADASTRADO
                            If idPessoa > 0 Then
                                ' Same duplicate check as the single mode, but the values come
                                ' from the row's cProd and CprodForn cells. cProd is converted
                                ' with CInt for the insert, so a non-numeric cell raises and stops
                                ' the batch.
                                filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & dgvProdutos.Rows(i).Cells("cProd").Value.ToString.Trim & " AND  CPRodForn ='" & dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString.Trim.Replace("'", "''") & "'"

                                If dvProdutosVinculo.Count > 0 Then
                                    dvProdutosVinculo.RowFilter = filtroDVProdutos

                                    If dvProdutosVinculo.Count > 0 Then
                                        dt = dvProdutosVinculo.ToTable
                                    End If

                                End If
                                dvProdutosVinculo.RowFilter = ""
                            End If

                            If dt.Rows.Count = 0 Then
                                _IncluirProdXML = New AdicionarProdXMLBo
                                retorno = _IncluirProdXML.AdicionarProdXML(idPessoa, CInt(dgvProdutos.Rows(i).Cells("cProd").Value.ToString.Trim), dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString.Trim)
                            End If

                            If retorno = False Then
                                ' This exception is caught by the inner generic handler, not the
                                ' outer "Faltam Informações!" one. The batch therefore stops at
                                ' this row with an "Erro." modal, and rows already inserted keep
                                ' "DELETAR VÍNCULO".
                                Throw New ExcluirMonofasicosExceptions("Não conseguimos completar a operação !!!.")
                            Else
                                dgvProdutos.Rows(i).Cells("deletarvinculo").Value = "DELETAR VÍNCULO"
                                _log = New KeyLog
                                Dim codFuncionario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Incluiu novo VÍNCULO DE PRODUTO XML: " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString.Trim & " -- " & dgvProdutos.Rows(i).Cells("cProd").Value.ToString.Trim & " - " & dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString.Trim & "|" + CType(usuario.CUsuario, String) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                                _log.Log(Me._pathApp + "\LOG\", msgLog, codFuncionario)
                                _log = Nothing
                                GC.Collect()
                            End If

                            'COMANDO QUE ATIVA mudan de linha
                            lastChangedRowIndex = -1

                            ' The bar goes back to 0 once it has reached Maximum before stepping,
                            ' so PerformStep never pushes past it. Maximum is the grid row count,
                            ' but steps happen only for rows that were acted on.
                            If Pb.Value = Pb.Maximum Then Pb.Value = 0
                            Pb.PerformStep()
                    End Select
                Next

                ' Reloading the view after a successful batch makes the newly inserted links
                ' visible to later duplicate checks and deletions.
                If retorno = True Then
                    CarregaVinculosDV()
                End If

                _IncluirProdXML = Nothing
                GC.Collect()

            Catch ex As Exception

                Pb.Value = 0
                Pb.Visible = False
                Wait.BLL.Wait.Close()

                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                                  2,
                                                      0,
                                                      "", "",
                                                      False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Pb.Value = 0
                Pb.Visible = False
                Wait.BLL.Wait.Close()
                _ObterRelacaoProdXML = Nothing
                GC.Collect()
                ' Timer1 is re-enabled on every exit from the batch, whether it succeeded or
                ' failed.
                Timer1.Enabled = True
            End Try


        Catch ex As ExcluirMonofasicosExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message,
                                                              6,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                                              2,
                                                                  0,
                                                                  "", "",
                                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path of both modes, including the early Return, so the colors and
            ' concluiuprocesso reflect the new statuses.
            AjustaGrid()
            _ExcluirProdXML = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the link of each "DELETAR VÍNCULO" row that is still found in dvProdutosVinculo and
    ''' resets that row to "ESCOLHA". Rows whose link is not found keep their status. Errors raised
    ''' in the loop itself, such as a cell with no value, stop it with a modal, while
    ''' ExcluirProdutoXML reports its own failures.
    ''' </summary>
    Public Sub DeletarVinculoEmMassa()
        Wait.BLL.Wait.Show("Aguarde !!!" & vbNewLine & "Excluindo Vínculos.")
        Try
            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1 'must be here only ONCE or never at all  
            'PASSE PARA O MAXIMO QUANTIDADE DE ITENS EXISTENTES NO DataGrifView 
            Pb.Maximum = dgvProdutos.RowCount()
            Pb.Visible = True
            Pb.DisplayFormat = "{0}% Deletando Vínculos dos Produtos !!!"

            For i = 0 To dgvProdutos.RowCount() - 1
                If dgvProdutos.Rows(i).Cells("NProd").Value.ToString.Trim = "" Then
                    Exit For
                End If

                Select Case dgvProdutos.Rows(i).Cells("deletarvinculo").Value.ToString.Trim
                    Case "DELETAR VÍNCULO"
                        Dim dt As New DataTable
                        'TEST SE EXISTE UM PRODUTO CADASTRADO
                        If idPessoa > 0 Then
                            filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & dgvProdutos.Rows(i).Cells("cProd").Value.ToString.Trim & " AND  CPRodForn ='" & dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString.Trim.Replace("'", "''") & "'"

                            If dvProdutosVinculo.Count > 0 Then
                                dvProdutosVinculo.RowFilter = filtroDVProdutos

                                If dvProdutosVinculo.Count > 0 Then
                                    dt = dvProdutosVinculo.ToTable
                                End If

                            End If
                            dvProdutosVinculo.RowFilter = ""
                        End If

                        ' ExcluirProdutoXML shows its own error modals and reloads
                        ' dvProdutosVinculo after each success, and the row status is then set to
                        ' "ESCOLHA".
                        If dt.Rows.Count > 0 Then
                            ExcluirProdutoXML(CInt(Val(dgvProdutos.Rows(i).Cells("CProd").Value.ToString.Trim)), dgvProdutos.Rows(i).Cells("CProdForn").Value.ToString.Trim)
                            dgvProdutos.Rows(i).Cells("deletarvinculo").Value = "ESCOLHA"
                        End If

                        'COMANDO QUE ATIVA mudan de linha
                        lastChangedRowIndex = -1

                        ' Same wrap-around stepping as the batch link: the bar returns to 0 at
                        ' Maximum before each step.
                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()
                End Select
            Next

        Catch ex As Exception

            Pb.Value = 0
            Pb.Visible = False
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                                              2,
                                                  0,
                                                  "", "",
                                                  False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally calls the import button's click handler with no sender or arguments
            ' before resetting the progress bar. It then re-runs the grid check and AjustaGrid so
            ' the grid shows the new statuses.
            btnImportarNFe_Click(Nothing, Nothing)
            Pb.Value = 0
            Pb.Visible = False
            Wait.BLL.Wait.Close()
            _ObterRelacaoProdXML = Nothing
            VerificaDadosDataGridProdutosVenda()
            AjustaGrid()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the last product code from ObterUltimoProdutoBo in the shared ultimoProduto field.
    ''' Only ObterUltimProdutoExceptions is caught and shown, so other exceptions reach the caller,
    ''' while Finally still releases the business object.
    ''' </summary>
    Public Sub NovoCodigoProduto()
        Try
            _ObterUltimoCProd = New ObterUltimoProdutoBo
            ultimoProduto = _ObterUltimoCProd.ObterUltimoProduto()

        Catch ex As ObterUltimProdutoExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo cadastro." & vbNewLine & "Informe o problema ao Suporte.!!!", ex.Message,
                                                          2,
                                                              0,
                                                              "", "",
                                                              False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterUltimoCProd = Nothing
            GC.Collect()
        End Try

    End Sub
End Class
