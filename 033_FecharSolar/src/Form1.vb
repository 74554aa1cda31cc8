' Closes running instances of a family of desktop programs, refreshes their files from a local zip
' and a downloaded zip, and can optionally update the schema of a chosen Access database. When the
' form loads, it runs the process-closing handler at once. After a Yes, that handler kills
' matching processes and calls Descompactar, which extracts padrao.zip over the program folder and
' starts an asynchronous download that Completed later unpacks into the Atualizar subfolder.
' Completed enables Timer1, whose Tick ends the program, so the tool exits by itself after an
' update. Button2 stops that timer and instead runs a long fixed list of ALTER TABLE statements
' against the selected .mdb file through a business-layer class.
Imports Ionic.Zip

Public Class Form1
    ''' <summary>
    ''' One client serves the download started in Descompactar; its completion and progress events
    ''' are routed to Completed and ProgressChanged.
    ''' </summary>
    Private WithEvents myWebClient As New Net.WebClient
    Dim toemUso As Boolean = False
    ''' <summary>
    ''' Path of the .mdb file chosen in Button2_Click; it stays empty until a file is picked.
    ''' </summary>
    Dim bancodedados As String = ""

    ''' <summary>
    ''' Asks for confirmation, then walks every process on the machine and kills those whose process
    ''' name or main window title contains one of several name fragments. Answering No leaves
    ''' everything running and skips the file update entirely. Form1_Load calls it directly with
    ''' Nothing arguments, which works because sender and e are never read.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Select Case MsgBox("Deseja Encerrar todos os Processos Ativos do Solar ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Veja se não tem alguem com processos não finalizados antes.")
                Case MsgBoxResult.Yes
                    ' Each group of checks has its own Try. An access-denied or already-exited
                    ' error therefore only abandons that group, and the loop goes on to the next
                    ' group and the next process.
                    For Each processo In Process.GetProcesses()

                        Try
                            ' Each group tests both the process name and the window title, in
                            ' exact case and in upper case. Once one Kill has succeeded, a later
                            ' match in the same group calls Kill again on a process that is
                            ' exiting, and any exception from that only ends this group's Try.
                            If processo.ProcessName.ToString.Contains("View.Libera") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("VIEW.LIBERA") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.ToUpper.Contains("VIEW.LIBERA") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("View.Libera") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                        'Processo Aplicação
                        Try
                            If processo.ProcessName.ToString.Contains("Dfe") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("DFE") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.ToUpper.Contains("DFE") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("Dfe") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                        'Processo Alerta
                        Try
                            If processo.ProcessName.ToString.Contains("View.Alerta") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("VIEW.ALERTA") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.ToUpper.Contains("VIEW.ALERTA") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("VIEW.ALERTA") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                        'Processo View Monitor
                        Try
                            If processo.ProcessName.ToString.Contains("View.Monitor") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("VIEW.MONITOR") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.ToUpper.Contains("VIEW.MONITOR") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("View.Monitor") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                        'Processo Aplicação
                        Try
                            ' Here the title checks join two fragments with OrElse, so either
                            ' fragment in the title is enough; the two name checks each test a
                            ' single fragment.
                            If processo.MainWindowTitle.ToString.Contains("Menu Principal") OrElse processo.MainWindowTitle.ToString.Contains("WelviVia") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("MENU PRINCIPAL") OrElse processo.MainWindowTitle.ToString.ToUpper.Contains("WELVIVIA") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.Contains("Menu Principal") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("WELVIVIA") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                        Try
                            ' This group runs before Descompactar, so any matching updater process
                            ' is already gone when files are extracted over the program folder.
                            If processo.ProcessName.ToString.Contains("Atualizador") Then
                                processo.Kill()
                            End If
                            If processo.ProcessName.ToString.ToUpper.Contains("ATUALIZADOR") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.ToUpper.Contains("ATUALIZADOR") Then
                                processo.Kill()
                            End If
                            If processo.MainWindowTitle.ToString.ToUpper.Contains("Atualizador") Then
                                processo.Kill()
                            End If
                        Catch ex As Exception
                            'Nada
                        End Try
                    Next

                    'Descompacta
                    Descompactar()

            End Select
        Catch ex As Exception
            'Nada
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the program folder for an update: it removes stale info.txt copies, unpacks
    ''' padrao.zip if present, moves info.txt into Atualizar and starts the background download of
    ''' atualizador.zip. It returns as soon as the download starts. Completed unpacks that zip
    ''' later, and the Finally block here runs before that happens.
    ''' </summary>
    Private Sub Descompactar()
        ' Folder of the running executable, in upper case; the Replace below searches for an
        ' upper-case segment, so this matters. Example: an executable in c:\sistema\atualizar
        ' gives C:\SISTEMA\ATUALIZAR.
        Dim atualizadorExePath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper())
        Try
            Try
                ' Each delete has its own empty Catch, so a missing or locked file does not stop
                ' the update.
                IO.File.Delete(atualizadorExePath & "\info.txt")
            Catch ex As Exception
                'Nada
            End Try
            Try
                ' Removing the ATUALIZAR segment points at the folder above when the tool runs
                ' from its Atualizar subfolder: C:\SISTEMA\ATUALIZAR becomes C:\SISTEMA before
                ' \info.txt is appended. When the segment is absent, this targets the same file as
                ' the previous step.
                IO.File.Delete(atualizadorExePath.Replace("ATUALIZAR", "").Replace("ATUALIZAR", "") & "\info.txt")
            Catch ex As Exception
                'Nada
            End Try
            ' padrao.zip is optional; without it the local extraction is skipped and only the
            ' download runs.
            If IO.File.Exists(atualizadorExePath & "\padrao.zip") Then
                Using zip1 As ZipFile = ZipFile.Read(atualizadorExePath & "\padrao.zip")
                    Dim e As ZipEntry
                    For Each e In zip1
                        ' Entries land in the program folder itself and replace existing files
                        ' without prompting.
                        e.Extract(atualizadorExePath, ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using
                ' Deleting the archive keeps the next run from unpacking it again. If extraction
                ' threw, this line is never reached, the download below is not started, and the
                ' Catch shows the error.
                My.Computer.FileSystem.DeleteFile(atualizadorExePath & "\padrao.zip")
            End If
            Try
                ' info.txt in this folder was deleted above, so a file moved here can only be one
                ' just extracted from padrao.zip. Move throws if the source is missing, the
                ' Atualizar folder does not exist, or the target already exists; the empty Catch
                ' then leaves the file where it is.
                IO.File.Move(atualizadorExePath & "\info.txt", atualizadorExePath & "\Atualizar\info.txt")
            Catch ex As Exception
                'Nada
            End Try
            Dim dirSource As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper())
            Dim folderService As String = dirSource
            ' The archive is saved beside the executable, not inside Atualizar; Completed reads it
            ' from this same path and unpacks it into Atualizar.
            Dim fileSource As String = dirSource & "\atualizador.zip"
            Dim folderTarget As String = folderService & "\Atualizar"
            Dim theuri As Uri
            theuri = New Uri("https://updates.example/arquivos/atualizador.zip")
            ' The request is sent with the current Windows user's credentials.
            myWebClient.Credentials = System.Net.CredentialCache.DefaultCredentials
            ' Returns immediately; the file is written in the background, and the events report
            ' progress and the end of the transfer.
            myWebClient.DownloadFileAsync(theuri, fileSource)
            ' Completion goes to Completed, which unpacks the archive and arms the exit timer.
            AddHandler myWebClient.DownloadFileCompleted, AddressOf Completed
            AddHandler myWebClient.DownloadProgressChanged, AddressOf ProgressChanged
        Catch ex As Exception
            ' Shows the message and stack trace of any failure in the steps above, such as an
            ' unreadable padrao.zip or a rejected download request.
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical)
        Finally
            ' Runs whether or not the steps above failed, and before the download has finished. It
            ' removes AvisoUsuario.txt from both the program folder and its Atualizar subfolder.
            Dim arquivo1 As String = atualizadorExePath & "\AvisoUsuario.txt"
            Dim arquivo2 As String = atualizadorExePath & "\Atualizar\AvisoUsuario.txt"
            Try
                If IO.File.Exists(arquivo2) Then
                    IO.File.Delete(arquivo2)
                End If
            Catch ex As Exception

            End Try
            ' The checks are repeated in this Try and again in its Finally, giving the deletes
            ' more attempts. An exception thrown in that Finally leaves Descompactar and reaches
            ' Button1_Click, whose outer Catch ignores it.
            Try
                If IO.File.Exists(arquivo1) Then
                    IO.File.Delete(arquivo1)
                End If
                If IO.File.Exists(arquivo2) Then
                    IO.File.Delete(arquivo2)
                End If
            Catch ex As Exception

            Finally
                If IO.File.Exists(arquivo1) Then
                    IO.File.Delete(arquivo1)
                End If
                If IO.File.Exists(arquivo2) Then
                    IO.File.Delete(arquivo2)
                End If
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Receives progress reports but does nothing with them.
    ''' </summary>
    Private Sub ProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
    End Sub
    ''' <summary>
    ''' Handles the end of the download: it unpacks atualizador.zip into the Atualizar subfolder,
    ''' deletes the archive, tells the user, and in every case arms Timer1 so the program ends. Only
    ''' cancellation is checked. A failed download arrives with Cancelled False, so ZipFile.Read
    ''' throws, the empty Catch hides the error, and the program exits without a message.
    ''' </summary>
    Private Sub Completed(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        Try
            If Not e.Cancelled Then
                Dim dirSource As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper())
                Dim folderService As String = dirSource
                Dim fileSource As String = dirSource & "\Atualizar\Atualizador.exe"
                Dim fileSourceZip As String = dirSource & "\atualizador.zip"
                Dim folderTarget As String = folderService & "\Atualizar"
                ' Reads the same path that Descompactar passed to DownloadFileAsync.
                Using zip1 As ZipFile = ZipFile.Read(fileSourceZip)
                    Dim e1 As ZipEntry
                    For Each e1 In zip1
                        ' Unlike padrao.zip, these entries go into Atualizar, and existing files
                        ' there are overwritten silently.
                        e1.Extract(folderTarget, ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using
                IO.File.Delete(fileSourceZip)
                ' This message appears only when extraction and deletion both succeeded.
                MsgBox("Pronto", MsgBoxStyle.OkOnly, "Pode Voltar ao Trabalho.")
            End If
        Catch ex As Exception

        Finally
            ' Because the timer is enabled in Finally, every completed or cancelled download leads
            ' to Timer1_Tick ending the program.
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Opening the form runs the confirmation and process-closing step at once, before the user can
    ''' press any button.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Disables itself first so the Tick cannot fire again; End then terminates the whole
    ''' application immediately, without the form's normal closing events.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        End
    End Sub

    ''' <summary>
    ''' Applies a fixed series of schema changes to an Access database chosen by the user. Each
    ''' change builds its own AlterarTabelaBo, passes an ALTER TABLE statement with a flag, a column
    ''' name and a table name, then drops the object. The statements run in order regardless of
    ''' earlier results, unless an exception of a type a block does not catch escapes and ends the
    ''' handler.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Stops an automatic exit if Completed has already armed the timer, so the program stays
        ' open while the database is updated.
        Timer1.Enabled = False

        Dim opf As New OpenFileDialog
        Dim iniputDir As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper())
        opf.Title = "Selecione o Banco de DADOS."
        Dim STRINGCONEXAO As String = ""
        opf.InitialDirectory = "C:\"
        opf.Filter = "Arquivos MDB (MDB) (*.mdb)|*.mdb"
        opf.FilterIndex = 2
        opf.RestoreDirectory = True
        ' Cancelling the dialog leaves the handler before any statement runs.
        If opf.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            bancodedados = opf.FileName
            ' Only an existing file gets a connection string. The string uses the Jet 4.0 OLE DB
            ' provider, so the file must be an Access .mdb that provider can open. None of the
            ' statements below receives the path, so this call is the only step here that gets the
            ' chosen database.
            If IO.File.Exists(bancodedados) Then
                STRINGCONEXAO = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & bancodedados
                Dim linhaDEConexao As New StringDeConecao.LinhaDeConexao
                linhaDEConexao.ConnectionString(STRINGCONEXAO)
            End If
        Else
            Exit Sub
        End If

        ' Every block has the same shape: a new AlterarTabelaBo, one call, then the reference
        ' cleared and GC.Collect run in Finally. The object built before the Try is replaced at
        ' once by the one built inside it.
        Dim objeto1 As New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' This first block catches every Exception, so any failure here is ignored and the
            ' next block runs.
            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN Suframa TEXT(10)"

            ' All arguments are literals. The flag is False for most ALTER COLUMN statements in
            ' this handler and True for most ADD COLUMN statements.
            objeto1.AlterarTabela(querya1, False, "Suframa", "CLIFOR")

        Catch ex As Exception
            'Nada
        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN RC1 Text(255) "

            ' Only AlterarTabelaExceptions is caught and there is no Finally. objeto1 is cleared
            ' only when that exception occurs, and any other exception type leaves the handler.
            objeto1.AlterarTabela(querya1, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN NConRC1 Text(255)  "

            ' From here on, blocks catch AlterarTabelaExceptions2, some also
            ' AlterarTabelaExceptions, always with empty bodies, so those failures pass silently
            ' to the next block.
            objeto1.AlterarTabela(querya1, False, "NConRC1", "CLIFOR")

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC2 Text(255) "

            objeto1.AlterarTabela(querya1, False, "NConRC2", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC3 Text(255)  "

            objeto1.AlterarTabela(querya1, False, "NConRC3", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC4 Text(255) "

            objeto1.AlterarTabela(querya1, False, "NConRC4", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN RC2 Text(255) "

            ' Only AlterarTabelaExceptions2 is caught. Any other exception still runs the Finally
            ' but then ends the handler, so the later statements are not attempted.
            objeto1.AlterarTabela(querya1, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN RC3 Text(255) "

            ' This block and the next catch only AlterarTabelaExceptions, not the Exceptions2 type
            ' used by their neighbours.
            objeto1.AlterarTabela(querya1, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CLIFOR ALTER COLUMN RC4 Text(255) "

            objeto1.AlterarTabela(querya1, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Adds fourteen columns in one statement; the same text is sent again in two later
            ' blocks.
            Dim querya1 As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "

            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_CHEQUE ADD COLUMN FOTO TEXT(255) "

            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "FOTO", "CX_CHEQUE")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_CHEQUE ADD COLUMN DOCS_VINC TEXT(255) "

            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "DOCS_VINC", "CX_CHEQUE")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "

            objeto1.AlterarTabela(querya1, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Adds nine product columns in one statement; the name passed along is ORIG_MERC, the
            ' last of them.
            Dim querya1 As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "

            objeto1.AlterarTabela(querya1, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "

            objeto1.AlterarTabela(querya1, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        Try
            Dim status As Integer = 1
            Try

            Catch ex As Exception
                objeto1 = New GENERIC.BLL.AlterarTabelaBo
                Try
                    objeto1 = New GENERIC.BLL.AlterarTabelaBo


                    Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "

                    objeto1.AlterarTabela(querya1, False, "RETVD", "PRODUTO")
                Catch ex2 As GENERIC.BLL.AlterarTabelaExceptions2

                Finally
                    objeto1 = Nothing
                    GC.Collect()
                End Try
            End Try
        Catch ex As Exception

        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' MEMO is the Jet long-text type, so XMLString is not limited to 255 characters.
            Dim querya1 As String = "ALTER TABLE VENDA ADD COLUMN XMLString MEMO"

            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "XMLString", "VENDA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE TMP_POS ADD COLUMN CTEC INTEGER "
            ' This ADD COLUMN statement is one of the few passed with the flag False.
            objeto1.AlterarTabela(querya1, False, "CTEC", "TMP_POS")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        ' This block and several later ones create objeto1 only inside the Try, because the
        ' previous Finally already set it to Nothing.
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_BANCO ADD COLUMN VENDA TEXT(15) "
            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "VENDA", "CX_BANCO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Adds six columns in one statement; the name passed is COD_DA, the first of them.
            Dim querya1 As String = "ALTER TABLE ENTRADA ADD COLUMN COD_DA Text(20), UF_DA text(3), DT_VCTO DATE,DT_PGTO DATE, NUM_DA text(200),COD_AUT text(20) "
            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "COD_DA", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Adds sixteen columns in one statement; VICMSST2 and VFRETE2 are also added on their
            ' own in a later block.
            Dim querya1 As String = "ALTER TABLE ES_PRODUTO ADD COLUMN VIPI DOUBLE,BCIPI DOUBLE,BCICMSST DOUBLE,AICMSST DOUBLE,VICMSST DOUBLE,VICMSST2 DOUBLE,VFRETE2 DOUBLE, VOUTRO DOUBLE,VFRETE DOUBLE, VSEGURO DOUBLE,MI DOUBLE, QTRIB DOUBLE, VUNTRIB DOUBLE,CSTPIS Text(2),CSTCOFINS Text(2),PRBCICMS DOUBLE "
            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "MI", "ES_PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN NPROD TEXT(255) "

            objeto1.AlterarTabela(querya1, False, "NPROD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE ES_PRODUTO ADD COLUMN VICMSST2 DOUBLE,VFRETE2 DOUBLE  "
            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "VICMSST2", "ES_PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE ENTRADA ALTER CTRANS Integer"

            objeto1.AlterarTabela(querya1, False, "CTRANS", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "

            objeto1.AlterarTabela(querya1, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "

            objeto1.AlterarTabela(querya1, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Changing OBS to MEMO removes the length cap on that column.
            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN OBS MEMO "

            objeto1.AlterarTabela(querya1, False, "MEMO", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN NPROD TEXT(255) "

            objeto1.AlterarTabela(querya1, False, "NPROD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try
        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "

            objeto1.AlterarTabela(querya1, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        Try
            ' Uses a different class and catches every Exception, so a failure of this statement
            ' never stops the handler.
            Dim query As New Key.BLL.QueryCriarOuAltearCamposBo
            Dim status As Boolean = query.CriarouAlterarCamposQuery("ALTER TABLE CX_BANCO ADD COLUMN Venda Text(15)")
        Catch ex As Exception

        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Adds four receipt columns; the name passed is DESPESAS, the second of them.
            Dim querya1 As String = "ALTER TABLE CX_RECIBO ADD COLUMN JUROS DOUBLE,DESPESAS DOUBLE, DESCONTOS DOUBLE,valor1 DOUBLE"

            objeto1.AlterarTabela(querya1, True, "DESPESAS", "CX_RECIBO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_BANCO ADD COLUMN VENDA TEXT(15) "

            Dim status As Boolean = objeto1.AlterarTabela(querya1, True, "VENDA", "CX_BANCO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE ENTRADA ALTER COLUMN OBS MEMO "

            ' Unlike the other ALTER COLUMN statements, this one is passed with the flag True.
            objeto1.AlterarTabela(querya1, True, "OBS", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try


        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "

            objeto1.AlterarTabela(querya1, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE VENDA ADD COLUMN XMLString MEMO"

            objeto1.AlterarTabela(querya1, True, "XMLString", "VENDA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        objeto1 = New GENERIC.BLL.AlterarTabelaBo
        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "

            objeto1.AlterarTabela(querya1, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            Dim querya1 As String = "ALTER TABLE CX_RECIBO ADD COLUMN JUROS DOUBLE,DESPESAS DOUBLE, DESCONTOS DOUBLE,valor1 DOUBLE"

            objeto1.AlterarTabela(querya1, True, "DESPESAS", "CX_RECIBO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        Try
            objeto1 = New GENERIC.BLL.AlterarTabelaBo


            ' Three statements share one object and one Try, so an AlterarTabelaExceptions2 from
            ' the first or second skips the rest of this block.
            Dim querya1 As String = "ALTER TABLE ARECEBER ADD COLUMN AIGPM DOUBLE "

            objeto1.AlterarTabela(querya1, True, "AIGPM", "ARECEBER")
            ' BIT is the Jet Yes/No type.
            querya1 = "ALTER TABLE ARECEBER ADD COLUMN IGPM BIT "

            objeto1.AlterarTabela(querya1, True, "IGPM", "ARECEBER")

            querya1 = "ALTER TABLE APAGAR ALTER COLUMN DOC TEXT(20) "

            objeto1.AlterarTabela(querya1, False, "DOC", "APAGAR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            objeto1 = Nothing
            GC.Collect()
        End Try

        ' Shown only if no exception escaped the blocks above; it is the same message Completed
        ' shows.
        MsgBox("Pronto", MsgBoxStyle.OkOnly, "Pode Voltar ao Trabalho.")

    End Sub

    ''' <summary>
    ''' Has no body, so this DoWork handler returns at once.
    ''' </summary>
    Private Sub BacCriarAlterarCampos_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BacCriarAlterarCampos.DoWork


    End Sub
End Class
