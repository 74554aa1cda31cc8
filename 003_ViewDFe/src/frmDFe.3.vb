' Keeps the DF-e listing on this form in step with the database. Gravar_Dados takes the grid's
' rows, removes duplicate access keys, stores keys not yet recorded, and can register each issuer
' as a supplier from its XML. It then calls Relaciona, which reloads gridNF from ObterMDFe, totals
' the Valor column and lets VERIFICAENTRADAS colour each key by whether a purchase entry exists.
' The methods share form fields such as gridNF, dtDFe, retorno and the per-call business objects,
' which are created, used and set to Nothing within one call. The toOculto flag suppresses most
' error dialogs.
Imports Compras.BLL
Imports Solar.Fiscal

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form


    Public Sub Gravar_Dados()
        ' toexecutando stays True while rows are saved; it is set back to False at the end of the
        ' Try, in the Catch and again in the Finally.
        toexecutando = True

        ' Polls every five seconds until verifiqueicadastradas becomes True. Nothing in this
        ' method sets it, so other code must do so, and the calling thread is blocked meanwhile.
        While verifiqueicadastradas = False

            System.Threading.Thread.Sleep(5000)

        End While

        Me.Label7.Text = "Aguarde enquanto atualizamos os dados no sistema."
        ' Forces an immediate repaint, because the loop below runs without returning control to
        ' the message loop.
        Me.Label7.Refresh()
        Dim fezalgumacoisanogrid As Boolean = False

        Try


            'retirar repetidos
            Dim dtdatagrid As New DataTable
            ' Snapshots the grid into a table and keeps one row per chave_acesso, then rebinds the
            ' grid. Loop index i therefore walks the deduplicated rows; for example, three rows
            ' where two share a key leave two rows.
            dtdatagrid = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(gridNF)

            dt = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.RemoveDuplicateRows(dtdatagrid, "chave_acesso")

            gridNF.DataSource = dt

            'verifica se já existe o documento no banco

            For i As Integer = 0 To gridNF.RowCount - 1
                ' Each row's key is checked against dvJaCadastradas; only keys absent from that
                ' view are inserted, so rerunning does not add stored keys twice.
                Dim chave As String = gridNF.Rows(i).Cells("chNFe").Value.ToString()

                Dim rowfilter As String = "chave_acesso = '" & chave & "'"
                ' Reusing the shared view's RowFilter leaves it filtered to the last key after the
                ' loop.
                dvJaCadastradas.RowFilter = rowfilter
                Dim ver As Integer = 0
                ver = dvJaCadastradas.Count
                If ver = 0 Then

                    ' A row is stored only when both nsu and chNFe are non-blank; other rows skip
                    ' the insert but can still reach supplier registration below.
                    If gridNF.Rows(i).Cells("nsu").Value.ToString.Trim <> "" Then
                        If gridNF.Rows(i).Cells("chNFe").Value.ToString.Trim <> "" Then

                            _AdicionarDFe = New Compras.BLL.AdicionarDFeBo
                            ' Arguments are positional and must match AdicionarDFe's order. dhEmi
                            ' goes through CDate and back to a short date, the flag cells through
                            ' CBool and vNF through CDbl. A failed conversion jumps to the Catch
                            ' and stops the remaining rows, while rows already stored stay stored.
                            retorno = _AdicionarDFe.AdicionarDFe(gridNF.Rows(i).Cells("nsu").Value.ToString(),
                                                              chave,
                                                              gridNF.Rows(i).Cells("XmlPath").Value.ToString(),
                                                              FormatDateTime(CDate(gridNF.Rows(i).Cells("dhEmi").Value.ToString()), DateFormat.ShortDate),
                                                              gridNF.Rows(i).Cells("modelo").Value.ToString(),
                                                              gridNF.Rows(i).Cells("TipoDocumento").Value.ToString(),
                                                              gridNF.Rows(i).Cells("XmlString").Value.ToString(),
                                                              CBool(gridNF.Rows(i).Cells("nuvem").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("Download").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("ciencia").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("confirma_operacao").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("desconhecimento").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("operacao_nao_realisada").Value.ToString()),
                                                              CBool(gridNF.Rows(i).Cells("minhasnotas").Value.ToString()),
                                                              gridNF.Rows(i).Cells("nNF").Value.ToString(),
                                                              gridNF.Rows(i).Cells("serie").Value.ToString(),
                                                              "NFE",
                                                              gridNF.Rows(i).Cells("IE").Value.ToString(),
                                                              gridNF.Rows(i).Cells("CNPJ").Value.ToString(),
                                                              CDbl(gridNF.Rows(i).Cells("vNF").Value.ToString()),
                                                              gridNF.Rows(i).Cells("xNome").Value.ToString,
                                                              gridNF.Rows(i).Cells("cSitNFe").Value)


                            _log = New Key.LOG.KeyLog
                            ' msgSist holds user code, name and the prepared current date; msgLog
                            ' records the key, user, Windows account and timestamp, separated by
                            ' pipes.
                            Dim msgSist As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                            msgLog = "Adicionou DF-e da Chave " & chave & "|" & CUsuario & "-" & NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            ' The entry is written under the LOG folder beneath _pathApp.
                            _log.Log(_pathApp & "\LOG\", msgLog, msgSist)


                            _log = Nothing
                            GC.Collect()
                        End If
                    End If

                End If

                ' Supplier registration is independent of the DF-e insert above: it runs for every
                ' row while the checkbox is ticked, for CNPJs VerRificarSeFornecedorExiste does
                ' not find.
                If chkCadastrarFornecedor.Checked = True Then
                    If Me.VerRificarSeFornecedorExiste(gridNF.Rows(i).Cells("CNPJ").Value.ToString) = False Then

                        'existe o arquivo.
                        If System.IO.File.Exists(gridNF.Rows(i).Cells("xmlPath").Value.ToString) = True Then


                            ' Issuer data for the new supplier comes from the NFe loaded here
                            ' rather than from the grid cells.
                            Dim vNfe As New NFe.Classes.NFe

                            vNfe = CarregarDeArquivoXml(vNfe, gridNF.Rows(i).Cells("CNPJ").Value.ToString)

                            _Pessoa = New Key.Entidades.Pessoa
                            _Fornecedor = New Key.Entidades.Fornecedor
                            _Cliente = New Key.Entidades.Cliente
                            _incluirFornecedor = New Cadastro.BLL.AdicionarFornecedorBo

                            ' Every supplier created here is typed as a legal entity ("J") of kind
                            ' "For".
                            _Pessoa.Pessoa = "J"
                            _Pessoa.Tipo = "For"

                            _Fornecedor.Cgc = vNfe.infNFe.emit.CNPJ
                            _Pessoa.NCliFor = vNfe.infNFe.emit.xNome.Trim


                            ' When the issuer has no trade name, its legal name (untrimmed) is
                            ' used instead.
                            _Pessoa.Fant = If(vNfe.infNFe.emit.xFant IsNot Nothing, vNfe.infNFe.emit.xFant.Trim, vNfe.infNFe.emit.xNome)
                            _Pessoa.End = vNfe.infNFe.emit.enderEmit.xLgr.Trim
                            _Pessoa.Bair = vNfe.infNFe.emit.enderEmit.xBairro.Trim

                            _Pessoa.Cid = vNfe.infNFe.emit.enderEmit.xMun.Trim


                            ' CInt throws if the UF text is not numeric, which sends control to
                            ' the Catch and ends the loop.
                            _Pessoa.UF = CInt(vNfe.infNFe.emit.enderEmit.UF.ToString.Trim)


                            _Pessoa.Cep = vNfe.infNFe.emit.enderEmit.CEP.Trim


                            _Pessoa.Fone1 = IIf(vNfe.infNFe.emit.enderEmit.fone.HasValue, vNfe.infNFe.emit.enderEmit.fone.Value.ToString, "")

                            _Pessoa.NCID = vNfe.infNFe.emit.enderEmit.cMun

                            _Fornecedor.IE = IIf(vNfe.infNFe.emit.IE IsNot Nothing, vNfe.infNFe.emit.IE.Trim, "")

                            ' Only CRT values 0, 1, 2 and 9 are copied; any other value leaves
                            ' tTributo at whatever the new Fornecedor holds by default.
                            Select Case vNfe.infNFe.emit.CRT
                                Case 0
                                    _Fornecedor.tTributo = 0
                                Case 1
                                    _Fornecedor.tTributo = 1
                                Case 2
                                    _Fornecedor.tTributo = 2
                                Case 9
                                    _Fornecedor.tTributo = 9
                            End Select
                            ' The same CNPJ is stored on the Cliente record alongside the
                            ' Fornecedor.
                            _Cliente.Cgc = vNfe.infNFe.emit.CNPJ
                            _Cliente.IE = IIf(vNfe.infNFe.emit.IE IsNot Nothing, vNfe.infNFe.emit.IE.Trim, "")

                            _Fornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)

                            ' Country is fixed to the code and name shown for every supplier
                            ' created here.
                            _Pessoa.CPais = "1058"
                            _Pessoa.NPais = "BRASIL"

                            ' AdicionarFornecedor reads the three entities from these fields, so
                            ' they must be assigned before the call.
                            _incluirFornecedor._Pessoa = _Pessoa
                            _incluirFornecedor._Fornecedor = _Fornecedor
                            _incluirFornecedor._Cliente = _Cliente
                            retorno = _incluirFornecedor.AdicionarFornecedor()

                            ' Only a successful insert is logged; a False result is passed over
                            ' silently and the loop continues.
                            If retorno = False Then
                            Else
                                _log = New Key.LOG.KeyLog
                                Dim msgSist As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                                _log.Log(_pathApp & "\LOG\", msgLog, msgSist)

                                _log = Nothing
                                GC.Collect()

                            End If

                        End If

                    End If
                End If
            Next
            toexecutando = False

        Catch ex As Exception

            ' Any exception ends processing of the remaining rows; the dialog appears only when
            ' the form is not running hidden.
            Me.Label7.Text = ""

            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()
            End If
            toexecutando = False

        Finally
            ' Runs on success or failure: clears the status text and object references, then
            ' Relaciona reloads the grid from the database, replacing the deduplicated table bound
            ' above.
            toexecutando = False
            Me.Label7.Text = ""
            _Pessoa = Nothing
            _Fornecedor = Nothing
            _Cliente = Nothing

            _AtualizarDFe = Nothing
            _AdicionarDFe = Nothing
            GC.Collect()
            Relaciona()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the NSU shown in txtUltimoNSU. A False result is raised as AlterarUltNSuExceptions so
    ''' it reaches the same dialog path as other errors, again only when toOculto is False.
    ''' </summary>
    Public Sub AlterarNSU()

        Try

            _AlterarUltNSu = New Compras.BLL.AlterarUltNSuBo


            retorno = _AlterarUltNSu.AlterarUltNSu(txtUltimoNSU.Text.Trim)

            If retorno = False Then

                Throw New AlterarUltNSuExceptions("Ocorreu uma falha na tentativa de guardar o ultimo número de NSU" & vbCrLf & _
                                                  "Se o problema persistir informe ao suporte")

            End If
        Catch ex As AlterarUltNSuExceptions

            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception

            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()
            End If
        Finally

            _AlterarUltNSu = Nothing
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid, then queries ObterMDFe. With no chave, the date pickers, the checkbox
    ''' fields and txtParametro filter the query. With a chave, only the key argument is set and
    ''' every other filter is Nothing or empty.
    ''' </summary>
    Public Function Relaciona(Optional chave As String = "") As Boolean

        retorno = False
        dtDFe = Nothing
        gridNF.DataSource = dtDFe

        Dim Num As String = ""



        Try

            _ObterRelacaoDFe = New Compras.BLL.ObterMDFeBo

            'lista de parametros

            If chave.Trim = "" Then
                Dim NumNota As String
                Dim v_Chave As String
                NumNota = ""
                v_Chave = ""

                ' txtParametro goes to one of three arguments: campoFiltroRetorno 12 sends it as
                ' Num, 3 as the key, anything else as the note number. For example, 3 with text
                ' "X" gives v_Chave "X" while Num and NumNota stay empty.
                If campoFiltroRetorno = 12 Then
                    Num = txtParametro.Text.Trim
                ElseIf campoFiltroRetorno = 3 Then
                    v_Chave = txtParametro.Text.Trim
                Else
                    NumNota = txtParametro.Text.Trim
                End If

                dtDFe = _ObterRelacaoDFe.ObterMDFe(dtInicio.Value,
                                                       dtFim.Value,
                                                       _mchkCiencia, _
                                                       _mchkdesconhecimento,
                                                       _mchkConfirmacao,
                                                       _mchkNaoRealizada,
                                                       _mchkDownload,
                                                       _mchkUpload,
                                                       Num,
                                                       "",
                                                       "",
                                                       Nothing,
                                                       NumNota,
                                                       v_Chave,
                                                       _minhasnotasd,
                                                       "",
                                                       "")

            Else
                dtDFe = _ObterRelacaoDFe.ObterMDFe(Nothing,
                                                       Nothing,
                                                       Nothing,
                                                       Nothing,
                                                       Nothing,
                                                       Nothing,
                                                        Nothing,
                                                       Nothing,
                                                       chave, "", "", Nothing, "", "",
                                                       Nothing, "", "")

            End If

            gridNF.DataSource = dtDFe
            Dim Total As Double = 0
            If dtDFe.Rows.Count > 0 Then
                ' Sums the Valor column through DataTable.Compute and converts it with isNumero.
                ' For example, rows worth 100.5 and 49.5 give 150, shown as two decimals in the
                ' current culture.
                Total = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dtDFe.Compute("SUM(Valor)", Nothing).ToString)
                ' Colouring runs only when rows exist, since it walks dtDFe and indexes the grid.
                VERIFICAENTRADAS()
            End If
            txtTotal.Text = FormatNumber(Total, 2)
        Catch ex As Exception

            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()
            End If
        Finally


            ' VerificaDadosDataGrid runs even when the query failed and the grid is empty.
            VerificaDadosDataGrid()


            _ObterRelacaoDFe = Nothing
            GC.Collect()
        End Try

        ' Returns the shared retorno, which is reset to False on entry.
        Return retorno
    End Function

    ''' <summary>
    ''' Loads purchase entries from three months before dtInicio to three months after dtFim. Each
    ''' DF-e key is coloured green when an entry with a matching CHVNFE exists, red otherwise; for
    ''' example, 15/04 to 30/04 searches 15/01 to 30/07.
    ''' </summary>
    Private Sub VERIFICAENTRADAS()
        Try

            Dim _ObterRelacaoCompras As New Compras.BLL.ObterRelacaoComprasBo
            Dim DtValores As New DataTable
            DtValores = _ObterRelacaoCompras.ObterRelacaoCompras(FormatDateTime(DateAdd("m", -3, dtInicio.Value), DateFormat.ShortDate), FormatDateTime(DateAdd("m", +3, dtFim.Value), DateFormat.ShortDate), 0, "", 0, True, 0, "", 0, "", "", "", 0, "", "", "DEmis", "")
            Dim dvbuscacompras As New DataView(DtValores)
            _ObterRelacaoCompras = Nothing
            GC.Collect()

            Dim indexgrid As Integer = 0
            ' indexgrid assumes grid row n shows dtDFe row n. It advances even for rows with blank
            ' keys, so those rows keep their colour and later rows stay aligned.
            For Each dr As DataRow In dtDFe.Rows
                If dr.Item("chave_acesso").ToString.Trim <> "" Then
                    Dim rowfilter As String = "CHVNFE = '" & dr.Item("chave_acesso").ToString.Trim & "'"
                    dvbuscacompras.RowFilter = rowfilter
                    If dvbuscacompras.Count > 0 Then
                        gridNF.Rows(indexgrid).Cells("chNFe").Style.ForeColor = Color.Green

                    Else

                        gridNF.Rows(indexgrid).Cells("chNFe").Style.ForeColor = Color.Red
                    End If

                    ' Clearing the filter keeps the next key's filter from being built on a
                    ' narrowed view.
                    dvbuscacompras.RowFilter = ""
                End If
                indexgrid += 1

            Next


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Returns True unless the key query comes back with zero rows. If the query throws, the result
    ''' stays True and the dialog is shown even when toOculto is set.
    ''' </summary>
    Public Function VerificaseAChaveJaestaCadastrada(chave As String) As Boolean

        VerificaseAChaveJaestaCadastrada = True

        Try
            _ObterRelacaoDFe = New Compras.BLL.ObterMDFeBo

            Dim dtinterno As DataTable

            'lista de parametros
            dtinterno = _ObterRelacaoDFe.ObterMDFe(Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                    Nothing,
                                                   chave.Trim, "", "", 0, "", "",
                                                   Nothing, "", "")

            If dtinterno.Rows.Count = 0 Then
                VerificaseAChaveJaestaCadastrada = False
            End If

            dtinterno = Nothing

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoDFe = Nothing
            GC.Collect()

        End Try

    End Function

    ''' <summary>
    ''' Loads every stored DF-e (no dates, flags or key) into the shared dtJaCadastradas and returns
    ''' it; on failure, whatever that field held before is returned.
    ''' </summary>
    Public Function VerificaseAChaveJaestaCadastrada() As DataTable

        Dim jaCadastrada As Boolean = True

        Try

            _ObterRelacaoDFe = New Compras.BLL.ObterMDFeBo

            'lista de parametros
            dtJaCadastradas = _ObterRelacaoDFe.ObterMDFe(Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   Nothing,
                                                   "", "", "", 0, "", "",
                                                   Nothing, "", "")



        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoDFe = Nothing
            GC.Collect()

        End Try

        Return dtJaCadastradas


    End Function


    ''' <summary>
    ''' Reads the user's permissions for the "ENTRADAS" module. A query-specific exception shows a
    ''' warning, any other exception an error, and on either the result is Nothing, since the field
    ''' is cleared first.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        permissaoUsuario = Nothing

        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(CUsuario, "ENTRADAS", 0)
            Catch erroConsulta As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions

                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", Solar.Core.MetroMessageBox.Tipo.Aviso, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()

            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario

    End Function

    ''' <summary>
    ''' Returns the stored last NSU, or 0 when the query throws, as the Integer keeps its default.
    ''' </summary>
    Public Function ObterUltimoNSUInterno() As Integer
        Dim nsuinterno As Integer
        Try

            _ObterUltimoNSUInterno = New Compras.BLL.ObterUltimaNSuBo
            nsuinterno = _ObterUltimoNSUInterno.ObterUltimaNSu()

        Catch ex As Exception
            If toOculto = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Erro, Solar.Core.MetroMessageBox.Botoes.ok)
                frmModalGlobal.ShowDialog()
            End If
        End Try

        Return nsuinterno

    End Function

    ''' <summary>
    ''' Releases any previous _FiscalMDe, builds a new one with the form's configuration, and reads
    ''' the highest NSU through the Zeus or Uninfe path chosen by optZeus.
    ''' </summary>
    Public Sub ObterMaxNSU()

        Try
            _FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception
        End Try

        Try

            If toOculto = False Then
                Label7.Text = "Aguarde enquanto processamos seu pedido de ultimo NSU."

            End If
            _FiscalMDe = New GerarXmlDistribuicaoNFe


            ' Assigned through the type name, so this company table is shared by all
            ' GerarXmlDistribuicaoNFe instances, not only the one created above.
            GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

            _FiscalMDe.dtConfigGeral = dtConfigGeral

            _FiscalMDe._pathApp = _pathApp
            _FiscalMDe.executavelUninfe = executavelUninfe
            _FiscalMDe.permissaoUsuario = permissaoUsuario
            _FiscalMDe.usuario = usuario
            _FiscalMDe.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalMDe.LinhaConexao = LinhaConexao

            Dim maxnsu As Integer = 0
            Dim ninnsu As Integer = 0

            Dim selecionado As UsarQuem

            selecionado = UsarQuem.Zeus
            If optZeus.Checked Then
                selecionado = UsarQuem.Zeus
                maxnsu = _FiscalMDe.ObtermaxNSUZeus
                ninnsu = _FiscalMDe.NinNSU


            Else
                selecionado = UsarQuem.Uninfe
                maxnsu = _FiscalMDe.ObtermaxNSU
                ninnsu = _FiscalMDe.NinNSU

            End If

            ' Both NSU boxes are filled through ZeroFill with width 15; the lower box reflects the
            ' value kept in the database, not the remote maximum.
            txtMaxNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(maxnsu.ToString, 15)
            txtUltimoNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(ObterUltimoNSUInterno.ToString, 15)

        Catch ex As Exception
        Finally
            ' Errors here are swallowed without a message. The Finally still clears the status
            ' text, even when the hidden form never set it, and re-enables btnConverter.
            Label7.Text = ""
            _FiscalMDe = Nothing
            GC.Collect()
            btnConverter.Enabled = True
        End Try

    End Sub


End Class
