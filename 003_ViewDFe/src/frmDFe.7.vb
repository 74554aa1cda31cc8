' Drives the screen that lists received NF-e documents: manifestation choice, scanning, manifest,
' download and upload actions, the DANFE viewer, a report, the environment switch and a service
' status query. The manifest, download and upload buttons carry a Tag of "nota" or "tudo", which
' picks between acting on the selected key and acting on every pending document. Grid clicks, the
' key text box and the reset handlers move the buttons between these two modes and keep
' linhaSelecionada in step. Scanning and downloading run on BackgroundWorkers, and their
' completion handlers refresh the grid and the NSU box and re-enable the buttons. _FiscalMDe is
' released before each action, and toOculto hides wait messages while the form sits in the tray.
Imports Key.BLL
Imports DFe.Classes
Imports Solar.Fiscal
Imports System.IO
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports RPT.Compras.Comparativo.LANNOTIA
Imports Solar.Core
Imports Key.Entidades

Partial Public Class frmDFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the "Desconhecer" state through AlterarValorKey_Sys, following the same pattern as
    ''' optCiencia and optNeutro with their own states. A failure is shown in a message box and not
    ''' rethrown, and the business object is released in Finally on both paths.
    ''' </summary>
    Private Sub optDesconhecimento_Click(sender As System.Object, e As System.EventArgs) Handles optDesconhecimento.Click
        ' The permission is read from the first row of permissaoUsuario, so that table must hold
        ' at least one row. A False flag stops the handler before any state is written.
        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", eTipoMessagem.Atencao, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
            Exit Sub
        End If

        _AlterarChaveKeySys = New AlterarValorKey_SysBo
        Try
            _AlterarChaveKeySys.AlterarValorKey_Sys(eEstadoDFe.Desconhecer, 593)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarChaveKeySys = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' The button stays disabled until BackNotasDestinadas completes. This matters because calling
    ''' RunWorkerAsync on a worker that is still busy throws InvalidOperationException.
    ''' </summary>
    Private Sub btnVarrer_Click(sender As System.Object, e As System.EventArgs) Handles btnVarrer.Click
        Me.btnVarrer.Enabled = False


        Me.optNeutro.Checked = True

        Try
            Me._FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try

        ' The grid is unbound first. dt is then rebuilt from what the grid holds and handed to the
        ' scanner as dtGridNF.
        Me.dt = Nothing
        Me.gridNF.DataSource = dt

        Me.dt = Me.gridNF.GetDataTableFromDataGridView
        ' The wait text is only shown while the form is visible. toOculto is set when the form is
        ' sent to the tray.
        If Me.toOculto = False Then
            Me.Label7.Text = "Aguarde enquanto processamos sua solicitação."
        End If

        ' Every context field is copied onto a fresh scanner before the worker starts.
        ' dt_uninfeEmpresaSelecionada is assigned through the type name, so it is shared by all
        ' instances of the class.
        Me._FiscalMDe = New GerarXmlDistribuicaoNFe
        Solar.Fiscal.GerarXmlDistribuicaoNFe.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
        Me._FiscalMDe.dtConfigGeral = Me.dtConfigGeral
        Me._FiscalMDe._pathApp = Me._pathApp
        Me._FiscalMDe.executavelUninfe = Me.executavelUninfe
        Me._FiscalMDe.permissaoUsuario = Me.permissaoUsuario
        Me._FiscalMDe.usuario = Me.usuario
        Me._FiscalMDe.DadosEmpresaLogada = Me.DadosEmpresaLogada
        Me._FiscalMDe.LinhaConexao = Me.LinhaConexao

        Me._FiscalMDe.dtGridNF = Me.dt
        ' NotasDestinadas runs on the worker thread, and the RunWorkerCompleted handler restores
        ' the UI afterwards.
        Me.BackNotasDestinadas.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Re-runs Relaciona with an empty argument so the change to the cancelled filter takes effect
    ''' at once.
    ''' </summary>
    Private Sub chkCanceladas_Click(sender As Object, e As EventArgs) Handles chkCanceladas.Click

        Relaciona("")

    End Sub
    Private Sub optCiencia_Click(sender As System.Object, e As System.EventArgs) Handles optCiencia.Click
        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", eTipoMessagem.Atencao, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.Label7.Text = ""
            Exit Sub
        End If
        '-----------------------------------------------'
        '  Altera a tag <verAplic> conforme tipo de chave
        '-----------------------------------------------'
        _AlterarChaveKeySys = New AlterarValorKey_SysBo
        Try
            _AlterarChaveKeySys.AlterarValorKey_Sys(eEstadoDFe.Ciencia, 593)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarChaveKeySys = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' These two checkboxes exclude each other. Checking one unchecks the other, while unchecking
    ''' either leaves the other as it was.
    ''' </summary>
    Private Sub chkPassivasDownload_Click(sender As System.Object, e As System.EventArgs) Handles chkPassivasDownload.Click
        If chkPassivasDownload.Checked = True Then
            chk3Meses.Checked = False
        End If
    End Sub
    Private Sub chk3Meses_Click(sender As System.Object, e As System.EventArgs) Handles chk3Meses.Click
        If chk3Meses.Checked = True Then
            chkPassivasDownload.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Puts all three action buttons back into all-pending mode and clears the key. 9999 is the
    ''' value these handlers store in linhaSelecionada together with the "tudo" mode, in place of a
    ''' row index.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape3.Click
        Me.btnManifestar.Text = "Manifestar Tudo"
        Me.btnnUpLoad.Text = "Upload de Tudo"
        Me.btDownload.Text = "Download de Tudo"

        Me.btnManifestar.Tag = "tudo"
        Me.btnnUpLoad.Tag = "tudo"
        Me.btDownload.Tag = "tudo"

        Me.txtChaveNFe.Text = ""

        Me.linhaSelecionada = 9999

    End Sub

    Private Sub btnManifestar_Click(sender As Object, e As EventArgs) Handles btnManifestar.Click

        Try
            Me._FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try

        ' A Tag of "nota" manifests only the selected key, and any other Tag manifests everything
        ' pending. Both paths run synchronously on the UI thread.
        If Me.btnManifestar.Tag = "nota" Then
            Me.ManifestarNota()
        Else
            Me.ManifestarTudo()
        End If
        ' After manifesting, the internal last NSU is refreshed and shown padded by ZeroFill to a
        ' width of 15.
        Me.txtUltimoNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Me.ObterUltimoNSUInterno.ToString, 15)

    End Sub
    Private Sub btDownload_Click(sender As Object, e As System.EventArgs) Handles btDownload.Click

        ' Re-enabled only by the RunWorkerCompleted handler of whichever download worker is
        ' started below.
        Me.btDownload.Enabled = False

        Try
            Me._FiscalMDe = Nothing
            GC.Collect()
        Catch ex As Exception

        End Try

        ' A Tag of "nota" downloads the single selected note, and any other Tag downloads
        ' everything not yet downloaded. Each worker has its own completion handler.
        If Me.btDownload.Tag Is "nota" Then

            Me.BackgroundDownload.RunWorkerAsync()

        Else

            Me.BackgroundDownloadTUDO.RunWorkerAsync()

        End If

    End Sub
    Private Sub btnnUpLoad_Click(sender As Object, e As EventArgs) Handles btnnUpLoad.Click

        ' Runs UploadTodos synchronously on the UI thread, whatever the button's Tag is at the
        ' time.
        Me.UploadTodos()

    End Sub


    Private Sub gridNF_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridNF.CellClick

        ' Clicks on the header row (index -1), on the row-header column (index -1) or on the
        ' new-row placeholder are ignored. A valid click first picks the clicked column for result
        ' searching and resets the buttons to "tudo". The row's flags below may then switch
        ' individual buttons to "nota".
        If (e.RowIndex >= 0 AndAlso Not gridNF.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then

            'Seta a coluna para buscar o texto na propria coluna 
            campoFiltroRetorno = e.ColumnIndex
            txtBuscarNoResultado.WaterMarkText = "Buscar no Resultato por " & Me.gridNF.Columns(campoFiltroRetorno).HeaderText
            nomedaColuna = Me.gridNF.Columns(campoFiltroRetorno).Name

            Me.btnManifestar.Text = "Manifestar Tudo"
            Me.btnnUpLoad.Text = "Upload de Tudo"
            Me.btDownload.Text = "Download de Tudo"

            Me.btnManifestar.Tag = "tudo"
            Me.btnnUpLoad.Tag = "tudo"
            Me.btDownload.Tag = "tudo"

            Me.txtChaveNFe.Text = ""

            Me.linhaSelecionada = 9999
        Else
            Exit Sub
        End If
        Dim msg As String = ""
        Dim xmlt As String = Me.gridNF.Rows(e.RowIndex).Cells("XMlPath").Value.ToString
        Dim xmlstring As String = Me.gridNF.Rows(e.RowIndex).Cells("xmlString").Value.ToString
        Dim chnfe As String = Me.gridNF.Rows(e.RowIndex).Cells("chNFe").Value.ToString


        ' Column 3 opens the DANFE. The stored XMlPath is used when that file exists. Otherwise
        ' the path F\K-procNFe.xml is built from the company's PastaDownloadNFeDest folder F and
        ' the key K. If that file is also missing and the row holds XML text, the text is written
        ' there first.
        If e.ColumnIndex = 3 Then
            msg = xmlt
            If xmlt.Trim = "" OrElse File.Exists(xmlt) = False Then
                Dim xmlpath As String = Me.dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString & "\"
                msg = xmlpath & chnfe & "-procNFe.xml"
                If File.Exists(msg) = False AndAlso xmlstring.Trim <> "" Then
                    Me.GravarArquivoParaEnvio(chnfe & "-procNFe.xml", xmlstring.Trim, True, Me.dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString & "\")
                    xmlt = msg
                End If
            End If
            ' The path is checked a second time after the possible write, to choose between the
            ' error box and launching the viewer.
            If xmlt.Trim = "" OrElse File.Exists(xmlt) = False Then
                frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", "Não existe arquivo no caminho especificado para impressão.", eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                'pstrando o DANFE
                Dim arg As String = ""
                ' unidanfe.exe is started from the company's UniNFe folder with msg as the a=
                ' argument. msg holds the stored path when it existed, and the built path
                ' otherwise.
                arg = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe a=" & msg & " v=1 m=0"
                Shell(arg, AppWinStyle.NormalFocus)
            End If
        End If
        ' Only a full 44-character access key enables per-note mode. Any other length leaves all
        ' three buttons in "tudo" and the key box empty.
        If chnfe.Length = 44 Then
            Me.txtChaveNFe.Text = ""
            Dim _habilita As Boolean = True
            ' The manifest button switches to the single note only when none of the four
            ' manifestation flags is set, that is, when the note has not been manifested yet.
            If CBool(Me.gridNF.Rows(e.RowIndex).Cells("ciencia").Value) = False AndAlso _
               CBool(Me.gridNF.Rows(e.RowIndex).Cells("confirma_operacao").Value) = False AndAlso _
               CBool(Me.gridNF.Rows(e.RowIndex).Cells("operacao_nao_realisada").Value) = False AndAlso _
               CBool(Me.gridNF.Rows(e.RowIndex).Cells("desconhecimento").Value) = False Then
                _habilita = False
            End If


            If _habilita = False Then
                Me.btnManifestar.Text = "Manifestar NOTA"
                Me.btnManifestar.Tag = "nota"
            End If

            ' Each button is switched on its own row flag. For example, a note that has been
            ' manifested and uploaded but not downloaded gives "Manifestar Tudo", "Upload de Tudo"
            ' and "Download da NOTA".
            If CBool(Me.gridNF.Rows(e.RowIndex).Cells("Download").Value) = False Then
                Me.btDownload.Text = "Download da NOTA"
                Me.btDownload.Tag = "nota"
            End If

            If CBool(Me.gridNF.Rows(e.RowIndex).Cells("nuvem").Value) = False Then
                Me.btnnUpLoad.Text = "Upload da NOTA"
                Me.btnnUpLoad.Tag = "nota"
            End If

            ' The row index and key are stored for the per-note actions that follow.
            Me.linhaSelecionada = e.RowIndex

            Me.txtChaveNFe.Text = chnfe
        End If

    End Sub

    ''' <summary>
    ''' The tooltips follow the button's current Tag, so the text shown always matches what a click
    ''' would do.
    ''' </summary>
    Private Sub btnManifestar_MouseHover(sender As Object, e As EventArgs) Handles btnManifestar.MouseHover

        If Me.btnManifestar.Tag = "nota" Then
            ToolTip1.SetToolTip(Me.btnManifestar, "Faz o manifesto da nota selecionada.")
        Else
            ToolTip1.SetToolTip(Me.btnManifestar, "Faz o manifesto de todos os documentos pendentes.")
        End If

    End Sub
    Private Sub btnnUpLoad_MouseHover(sender As Object, e As EventArgs) Handles btnnUpLoad.MouseHover
        If Me.btnnUpLoad.Tag = "nota" Then
            ToolTip1.SetToolTip(Me.btnnUpLoad, "Efetua o Upload em Nuvem da nota selecionada.")
        Else
            ToolTip1.SetToolTip(Me.btnnUpLoad, "Efetua o Upload em Nuvem dos documentos da Relação que ainda encontram-se como pendentes")
        End If
    End Sub
    Private Sub btDownload_MouseHover(sender As Object, e As EventArgs) Handles btDownload.MouseHover
        If Me.btDownload.Tag = "nota" Then
            ToolTip1.SetToolTip(Me.btDownload, " Efetua o Download da nota selecionada." & vbNewLine & "(É necessário manifestar o documento antes)")
        Else
            ToolTip1.SetToolTip(Me.btDownload, " Efetua o Download de Todos os documentos que ainda não foram baixados" & vbNewLine & "(É necessário manifestar o documento antes)")
        End If
    End Sub

    ''' <summary>
    ''' Clears every filter, both the _mchk* fields with _minhasnotasd and their checkboxes, and
    ''' then re-runs the listing once at the end.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click

        _mchkCiencia = Nothing
        _mchkdesconhecimento = Nothing
        _mchkConfirmacao = Nothing
        _mchkNaoRealizada = Nothing
        _mchkDownload = Nothing
        _mchkUpload = Nothing
        _minhasnotasd = Nothing

        Me.chkCiencia.Checked = False
        Me.chkdesconhecimento.Checked = False
        Me.chkConfirmacao.Checked = False
        Me.chkNaoRealizada.Checked = False
        Me.chkMinhas.Checked = False
        Me.chkDownload.Checked = False
        Me.chkUpload.Checked = False

        Me.Relaciona("")


    End Sub

    Private Sub optNeutro_Click(sender As System.Object, e As System.EventArgs) Handles optNeutro.Click
        If CBool(permissaoUsuario.Rows(0)("Permis03")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", eTipoMessagem.Atencao, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        '-----------------------------------------------'
        '  Altera a tag <verAplic> conforme tipo de chave
        '-----------------------------------------------'
        _AlterarChaveKeySys = New AlterarValorKey_SysBo
        Try
            _AlterarChaveKeySys.AlterarValorKey_Sys(eEstadoDFe.Nada, 593)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarChaveKeySys = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Focusing any action button clears toOculto, so wait messages appear again once the form has
    ''' been restored from the tray.
    ''' </summary>
    Private Sub btnVarrer_Enter(sender As Object, e As System.EventArgs) Handles btnVarrer.Enter
        Me.toOculto = False

    End Sub

    Private Sub btnConverter_Enter(sender As Object, e As System.EventArgs) Handles btnConverter.Enter
        Me.toOculto = False

    End Sub

    Private Sub btnManifestar_Enter(sender As Object, e As System.EventArgs) Handles btnManifestar.Enter
        Me.toOculto = False

    End Sub

    Private Sub btnnUpLoad_Enter(sender As Object, e As System.EventArgs) Handles btnnUpLoad.Enter
        Me.toOculto = False

    End Sub

    Private Sub btDownload_Enter(sender As Object, e As System.EventArgs) Handles btDownload.Enter
        Me.toOculto = False

    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ' This check runs before the Try, so an empty dtDFe raises the exception out of the
        ' handler instead of showing this handler's message box.
        If dtDFe.Rows.Count = 0 Then
            Throw New Exception("Não existem informações para serem aprensentadas.")
        End If

        Dim dtPrinter As RPT.Compras.Comparativo.LANNOTIA.dsDadosCESM.DfeDataTable
        Dim d As DataTable
        Dim I As Integer
        Dim r As DataRow
        Dim frmP As RPT.Compras.Comparativo.LANNOTIA.frmPrinterDFe


        Try
            Me.Label7.Text = "Aguarde..." & vbNewLine & "Processando Dados da Consulta."
            dtPrinter = New RPT.Compras.Comparativo.LANNOTIA.dsDadosCESM.DfeDataTable
            d = New DataTable
            ' Clone copies only the schema of the typed report table, giving an empty table with
            ' the report's columns.
            d = dtPrinter.Clone
            I = 0

            For Each DtR As DataRow In dtDFe.Rows
                r = d.NewRow
                ' Val keeps the leading numeric part, so "000123" becomes 123.
                r("numero") = Val(DtR("nNF"))
                r("serie") = DtR("serie")
                r("emissao") = FormatDateTime(DtR("DMov"), DateFormat.ShortDate)
                r("cnpj") = DtR("CNPJ")
                r("ie") = DtR("ie")
                r("emitente") = DtR("EMITENTE")
                ' The date is formatted as a short date, and the value is formatted with two
                ' decimals under the current culture.
                r("valor") = FormatNumber(DtR("Valor"), 2)
                r("chave") = DtR("chave_acesso")
                ' The Download flag is mapped to "s" or "n" for the report.
                If CBool(DtR("Download")) = True Then
                    r("download") = "s"
                Else
                    r("download") = "n"
                End If

                d.Rows.Add(r)
                d.AcceptChanges()
            Next

            frmP = New RPT.Compras.Comparativo.LANNOTIA.frmPrinterDFe
            frmP.executavelUninfe = executavelUninfe

            ' The report form receives the built table and a period caption made from dtInicio and
            ' dtFim. It is shown non-modally, so this handler returns at once.
            frmP = New RPT.Compras.Comparativo.LANNOTIA.frmPrinterDFe(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relação de ", "Notas DF-e. ", "Relação de Notas DF-e", True, "Ao Período : " & dtInicio.Value & "-" & dtFim.Value, d, Nothing, Me.dtConfigGeral, dtInicio.Value, dtFim.Value)


            frmP.Show()

        Catch ex As Exception
            Me.Label7.Text = ""
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally clears the wait text on success as well, so it only lasts while the table is
            ' being built.
            Me.Label7.Text = ""

            GC.Collect()
        End Try

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the form to the tray. toOculto suppresses wait messages while the form is hidden, and
    ''' the balloon is requested with a 500 ms timeout.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.toOculto = True
        Me.Hide()
        Me.NotifyIcon1.Visible = True
        Me.NotifyIcon1.Icon = My.Resources.dfe
        Me.NotifyIcon1.ShowBalloonTip(500)
    End Sub

    Private Sub btnGravar_Enter(sender As Object, e As System.EventArgs) Handles btnGravar.Enter
        Me.toOculto = False
    End Sub

    Private Sub txtChaveNFe_Leave(sender As Object, e As EventArgs) Handles txtChaveNFe.Leave
        ' Leaving the key box with a 44-character key switches all three buttons to "nota" without
        ' checking any row flags, unlike the grid click. The MouseMove handlers below do the same.
        If Me.txtChaveNFe.Text.Trim.Length = 44 Then
            Me.btnManifestar.Text = "Manifestar NOTA"
            Me.btnManifestar.Tag = "nota"

            Me.btDownload.Text = "Download da NOTA"
            Me.btDownload.Tag = "nota"

            Me.btnnUpLoad.Text = "Upload da NOTA"
            Me.btnnUpLoad.Tag = "nota"
        End If
    End Sub

    ''' <summary>
    ''' Toggles between Produção (code "1") and Homologação (code "2") according to the label text,
    ''' writes AmbienteCodigo into the first row of the company's UniNFe settings, and logs the
    ''' change.
    ''' </summary>
    Private Sub lblAmbiente_DoubleClick(sender As Object, e As EventArgs) Handles lblAmbiente.DoubleClick
        ' Homologação is tested first. A label that contains neither word changes nothing and logs
        ' nothing.
        If Me.lblAmbiente.Text.Trim.Contains("Homologação") Then
            Me.lblAmbiente.Text = "Ambiente:  1-Produção"
            Me.dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo") = "1"
            _log = New KeyLog
            ' The log header combines the user's code and name with the date prepared by
            ' PreparaStringNFe. The entry adds the Windows account and a timestamp and is written
            ' under _pathApp\LOG\.
            Dim cabecalho_log As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou modo de Transmissão para Produção." & _
                     " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, cabecalho_log)
            _log = Nothing
            GC.Collect()

        ElseIf Me.lblAmbiente.Text.Trim.Contains("Produção") Then
            Me.lblAmbiente.Text = "Ambiente:  2-Homologação"
            Me.dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo") = "2"
            _log = New KeyLog
            Dim cabecalho_log As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou modo de Transmissão para Homologação." & _
                     " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, cabecalho_log)
            _log = Nothing
            GC.Collect()
        End If
    End Sub

    Private Sub frmMDe_MouseHover(sender As Object, e As EventArgs)
        If Me.txtChaveNFe.Text.Trim.Length = 44 Then
            Me.btnManifestar.Text = "Manifestar NOTA"
            Me.btnManifestar.Tag = "nota"

            Me.btDownload.Text = "Download da NOTA"
            Me.btDownload.Tag = "nota"

            Me.btnnUpLoad.Text = "Upload da NOTA"
            Me.btnnUpLoad.Tag = "nota"
        End If
    End Sub

    Private Sub txtChaveNFe_MouseMove(sender As Object, e As MouseEventArgs) Handles txtChaveNFe.MouseMove
        If Me.txtChaveNFe.Text.Trim.Length = 44 Then
            Me.btnManifestar.Text = "Manifestar NOTA"
            Me.btnManifestar.Tag = "nota"

            Me.btDownload.Text = "Download da NOTA"
            Me.btDownload.Tag = "nota"

            Me.btnnUpLoad.Text = "Upload da NOTA"
            Me.btnnUpLoad.Tag = "nota"
        End If
    End Sub

    Private Sub btDownload_MouseMove(sender As Object, e As MouseEventArgs) Handles btDownload.MouseMove
        If Me.txtChaveNFe.Text.Trim.Length = 44 Then
            Me.btnManifestar.Text = "Manifestar NOTA"
            Me.btnManifestar.Tag = "nota"

            Me.btDownload.Text = "Download da NOTA"
            Me.btDownload.Tag = "nota"

            Me.btnnUpLoad.Text = "Upload da NOTA"
            Me.btnnUpLoad.Tag = "nota"
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub

    Private Sub dtFim_ValueChanged(sender As Object, e As EventArgs) Handles dtFim.ValueChanged

    End Sub

    ''' <summary>
    ''' Queries the service status for model 55 with version "4.00", copying the same context fields
    ''' that btnVarrer_Click gives the scanner.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Me.Label7.Text = "Aguarde!!!" & vbNewLine & "Iniciando sua Consulta..."
            _FiscalConsultaStatus = New GerarXMLConsultaStatusServico
            GerarXMLConsultaStatusServico.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
            _FiscalConsultaStatus.dtConfigGeral = Me.dtConfigGeral
            _FiscalConsultaStatus._pathApp = Me._pathApp
            _FiscalConsultaStatus.executavelUninfe = Me.executavelUninfe
            _FiscalConsultaStatus.permissaoUsuario = Me.permissaoUsuario
            _FiscalConsultaStatus.usuario = Me.usuario
            _FiscalConsultaStatus.DadosEmpresaLogada = Me.DadosEmpresaLogada
            _FiscalConsultaStatus.LinhaConexao = Me.LinhaConexao

            Dim qualExe As frmDFe.UsarQuem = frmDFe.UsarQuem.Zeus
            ' optZeus selects the Zeus executable, and any other choice selects UniNFe.
            If Me.optZeus.Checked = True Then
                qualExe = frmDFe.UsarQuem.Zeus
            Else
                qualExe = frmDFe.UsarQuem.Uninfe
            End If
            Dim _modelo As String = "55"


            If _FiscalConsultaStatus.GerarXML(qualExe, _modelo, "4.00") = True Then
                ' Only cStat 107 produces the success box, with erroRetorno as its text. Any other
                ' result, or GerarXML returning False, ends without a message from this handler.
                If _FiscalConsultaStatus.cStat = 107 Then
                    Me.Label7.Text = ""
                    frmModalGlobal = New MetroMessageBox("Tudo Certo.", _FiscalConsultaStatus.erroRetorno, eTipoMessagem.OK, eTamanhoMessagem.Padrao, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Exceptions are logged with their stack trace, the user and the Windows account
            ' before being shown to the user.
            _log = New KeyLog
            Dim cabecalho As String = "Erros View.Fiscal_DFe"
            msgLog = "Erro Origem Button3" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, cabecalho)
            _log = Nothing
            GC.Collect()
            Me.Label7.Text = ""
            frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, eTipoMessagem.Errorr, eTamanhoMessagem.Padrao, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Me.Label7.Text = ""
            _FiscalConsultaStatus = Nothing
            GC.Collect()
        End Try
    End Sub

    Private Sub BackNotasDestinadas_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackNotasDestinadas.DoWork

        Me.NotasDestinadas()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the scan. It resets the buttons to "tudo", refreshes the grid
    ''' and the NSU box, and re-enables btnVarrer. When the grid has rows, it saves them by calling
    ''' btnGravar_Click with Nothing arguments.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackNotasDestinadas.RunWorkerCompleted
        Me.btnManifestar.Text = "Manifestar Tudo"
        Me.btnnUpLoad.Text = "Upload de Tudo"
        Me.btDownload.Text = "Download de Tudo"

        Me.btnManifestar.Tag = "tudo"
        Me.btnnUpLoad.Tag = "tudo"
        Me.btDownload.Tag = "tudo"

        Me.linhaSelecionada = 9999

        Me.txtChaveNFe.Text = ""


        Me.VerificaDadosDataGrid()
        Me.txtUltimoNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Me.ObterUltimoNSUInterno.ToString, 15)
        Me.Label7.Text = ""
        Me.btnVarrer.Enabled = True
        If Me.gridNF.RowCount > 0 Then
            Me.btnGravar_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' DownloadNota runs on the worker thread. Its completion handler re-enables btDownload.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundDownload.DoWork

        Me.DownloadNota()


    End Sub

    ''' <summary>
    ''' Releases the scanner, refreshes the grid and the NSU box, and re-enables btDownload, which
    ''' was disabled in btDownload_Click.
    ''' </summary>
    Private Sub BackgroundDownload_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundDownload.RunWorkerCompleted

        Me.Label7.Text = ""
        Me._FiscalMDe = Nothing
        GC.Collect()
        Me.VerificaDadosDataGrid()
        Me.txtUltimoNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Me.ObterUltimoNSUInterno.ToString, 15)
        Me.btDownload.Enabled = True
    End Sub

    Private Sub BackgroundDownloadTUDO_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundDownloadTUDO.DoWork
        Me.DownloaTudo()
    End Sub

    ''' <summary>
    ''' Performs the same cleanup as the single-note completion handler after the all-pending
    ''' download.
    ''' </summary>
    Private Sub BackgroundDownloadTUDO_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundDownloadTUDO.RunWorkerCompleted
        Me.Label7.Text = ""
        Me._FiscalMDe = Nothing
        GC.Collect()
        Me.VerificaDadosDataGrid()
        Me.txtUltimoNSU.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Me.ObterUltimoNSUInterno.ToString, 15)
        Me.btDownload.Enabled = True

    End Sub

    Private Sub frmMDe_MouseMove(sender As Object, e As MouseEventArgs)
        If Me.txtChaveNFe.Text.Trim.Length = 44 Then
            Me.btnManifestar.Text = "Manifestar NOTA"
            Me.btnManifestar.Tag = "nota"

            Me.btDownload.Text = "Download da NOTA"
            Me.btDownload.Tag = "nota"

            Me.btnnUpLoad.Text = "Upload da NOTA"
            Me.btnnUpLoad.Tag = "nota"
        End If

    End Sub

    ''' <summary>
    ''' Handling DataError stops the DataGridView from showing its default error dialog when a cell
    ''' value cannot be displayed or parsed.
    ''' </summary>
    Private Sub gridNF_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles gridNF.DataError
        Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the listing with an empty Relaciona argument.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As System.EventArgs) Handles SolarUIButtonRodape2.Click

        Relaciona("")

    End Sub

End Class
