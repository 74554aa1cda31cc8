' Lists, deletes, saves and prints receipts from the form. Relaciona queries receipts by type,
' document, name, value and date range into dtRecibos and the dvDocumentos grid. Grava_Dados and
' Altera_Dados send the form fields to the business layer, write a log line on success and then
' may call DadosRecibo. DadosRecibo builds a Recibo object from the form, dtClifor and
' DadosEmpresaLogada, and prints through frmEscolhaRecibo or ReciboSemCrystal depending on a
' configuration row in dv. Several members share form-level state (dtClifor, retorno,
' frmModalGlobal, dv), so a step's result depends on what earlier calls left there.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection

Imports Key.BLL
Imports Key.Entidades

Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmRecibo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing happens only when Limpar is True; the button, date and selection resets below run
    ''' on every call. Only the direct children of pnCadastro, gpCabeca and gpEmitente are visited,
    ''' so controls nested in inner containers keep their values.
    ''' </summary>
    Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional pagina As Integer = 0)
        If Limpar Then
            For Each oControle As Control In pnCadastro.Controls
                If TypeOf oControle Is Solar.Core.SolarTextBox_ Then
                    Dim meutext As Solar.Core.SolarTextBox_ = oControle
                    ' Money fields get zero formatted to their own MEUDecimais; with MEUDecimais =
                    ' 2 the text becomes 0 with two decimals in the current culture. Other text
                    ' boxes are emptied.
                    If meutext.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.VALORREAL Then
                        If Limpar Then
                            meutext.Text = FormatNumber(0, meutext.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            meutext.Text = ""
                        End If
                    End If
                End If
                If TypeOf oControle Is CheckBox Then
                    Dim cb As CheckBox = oControle
                    If Limpar = True Then
                        cb.Checked = False
                    End If
                End If
                If TypeOf oControle Is Solar.Core.SolarComboBox_ Then
                    Dim cb As Solar.Core.SolarComboBox_ = oControle
                    If Limpar = True Then
                        cb.Text = ""
                    End If
                End If
            Next

            For Each oControle As Control In gpCabeca.Controls
                If TypeOf oControle Is Solar.Core.SolarTextBox_ Then
                    Dim meutext As Solar.Core.SolarTextBox_ = oControle
                    If meutext.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.VALORREAL Then
                        If Limpar Then
                            meutext.Text = FormatNumber(0, meutext.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            meutext.Text = ""
                        End If
                    End If
                End If
                If TypeOf oControle Is CheckBox Then
                    Dim cb As CheckBox = oControle
                    If Limpar = True Then
                        cb.Checked = False
                    End If
                End If
                If TypeOf oControle Is Solar.Core.SolarComboBox_ Then
                    Dim cb As Solar.Core.SolarComboBox_ = oControle
                    If Limpar = True Then
                        cb.Text = ""
                    End If
                End If
            Next

            For Each oControle As Control In gpEmitente.Controls
                If TypeOf oControle Is Solar.Core.SolarTextBox_ Then
                    Dim meutext As Solar.Core.SolarTextBox_ = oControle
                    If meutext.MEUTipodeCampo = Solar.Core.SolarTextBox_.TipoCampo.VALORREAL Then
                        If Limpar Then
                            meutext.Text = FormatNumber(0, meutext.MEUDecimais)
                        End If
                    Else
                        If Limpar = True Then
                            meutext.Text = ""
                        End If
                    End If
                End If
                If TypeOf oControle Is CheckBox Then
                    Dim cb As CheckBox = oControle
                    If Limpar = True Then
                        cb.Checked = False
                    End If
                End If
                If TypeOf oControle Is Solar.Core.SolarComboBox_ Then
                    Dim cb As Solar.Core.SolarComboBox_ = oControle
                    If Limpar = True Then
                        cb.Text = ""
                    End If
                End If
            Next
        End If

        ' The three Tag values act as mode flags that other handlers read; this puts the form back
        ' into its idle, non-edit state.
        btnPesquisar.Tag = "não"
        btnNovo.Tag = "nao"
        btnExcluir.Tag = "nao"
        btnNovo.Text = "&Novo"
        btnExcluir.Enabled = False
        btnNovo.Enabled = True
        Wait.BLL.Wait.Close()
        ' pagina chooses the default tab of the type combo, index 0 unless the caller passes
        ' another.
        txtTipo.SelectedIndex = pagina
        optNome.Checked = True
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

    End Sub


    ''' <summary>
    ''' When oIDRecibo is above zero it overrides the search filters: the type is forced to "R" and
    ''' the document filter becomes that ID. For example, Relaciona(57) searches document "57" as a
    ''' receipt, whatever option is checked.
    ''' </summary>
    Sub Relaciona(Optional ByVal oIDRecibo As Integer = 0)
        dvDocumentos.DataSource = dtRecibos
        Try
            Dim ops As String = ""
            ' Index 1 filters on "R" and index 2 on "P"; any other index leaves ops empty for the
            ' business call.
            If cboTipo.SelectedIndex = 1 Then
                ops = "R"
            ElseIf cboTipo.SelectedIndex = 2 Then
                ops = "P"
            End If
            Dim CValor As String = ""

            ' Only the checked option copies txtParametro into its filter; the other two filters
            ' stay empty strings.
            If optValor.Checked = True Then
                CValor = txtParametro.Text.Trim

            End If
            Dim CNome As String = ""
            If optNome.Checked = True Then
                CNome = txtParametro.Text.Trim
            End If

            Dim cDOC As String = ""
            If optDoc.Checked = True Then
                cDOC = txtParametro.Text.Trim

            End If
            If oIDRecibo > 0 Then
                ops = "R"
                cDOC = oIDRecibo
            End If

            _ObterRelacaoRecibos = New ObterRelacaoRecibosBo
            ' The value filter goes through isNumero, so non-numeric text becomes a number before
            ' it is sent.
            dtRecibos = _ObterRelacaoRecibos.ObterRelacaoRecibos(ops, cDOC, CNome, dtInicio.Text, dtFim.Text, isNumero(CValor))

            dvDocumentos.DataSource = dtRecibos


            ' Rewrites the type code of each row as a label. The loop stops at the first row whose
            ' Doc does not read as a number above zero, so later rows keep their raw codes.
            For i = 0 To dvDocumentos.RowCount - 1

                If Val(dvDocumentos.Rows(i).Cells("Doc").Value) > 0 Then

                    Dim tempo As String = dvDocumentos.Rows(i).Cells("Tipo").Value.ToString

                    If tempo = "R" OrElse tempo = "Recebimento" Then
                        dvDocumentos.Rows(i).Cells("Tipo").Value = "Recebimento"

                    Else
                        dvDocumentos.Rows(i).Cells("Tipo").Value = "Pagamento"
                    End If

                Else
                    Exit For
                End If
            Next
            If oIDRecibo > 0 Then


                ' The first cell is selected automatically only when the ID lookup returns exactly
                ' one grid row. The click handler is then called with Nothing for sender and event
                ' args, so it must depend on CurrentCell rather than on its arguments.
                If dvDocumentos.Rows.Count = 1 Then
                    dvDocumentos.CurrentCell = dvDocumentos.Rows(0).Cells(0)
                    dvDocumentos_CellClick(Nothing, Nothing)
                End If
            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDadosDataGrid runs even after an error, so the grid check also covers an
            ' empty or failed query.
            VerificaDadosDataGrid()
            _ObterRelacaoRecibos = Nothing
            GC.Collect()
        End Try
    End Sub
    Sub ExcluirRecibo()
        Try

            _ExcluirRecibo = New ExcluirReciboBo
            ' The document number is taken from txtDoc. A False return is turned into an exception
            ' with an empty message, so the user sees the generic error box with no text.
            retorno = _ExcluirRecibo.ExcluirRecibo(txtDoc.Text.Trim)
            If retorno = False Then
                Throw New Exception("")
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Recibo Excluído com Sucesso !!! ")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirRecibo = Nothing
            GC.Collect()
        End Try
    End Sub
    Sub Altera_Dados()
        Try

            _Alterar_Recibo = New Alterar_ReciboBo
            Dim codigo As Integer = 0
            Dim nome As String = ""
            ' When a registered client has been loaded, its code and name come from the first row
            ' of dtClifor. Otherwise the code is 0 and the name is whatever was typed. The code is
            ' converted implicitly from the cell's text.
            If dtClifor IsNot Nothing AndAlso dtClifor.Rows.Count > 0 Then
                codigo = dtClifor.Rows(0)("CClifor").ToString
                nome = dtClifor.Rows(0)("NClifor").ToString
            Else
                codigo = 0
                nome = txtNClifor.Text.Trim
            End If

            ' Type is "R" when txtTipo index is 0 and "P" for any other index. Money fields pass
            ' through isNumero before they are sent.
            retorno = _Alterar_Recibo.Alterar_Recibo(txtDoc.Text.Trim, IIf(txtTipo.SelectedIndex = 0, "R", "P"), _
                                           dtEmissao.Text, codigo, nome, txtCPFCNPJ.Text.Trim, _
                                             txtEnd.Text.Trim, isNumero(txtValor.Text), txtCheque.Text.Trim, _
                                             txtCBanco.Text.Trim, txtAgencia.Text.Trim, _
                                              txtExtenso.Text.Trim, txtreferente.Text.Trim, isNumero(txJuros.Text.Trim), isNumero(txtDescontos.Text.Trim), isNumero(tDespesas.Text.Trim), isNumero(txtV1.Text.Trim))

            If retorno = True Then
                _log = New Key.LOG.KeyLog
                ' Log file name is made of the user code, the user name and today's short date
                ' passed through PreparaStringNFe.
                Dim cpathLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alrerou Recibo : " & txtDoc.Text.Trim & "|. " & _
                      usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                      Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cpathLog)
                _log = Nothing
                GC.Collect()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Decida !!!", "Deseja imprimir este Recibo ?", 5)
                frmModalGlobal.ShowDialog()
                ' Only an explicit No skips printing. Every other dialog result goes on to
                ' DadosRecibo, which reads the same form fields that were just saved.
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        btnExcluir.Tag = "nao"
                        Me.Select()
                    Case Else
                        DadosRecibo()
                End Select
            Else
                Throw New Exception("")
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _Alterar_Recibo = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub UltimoRecibo()
        Try
            _ObterUltimoReciboBo = New ObterUltimoReciboBo
            Dim sequencial As Integer = _ObterUltimoReciboBo.ObterUltimoRecibo()
            ' The sequence returned by the business layer is written into the document box, which
            ' Grava_Dados later sends as the receipt number.
            txtDoc.Text = sequencial
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterUltimoReciboBo = Nothing
            GC.Collect()
        End Try
    End Sub


    Sub Grava_Dados()
        Try
            Dim codigo As Integer = 0
            Dim nome As String = ""
            ' Same client resolution as Altera_Dados: the first row of dtClifor if one is loaded,
            ' else code 0 and the typed name.
            If dtClifor IsNot Nothing AndAlso dtClifor.Rows.Count > 0 Then
                codigo = dtClifor.Rows(0)("CClifor").ToString
                nome = dtClifor.Rows(0)("NClifor").ToString
            Else
                codigo = 0
                nome = txtNClifor.Text.Trim
            End If
            _Adicionar_Recibo = New Adicionar_ReciboBo
            ' Unlike Altera_Dados, the document number is sent untrimmed.
            retorno = _Adicionar_Recibo.Adicionar_Recibo(txtDoc.Text, _
                                            IIf(txtTipo.SelectedIndex = 0, "R", "P"), _
                                           dtEmissao.Text, codigo, nome, txtCPFCNPJ.Text.Trim, txtEnd.Text.Trim, _
                                           isNumero(txtValor.Text), _
                                           txtCheque.Text.Trim, _
                                           txtCBanco.Text.Trim, txtAgencia.Text.Trim, _
                                              txtExtenso.Text.Trim, txtreferente.Text.Trim, isNumero(txJuros.Text.Trim), isNumero(txtDescontos.Text.Trim), isNumero(tDespesas.Text.Trim), isNumero(txtV1.Text.Trim))

            ' Success path matches Altera_Dados except for the log text.
            If retorno = True Then
                _log = New Key.LOG.KeyLog
                Dim cpathLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Recibo : " & txtDoc.Text.Trim & "|. " & _
                      usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                      Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, cpathLog)
                _log = Nothing
                GC.Collect()
                frmModalGlobal = New Solar.Core.MetroMessageBox("Decida !!!", "Deseja imprimir este Recibo ?", 5)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        btnExcluir.Tag = "nao"
                        Me.Select()
                    Case Else
                        DadosRecibo()
                End Select
            Else
                Throw New Exception("")
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _Adicionar_Recibo = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the bytes as a bitmap to img.bmp in the application base directory, overwriting any
    ''' earlier file. Decode or save errors are swallowed and the path is returned anyway, so the
    ''' caller may get an old file or one that does not exist.
    ''' </summary>
    Private Function ImagemdeByte(img As Byte()) As String

        Try
            Dim str As MemoryStream = New MemoryStream(img)
            Dim oLogo As Bitmap = System.Drawing.Image.FromStream(str)
            oLogo.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", ImageFormat.Bmp)
            oLogo.Dispose()
            str.Dispose()
        Catch ex As Exception

        End Try

        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Source priority: an existing filePath first, then the built-in resource when no bytes are
    ''' given, then the bytes written to disk through ImagemdeByte. Any read failure is swallowed
    ''' and Nothing is returned.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img As Byte() = Nothing, Optional ByVal filePath As String = "") As Byte()

        Dim retorno As Byte() = Nothing
        Dim finalPath As Object
        If File.Exists(filePath) Then
            finalPath = filePath
        Else
            If img Is Nothing Then
                finalPath = My.Resources.semFotoPreto128
            Else
                finalPath = ImagemdeByte(img)
            End If
        End If
        Dim fs As FileStream = Nothing
        Try

            fs = New FileStream(finalPath, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            ' The whole stream length is read in a single call, so the returned array holds the
            ' full file content.
            retorno = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
            Exit Try
        Catch ex As Exception

        Finally
            GC.Collect()
        End Try
        Return retorno
    End Function

    Sub DadosRecibo()

        Dim impressora As ImpressoraPadrao

        Try

            Dim oRecibo As New Recibo
            oRecibo.ag1 = txtAgencia.Text.Trim
            oRecibo.b1 = txtCBanco.Text.Trim
            oRecibo.ch1 = txtCheque.Text.Trim
            oRecibo.Cliente = txtNClifor.Text.Trim
            oRecibo.Descontos = FormatNumber(isNumero(txtDescontos.Text.Trim), 2)
            oRecibo.Despesas = FormatNumber(isNumero(tDespesas.Text.Trim), 2)
            oRecibo.Juros = FormatNumber(isNumero(txJuros.Text.Trim), 2)
            oRecibo.EmitFant = DadosEmpresaLogada.NEmpr.Trim
            oRecibo.EmitFone = DadosEmpresaLogada.Fone.Trim
            oRecibo.EmitEnde = DadosEmpresaLogada.End.Trim
            oRecibo.EmitCID = DadosEmpresaLogada.Cid.Trim
            oRecibo.EmitUF = DadosEmpresaLogada.UF.Trim
            oRecibo.EmitCNPJ = DadosEmpresaLogada.CGC.Trim
            oRecibo.EmitBairro = DadosEmpresaLogada.Bair.Trim
            oRecibo.EmitIE = DadosEmpresaLogada.IE.Trim

            ' Logo lookup tries a bitmap named after the company CGC in Debug\Imagens, then
            ' minhaLogo.bmp there. If neither exists, EmitLogo is left unset.
            Dim destinatarioLogoCaminho As String = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If Not File.Exists(destinatarioLogoCaminho) Then
                destinatarioLogoCaminho = _pathApp & "\Debug\Imagens\minhaLogo.bmp"
                If Not File.Exists(destinatarioLogoCaminho) Then
                    destinatarioLogoCaminho = ""
                End If
            End If

            If destinatarioLogoCaminho.Trim <> "" Then
                oRecibo.EmitLogo = carregaImagem(, destinatarioLogoCaminho)
            End If


            oRecibo.DestEnde = txtEnd.Text.Trim
            ' Destination city, phone and state are filled only for a loaded client. A typed-in
            ' name leaves them unset.
            If dtClifor IsNot Nothing Then
                If dtClifor.Rows.Count > 0 Then

                    oRecibo.DestCid = dtClifor.Rows(0)("Cid").ToString
                    oRecibo.DestFone = dtClifor.Rows(0)("Fone1").ToString
                    oRecibo.DestUF = dtClifor.Rows(0)("UF").ToString
                End If
            End If
            oRecibo.Cliente = txtNClifor.Text.Trim
            ' Valor comes from txtV1 and Total from txtValor, both rounded to two decimals for
            ' display.
            oRecibo.Valor = FormatNumber(isNumero(txtV1.Text.Trim), 2)
            oRecibo.Total = FormatNumber(isNumero(txtValor.Text.Trim), 2)
            oRecibo.Referente = txtreferente.Text.Trim
            oRecibo.oDocumento = txtDoc.Text.Trim
            ' CDate parses the picker text in the current culture. Text it cannot read throws, and
            ' the handler below shows the error instead of printing.
            oRecibo.Emissao = CDate(dtEmissao.Text.Trim())
            oRecibo.DestCNPJ = txtCPFCNPJ.Text.Trim
            oRecibo.DestEnd = txtEnd.Text.Trim
            ' Here the type is read from the combo text, while the save methods use its index.
            If txtTipo.Text = "Pagamento" Then
                oRecibo.DestPagamosOURecebemos = "P"
            Else
                oRecibo.DestPagamosOURecebemos = "R"
            End If



            ' The filter stays on dv after this method returns, so later reads of dv see only the
            ' row with key 612 until the filter is changed.
            filtro = "CHAVE = 612"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ' When the first filtered row has Dados equal to 2, the copy dialog and
                ' frmEscolhaRecibo are skipped. CInt throws if that cell is not numeric.
                If CInt(dv.Item(0).Row("Dados").ToString) = 2 Then

                    GoTo semcrystal
                End If

            End If

            Dim duas As Boolean = False
            ' Only a Yes result sets two copies per sheet. Any other result keeps one copy.
            frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é sua !!!", "Deseja Imprimir DUAS VIAS em uma FOLHA ?" & vbNewLine & "Lembrando que este recurso só será ativado na impressão LAZER", 5, , "1 - NORMAL", "2- DUAS")
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    duas = True
                Case Else
            End Select

            Dim frmRe As New frmEscolhaRecibo
            frmRe.oRecibo = oRecibo

            frmRe.duas = duas
            frmRe.executavelUninfe = executavelUninfe
            ' The child form gets the folder of the running assembly in upper case, not the
            ' _pathApp of this form.
            frmRe._pathApp = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
            frmRe.LinhaConexao = LinhaConexao
            frmRe.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
            frmRe.usuario = usuario

            frmRe.DadosEmpresaLogada = DadosEmpresaLogada
            frmRe.permissaoUsuario = permissaoUsuario
            frmRe.dtConfigGeral = dtConfigGeral
            ' This value is set on frmEscolhaRecibo itself, not on the frmRe instance that is
            ' shown.
            frmEscolhaRecibo.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            frmRe.ShowDialog()
            ' Ends the method here so the dialog path does not fall through into the label below.
            Exit Sub
semcrystal:
            ' On this path duas was never assigned, because the jump skips its declaration line,
            ' so it keeps its default False. impressora is passed without being assigned.
            Dim eRecibo As New ReciboSemCrystal(_pathApp, usuario, DadosEmpresaLogada, _
                                  LinhaConexao, "Impressão de ", _
                                   " Rebibo. ", "Impressão de Recibo", True, "Rebibo : " & oRecibo.oDocumento, Nothing, dtConfigGeral, impressora, oRecibo, duas)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

End Class
