' Runs a set of main-menu actions and the upkeep of the Atualizar folder. Each form-opening button
' stops at the permission modal when ClienteBloqueado is set. Otherwise it shows a wait screen and
' loads the selected company's UniNfeConfig.xml "Empresa" table into a static field of the target
' form. It then copies the session state (config, user, permissions, connection) onto the new
' instance, shows it and collapses the submenus. btnAtualizar kills updater processes, empties
' Atualizar and calls VerSeAtualiazdorExisteNaPasta, whose async download through myWebClient ends
' in Completed; Completed unzips the file, calls DownloadArquivoInfo and can launch
' Atualizador.exe. tmAlertaUsuario counts down, runs a batch script at zero and ends the
' application.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Ionic.Zip
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmMenu
    Inherits Form

    ''' <summary>
    ''' WebClient that VerSeAtualiazdorExisteNaPasta downloads the updater zip with. Its AddHandler
    ''' lines run on every call that starts a download, so each such call adds one more subscription
    ''' of Completed and ProgressChanged to this same instance.
    ''' </summary>
    Private Property myWebClient As WebClient

    ''' <summary>
    ''' Opens frmConsultaAreceber. The sequence here (block check, wait screen, uninfe config, state
    ''' copy, Show, close wait, collapse submenu) is repeated almost line for line by the other
    ''' form-opening buttons below.
    ''' </summary>
    Private Sub btnBuscaAreceber_Click(sender As Object, e As EventArgs) Handles btnBuscaAreceber.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim frmP As New View.Financeiro.frmConsultaAreceber

        ' complementoPastaUninfe is a form-level field, and no branch here sets it back. Once a
        ' click sees service "02", it keeps the "\nfse" suffix for every later click.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivo As String
        ' Example: folder C:\UNI, CGC 123 and service "02" give C:\UNI\123\nfse\UniNfeConfig.xml;
        ' with an empty suffix the same inputs give C:\UNI\123\UniNfeConfig.xml.
        arquivo = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim Executavel As String
        Executavel = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim verpastaUninfe As Boolean

        ' Both failure branches below set the static table to Nothing, so the new form never keeps
        ' a table that an earlier click loaded for another company.
        verpastaUninfe = Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)

        If verpastaUninfe Then
            If System.IO.File.Exists(arquivo) Then
                Dim m_ds As New System.Data.DataSet()
                Dim m_dt As New DataTable
                ' ReadXml infers the schema from the file. Tables("Empresa") returns Nothing when
                ' the XML has no such element, so the static field can still end up Nothing even
                ' though the file exists.
                m_ds.ReadXml(arquivo)

                Dim dtsE As DataTable
                dtsE = m_ds.Tables("Empresa")
                frmP.executavelUninfe = Executavel
                ' dt_uninfeEmpresaSelecionada is reached through the type name, so it is shared by
                ' every instance of that form. executavelUninfe, by contrast, is set on this
                ' instance only when the config file exists.
                View.Financeiro.frmConsultaAreceber.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.frmConsultaAreceber.dt_uninfeEmpresaSelecionada = dtsE
            Else
                View.Financeiro.frmConsultaAreceber.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Financeiro.frmConsultaAreceber.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frmP._converter = False
        frmP.dtConfigGeral = dtConfigGeral
        frmP._pathApp = _pathApp
        frmP.permissaoUsuario = permissaoUsuario
        frmP.usuario = usuario
        frmP.DadosEmpresaLogada = DadosEmpresaLogada
        frmP.LinhaConexao = LinhaConexao
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        ' Show is modeless: the wait screen closes as soon as the form appears, not when the user
        ' leaves it.
        frmP.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' The click does nothing; the MouseHover handler for the same button opens the receivables
    ''' submenu.
    ''' </summary>
    Private Sub btnMmAreceber_Click(sender As Object, e As EventArgs) Handles btnMmAreceber.Click

    End Sub

    ''' <summary>
    ''' Hovering expands the purchase-report submenu through the report-specific panel controller.
    ''' </summary>
    Private Sub btnRelCompras_MouseHover(sender As Object, e As EventArgs) Handles btnRelCompras.MouseHover
        controlaPanelsSubMenu_Relatorios(pnSubRelCompras)
    End Sub

    ''' <summary>
    ''' Opens frmRemessaBoleto by the same sequence as btnBuscaAreceber_Click, except that
    ''' _converter is not set.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmP As New ChamaBoleto.BLL.frmRemessaBoleto

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivo As String
        arquivo = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim Executavel As String
        Executavel = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim verpastaUninfe As Boolean

        ' If the folder check fails, the static table on frmRemessaBoleto is cleared, and
        ' executavelUninfe keeps whatever the new instance starts with.
        verpastaUninfe = Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)

        If verpastaUninfe Then
            If System.IO.File.Exists(arquivo) Then
                Dim m_ds As New System.Data.DataSet()
                Dim m_dt As New DataTable
                m_ds.ReadXml(arquivo)

                Dim dtsE As DataTable
                dtsE = m_ds.Tables("Empresa")
                frmP.executavelUninfe = Executavel
                ChamaBoleto.BLL.frmRemessaBoleto.dt_uninfeEmpresaSelecionada = New DataTable
                ChamaBoleto.BLL.frmRemessaBoleto.dt_uninfeEmpresaSelecionada = dtsE
            Else
                ChamaBoleto.BLL.frmRemessaBoleto.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            ChamaBoleto.BLL.frmRemessaBoleto.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frmP.dtConfigGeral = dtConfigGeral
        frmP._pathApp = _pathApp
        frmP.permissaoUsuario = permissaoUsuario
        frmP.usuario = usuario
        frmP.DadosEmpresaLogada = DadosEmpresaLogada
        frmP.LinhaConexao = LinhaConexao
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmP.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the product label form frmEtiqueta by the same sequence, with the same uninfe config
    ''' loading.
    ''' </summary>
    Private Sub btnEtiqP_Click(sender As Object, e As EventArgs) Handles btnEtiqP.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmP As New RPT.Etiqueta.Produto.frmEtiqueta

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivo As String
        arquivo = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim Executavel As String
        Executavel = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim verpastaUninfe As Boolean

        verpastaUninfe = Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)

        If verpastaUninfe Then
            If System.IO.File.Exists(arquivo) Then
                Dim m_ds As New System.Data.DataSet()
                Dim m_dt As New DataTable
                m_ds.ReadXml(arquivo)

                Dim dtsE As DataTable
                dtsE = m_ds.Tables("Empresa")
                frmP.executavelUninfe = Executavel
                RPT.Etiqueta.Produto.frmEtiqueta.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Etiqueta.Produto.frmEtiqueta.dt_uninfeEmpresaSelecionada = dtsE
            Else
                RPT.Etiqueta.Produto.frmEtiqueta.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Etiqueta.Produto.frmEtiqueta.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frmP.dtConfigGeral = dtConfigGeral
        frmP._pathApp = _pathApp
        frmP.permissaoUsuario = permissaoUsuario
        frmP.usuario = usuario
        frmP.DadosEmpresaLogada = DadosEmpresaLogada
        frmP.LinhaConexao = LinhaConexao
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmP.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    ''' <summary>
    ''' Opens frmNFSe by the same sequence. This handler also passes along whether the uninfe
    ''' process is already open.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmP As New View.Fiscal.frmNFSe

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivo As String
        arquivo = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim Executavel As String
        Executavel = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim verpastaUninfe As Boolean

        verpastaUninfe = Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)

        If verpastaUninfe Then
            If System.IO.File.Exists(arquivo) Then
                Dim m_ds As New System.Data.DataSet()
                Dim m_dt As New DataTable
                m_ds.ReadXml(arquivo)

                Dim dtsE As DataTable
                dtsE = m_ds.Tables("Empresa")
                frmP.executavelUninfe = Executavel
                View.Fiscal.frmNFSe.dt_uninfeEmpresaSelecionada = New DataTable
                View.Fiscal.frmNFSe.dt_uninfeEmpresaSelecionada = dtsE
            Else
                View.Fiscal.frmNFSe.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            View.Fiscal.frmNFSe.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' The form-level flag is only ever raised here, never lowered. Once FuncoesLocal reports
        ' True, later openings of frmNFSe keep receiving True even if the shared value drops back.
        If FuncoesLocal.uninfeJaAberto Then
            uninfeJaAberto = True
        End If

        frmP.uninfeJaAberto = uninfeJaAberto
        frmP.dtConfigGeral = dtConfigGeral
        frmP._pathApp = _pathApp
        frmP.permissaoUsuario = permissaoUsuario
        frmP.usuario = usuario
        frmP.DadosEmpresaLogada = DadosEmpresaLogada
        frmP.LinhaConexao = LinhaConexao
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmP.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub metroLabel3_Click(sender As Object, e As EventArgs) Handles metroLabel3.Click

    End Sub

    ''' <summary>
    ''' Hovering the receivables button expands the financial submenu panel pnSubFinanceiroAR.
    ''' </summary>
    Private Sub btnMmAreceber_MouseHover(sender As Object, e As EventArgs) Handles btnMmAreceber.MouseHover
        controlaPanelsSubMenu_Financeiro(pnSubFinanceiroAR)
    End Sub

    ''' <summary>
    ''' WebClient raises this when the async download started in VerSeAtualiazdorExisteNaPasta ends.
    ''' Only a cancelled download skips the extraction. Any exception while reading or extracting is
    ''' swallowed, and the Finally block runs in every case.
    ''' </summary>
    Private Sub Completed(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        Try

            If Not e.Cancelled Then
                Dim entrada As String
                ' The location is upper-cased, so every path built from it is upper case. Windows
                ' file lookups ignore case, so the file calls still work.
                entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
                Dim pathT, pathAtualizador, PathDestinoAtualizador As String
                pathT = entrada
                pathAtualizador = pathT & "\Atualizar\Atualizador.exe"
                ' This second assignment is the path ZipFile.Read opens: the zip that
                ' VerSeAtualiazdorExisteNaPasta downloaded.
                pathAtualizador = pathT & "\Atualizar\atualizador.zip"
                PathDestinoAtualizador = pathT & "\Atualizar"
                Using zip As ZipFile = ZipFile.Read(pathAtualizador)

                    Dim e1 As ZipEntry
                    For Each e1 In zip
                        ' OverwriteSilently replaces files already in Atualizar, such as an older
                        ' Atualizador.exe, without raising an error for the existing file.
                        e1.Extract(PathDestinoAtualizador, ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using

                ' Removing the zip after extraction leaves only its contents in Atualizar for the
                ' next existence check.
                System.IO.File.Delete(pathAtualizador)

            End If

        Catch ex As Exception

        Finally
            Dim entrada As String
            entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

            '---busca arquvo info.txt para controlar versão do atualizador.
            DownloadArquivoInfo()

            ' Runs in Finally, so the launch is attempted after a failed extraction as well,
            ' whenever the checkbox is ticked.
            If chkAtualizar.Checked Then
                Process.Start(entrada & "\Atualizar\Atualizador.exe")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Subscribed to download progress but takes no action on it.
    ''' </summary>
    Private Sub ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
    End Sub

    ''' <summary>
    ''' Starts the updater zip download only when Atualizador.exe is absent. If the exe exists,
    ''' Completed never runs from here, so neither info.txt nor the auto-launch is triggered by this
    ''' path.
    ''' </summary>
    Sub VerSeAtualiazdorExisteNaPasta()
        Try
            ' ServicePointManager.SecurityProtocol is static, so this setting applies to every
            ' later HTTP connection in the process, not only to this download.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 Or SecurityProtocolType.Tls Or SecurityProtocolType.Ssl3
            Dim entrada As String
            entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

            Dim pathT, pathAtualizador, PathDestinoAtualizador As String
            pathT = entrada
            pathAtualizador = pathT & "\Atualizar\Atualizador.exe"
            Dim pathAtualizadorzip As String
            pathAtualizadorzip = pathT & "\Atualizar\atualizador.zip"

            PathDestinoAtualizador = pathT & "\Atualizar"

            If Not System.IO.File.Exists(pathAtualizador) Then
                Dim uriatualizador As New Uri("https://downloads.example/arquivos/atualizador.zip")
                myWebClient.Credentials = CredentialCache.DefaultCredentials
                ' DownloadFileAsync returns at once; the zip is written to pathAtualizadorzip in
                ' the background and handed to Completed.
                myWebClient.DownloadFileAsync(uriatualizador, pathAtualizadorzip)
                AddHandler myWebClient.DownloadFileCompleted, AddressOf Completed

                AddHandler myWebClient.DownloadProgressChanged, AddressOf ProgressChanged


            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, optionally kills the running updater and empties Atualizar, then
    ''' triggers a fresh download. The download step runs whether or not the user confirmed.
    ''' </summary>
    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Dim entrada As String
        entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vamos atualizar seu Atualizador ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        ' Only a Yes result runs the kill-and-clean block; any other result goes straight to the
        ' download check.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes
                Try
                    Dim currentSystemProcesses As Process() = Process.GetProcesses()
                    For Each sProcess As Process In currentSystemProcesses

                        ' The title is upper-cased, so any casing of "atualizador" matches. The
                        ' two taskkill commands then force-end processes by image name, which also
                        ' reaches instances that have no titled window.
                        If sProcess.MainWindowTitle.ToString.ToUpper.Contains("ATUALIZADOR") Then
                            sProcess.Kill()
                            Dim comando As String
                            comando = "taskkill /im atualizador.exe /f"
                            Shell("cmd.exe /c " & comando, AppWinStyle.MinimizedFocus)

                            Dim comando1 As String
                            comando1 = "taskkill /im wiew.atualizador.exe /f"
                            Shell("cmd.exe /c " & comando1, AppWinStyle.MinimizedFocus)

                        End If

                    Next


                    ' Each delete has its own Try, so a locked file does not stop the rest.
                    ' Deleting Atualizador.exe is what makes VerSeAtualiazdorExisteNaPasta
                    ' download it again. A missing Atualizar folder throws into the outer Catch.
                    For Each fil As String In IO.Directory.GetFiles(entrada & "\Atualizar\", "*")
                        Try
                            System.IO.File.Delete(fil)
                        Catch ex As Exception

                        End Try
                    Next

                Catch ex As Exception

                End Try
        End Select

        Try

            ' entrada is upper case, so this literal must be upper case to match. Running from
            ' that folder, or without internet, skips the download.
            If entrada.ToString.Contains("FORNECEDOR.DEV\SOLAR.MENU") = False Then
                If temConexaocomInternet = True Then
                    VerSeAtualiazdorExisteNaPasta()
                End If
            End If

        Catch ex As Exception

        End Try

        controlaPanelsSubMenu(Nothing)
    End Sub


    ''' <summary>
    ''' Fetches info.txt into Atualizar through the downloading client, but only when the file is
    ''' absent; an existing copy is never refreshed here.
    ''' </summary>
    Sub DownloadArquivoInfo()
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 Or SecurityProtocolType.Tls Or SecurityProtocolType.Ssl3
        Dim entrada As String
        entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

        Try
            Dim pathInfo As String
            pathInfo = entrada & "\Atualizar\info.txt"

            If Not System.IO.File.Exists(pathInfo) Then
                Dim urlApplicativoCortar As New Uri("https://downloads.example/arquivos/info.txt")
                downloading.DownloadFileAsync(urlApplicativoCortar, pathInfo)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Exits at once when info.txt exists or padrao.zip is missing. Otherwise it either deletes a
    ''' stale or incomplete padrao.zip, or runs att2.bat when the zip is complete. The loop runs at
    ''' most twice, so after a successful run it checks both files once more.
    ''' </summary>
    Sub VerSeAInfoExisteNaPasta()
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12 Or SecurityProtocolType.Tls Or SecurityProtocolType.Ssl3
        Try
            Dim pathInfo As String
            pathInfo = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\Atualizar\info.txt"

            Dim apagouPadrao As Boolean = False
            Dim cont1 As Integer
            For cont1 = 0 To 1

                If System.IO.File.Exists(pathInfo) Then
                    Exit Sub
                End If

                Dim entDataAtual As String
                entDataAtual = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)

                If System.IO.File.Exists(entDataAtual & "\padrao.zip") Then
                    Dim dataatual As Date
                    dataatual = horaAlteracaoArquivo(entDataAtual & "\padrao.zip")
                    ' FormatDateTime returns a date-only string, and assigning it back to the Date
                    ' drops the time. DateDiff then counts calendar days: modified on the 1st at
                    ' 23:00 and checked on the 3rd at 08:00 gives 2, so the file is deleted.
                    dataatual = FormatDateTime(dataatual, DateFormat.ShortDate)

                    If CInt(DateDiff("d", dataatual, FormatDateTime(Date.Now, DateFormat.ShortDate))) >= 2 Then
                        Try
                            IO.File.Delete(entDataAtual & "\padrao.zip")
                        Catch ex As Exception
                        End Try
                        apagouPadrao = True
                        Exit For
                    Else

                        ' After killing the updater and starting the download, the loop below
                        ' polls the form-level tamanhoarquivo once a second while pumping UI
                        ' messages.
                        EliminarProcesso_Windows("atualizador", True)
                        uriOrigem = New Uri("https://downloads.example/arquivos/padrao.zip")
                        FazDownload()
                        '----aguarda tamanho do arquivo
                        Dim cont As Integer
                        cont = 0
                        Do Until CDbl(tamanhoarquivo) <> 0
                            Application.DoEvents()
                            Thread.Sleep(1000)
                            cont = cont + 1
                            ' After 10 polls with tamanhoarquivo still zero (about ten seconds),
                            ' the whole method returns and padrao.zip is left as it is.
                            If cont >= 10 Then
                                Exit Sub
                            End If
                        Loop
                        Dim fi As New FileInfo(entDataAtual & "\padrao.zip")
                        ' Equal sizes mean the zip on disk is complete. Any other length deletes
                        ' it and sets apagouPadrao, which leads to the temp cleanup below.
                        ' FileInfo.Length throws if the file is gone, and the outer Catch swallows
                        ' that.
                        If fi.Length = Val(tamanhoarquivo) Then

                            If System.IO.File.Exists(entDataAtual & "\padrao.zip") Then
                                If System.IO.File.Exists(entDataAtual & "\Extrator.exe") Then
                                    frmModalGlobal = New MetroMessageBox("Aguarde 1 minuto.", "Vamos atualizar seu sistema.", 6, 0, "", "", True, False, "")
                                    frmModalGlobal.ShowDialog()

                                    Dim MeuProcess As New Process
                                    MeuProcess = New Process
                                    ' "runas" asks Windows for elevation; it takes effect because
                                    ' UseShellExecute defaults to True on .NET Framework.
                                    MeuProcess.StartInfo.Verb = "runas"
                                    MeuProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                    MeuProcess.StartInfo.FileName = "c:\solar\debug\atualizar\att2.bat"

                                    MeuProcess.Start()
                                    ' This sleep blocks the UI thread for five seconds while the
                                    ' script starts.
                                    Thread.Sleep(5000)
                                End If
                            End If
                        Else
                            Try
                                IO.File.Delete(entDataAtual & "\padrao.zip")
                            Catch ex As Exception

                            End Try
                            apagouPadrao = True
                            Exit For
                        End If
                    End If
                Else
                    Exit Sub
                End If
            Next

            ' The temp zip cleanup and CancelAsync run only when the loop deleted padrao.zip;
            ' every other outcome has already returned.
            If Not apagouPadrao Then
                Exit Sub
            End If

            If Val(tamanhoarquivo) > 0 Then
                If System.IO.File.Exists("c:\solar\temp\t.zip") Then
                    Try
                        System.IO.File.Delete("c:\solar\temp\t.zip")
                    Catch ex As Exception

                    End Try
                End If
            End If
            downloading.CancelAsync()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disabling the timer first keeps ticks from piling up while this body runs. A further tick
    ''' happens only if the timer is enabled again somewhere.
    ''' </summary>
    Private Sub tmAlertaUsuario_Tick(sender As Object, e As EventArgs) Handles tmAlertaUsuario.Tick

        tmAlertaUsuario.Enabled = False
        Dim entrada As String
        entrada = ""
        Try
            entrada = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\AvisoUsuario.txt"

            ' Val copes with a text or numeric value. For example, 30 becomes 29, and the label
            ' shows "... em : 29, seg.".
            tempoAtualizacao = Val(tempoAtualizacao) - 1
            lblAvisoAtualizacao.Text = "O Solar será finalizado para ser atualizado em : " & tempoAtualizacao & ", seg."

            ' Once the countdown reaches zero or below, this block marks the label, slides it off
            ' past PrevisaoDoTempo1 over 500 ms, runs att0.bat elevated and hidden, deletes the
            ' monitor text files and ends the application.
            If tempoAtualizacao <= 0 Then
                lblAvisoAtualizacao.Tag = "c"
                If System.IO.File.Exists(entrada) Then
                    System.IO.File.Delete(entrada)
                End If
                Transitions.Transition.run(lblAvisoAtualizacao, "Left", PrevisaoDoTempo1.Left + lblAvisoAtualizacao.Width + 1, New Transitions.TransitionType_Acceleration(500))
                tmAlertaUsuario.Stop()
                tmAlertaUsuario.Enabled = False
                If System.IO.File.Exists(entrada) Then
                    System.IO.File.Delete(entrada)
                End If
                Dim MeuProcess As New Process
                MeuProcess = New Process
                MeuProcess.StartInfo.Verb = "runas"
                MeuProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                MeuProcess.StartInfo.FileName = "c:\solar\debug\atualizar\att0.bat"
                MeuProcess.Start()

                ' The returned paths carry the upper-cased directory, but file names keep their
                ' disk casing. Contains is case-sensitive, so only names with lower-case
                ' "monitortxt" are deleted.
                Dim folders As String() = Directory.GetFiles(System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\", "*.txt")
                For Each fil As String In folders
                    Try
                        If fil.Trim.Contains("monitortxt") Then
                            If System.IO.File.Exists(fil) Then
                                System.IO.File.Delete(fil)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next

                ' End follows immediately and stops the whole process, so nothing after this block
                ' runs.
                If System.IO.File.Exists(entrada) Then
                    System.IO.File.Delete(entrada)
                End If

                End
            End If


        Catch ex As Exception

        Finally
            ' Runs on every tick, so AvisoUsuario.txt is removed even while the countdown is still
            ' above zero.
            If System.IO.File.Exists(entrada) Then
                System.IO.File.Delete(entrada)
            End If
        End Try
    End Sub

    Function EliminarProcesso(ByVal Processo As String, Optional ByVal todos As Boolean = False) As String
        Return "0"
    End Function

    ''' <summary>
    ''' Starts the same att0.bat the countdown runs at zero, elevated and hidden, but leaves this
    ''' process running.
    ''' </summary>
    Sub FecharPrograma()
        Try
            Dim MeuProcess As New Process
            MeuProcess = New Process
            MeuProcess.StartInfo.Verb = "runas"
            MeuProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            MeuProcess.StartInfo.FileName = "c:\solar\debug\atualizar\att0.bat"
            MeuProcess.Start()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Kills every process whose window title or process name contains the search text, then
    ''' deletes the executable bundled under App.
    ''' </summary>
    Sub FecharTeamViewer()

        Dim pasta As String
        pasta = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\App\TeamViewerQS.exe"

        Try
            Dim currentSystemProcesses As Process() = Process.GetProcesses()

            For Each sProcess As Process In currentSystemProcesses
                ' The window-title check sits outside the inner Try blocks, so an exception
                ' reading it ends the whole loop through the outer Catch.
                If sProcess.MainWindowTitle.ToString.Contains("TeamViewer") Then
                    sProcess.Kill()
                End If
                Try
                    If sProcess.ProcessName.ToString.Contains("TeamViewer") Then
                        sProcess.Kill()
                    End If
                Catch ex As Exception

                End Try
                Try
                    If sProcess.ProcessName.ToString.Contains("TeamViewer") Then
                        sProcess.Kill()
                    End If
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
        Finally
            ' The kills come first so the executable is not held open when this delete runs.
            ' File.Delete does nothing for a missing file but throws if the file is still in use.
            System.IO.File.Delete(pasta)
        End Try


    End Sub

    ''' <summary>
    ''' Runs on a worker thread and stores whether Atualizador.exe is running in the form-level
    ''' atualizadorRodando. The worker and its event args are passed on so
    ''' VerificaAtualizadorRodando can use them.
    ''' </summary>
    Private Sub BkVerSeAtualizadorTaAtivo_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BkVerSeAtualizadorTaAtivo.DoWork

        Try
            Dim w As BackgroundWorker = CType(sender, BackgroundWorker) 'O objeto BackgroundWorker 
            Dim tarefaAExecutar As FuncoesThread = CType(e.Argument, FuncoesThread) ' A classe que tem as funções pesadas

            Dim pasta As String

            pasta = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location.Trim.ToUpper)
            pasta = pasta & "\Atualizar\Atualizador.exe"


            atualizadorRodando = FuncoesThread.VerificaAtualizadorRodando(pasta, w, e)


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hovering the purchases button expands pnCompras through the main submenu controller.
    ''' </summary>
    Private Sub bntCompras_MouseHover(sender As Object, e As EventArgs) Handles bntCompras.MouseHover
        controlaPanelsSubMenu(pnCompras)
    End Sub


    ''' <summary>
    ''' Opens the Gerencial_1 report parameters form by the same sequence as the other form-opening
    ''' buttons.
    ''' </summary>
    Private Sub btnGerencial1_Click(sender As Object, e As EventArgs) Handles btnGerencial1.Click
        If ClienteBloqueado Then
            frmModalGlobal = New MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

        Dim frmP As New RPT.Financeiro.Gerencial_1.frmParametros

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If

        Dim arquivo As String
        arquivo = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim Executavel As String
        Executavel = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim verpastaUninfe As Boolean

        verpastaUninfe = Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada)

        If verpastaUninfe Then
            If System.IO.File.Exists(arquivo) Then
                Dim m_ds As New System.Data.DataSet()
                Dim m_dt As New DataTable
                m_ds.ReadXml(arquivo)

                Dim dtsE As DataTable
                dtsE = m_ds.Tables("Empresa")
                frmP.executavelUninfe = Executavel
                RPT.Financeiro.Gerencial_1.frmParametros.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Gerencial_1.frmParametros.dt_uninfeEmpresaSelecionada = dtsE
            Else
                RPT.Financeiro.Gerencial_1.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
            End If
        Else
            RPT.Financeiro.Gerencial_1.frmParametros.dt_uninfeEmpresaSelecionada = Nothing
        End If

        frmP.dtConfigGeral = dtConfigGeral
        frmP._pathApp = _pathApp
        frmP.permissaoUsuario = permissaoUsuario
        frmP.usuario = usuario
        frmP.DadosEmpresaLogada = DadosEmpresaLogada
        frmP.LinhaConexao = LinhaConexao
        frmP.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        frmP.Show()
        Wait.BLL.Wait.Close()

        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for a worker this method was attached to with
    ''' AddHandler. It stores the argument in WCuninfe and checks for the uninfe executable in the
    ''' selected company's folder.
    ''' </summary>
    Private Sub BagkUninfe_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim pasta As String
        pasta = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        Dim w As BackgroundWorker = CType(sender, BackgroundWorker) 'O objeto BackgroundWorker 
        WCuninfe = CType(e.Argument, FuncoesLocal) ' A classe que tem as funções pesadas
        FuncoesLocal.VerificaUninfeRodando(pasta, w, e)

    End Sub

End Class
