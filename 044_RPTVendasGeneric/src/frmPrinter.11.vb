' Builds, previews, prints and emails order reports from a form. modoIMpressao chooses a report
' class from the printer type and layout enum, stores a new instance in the form field for that
' layout, and then hands off to Visualizar, Visualizar2, Imprimir or Imprimir2.
' Funcao_Enviar_Email reads mail settings from rows of dtConfigGeral keyed by CHAVE and exports
' the report in the field matching oModeloImpressaoPedidoLazer or oModeloImpressaoPedidoDraft to a
' PDF in the temp folder. It then sends that PDF by SMTP to every address in oListaEmailsdestino.
' The matching report field must already hold an instance before an email is sent, so
' modoIMpressao has to run first.
Imports System.IO
Imports System.Net.Mail
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPrinter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two phases: it first creates the report object for the requested layout, then routes
    ''' it to preview or print. Visualisar is read from the form, not passed in. novo picks the
    ''' plain routine (False) or the one suffixed with 2 (True).
    ''' </summary>
    Sub modoIMpressao(_TipoDeImpressora As ImpressoraPadrao, _modeloImpressaoPedidoLazer As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft, Optional ByVal proc As XSolar.Printer.Documento = Nothing, Optional ByVal msgp1 As String = "", Optional ByVal msgp2 As String = "", Optional ByVal novo As Boolean = False)
        Dim Confirmou As Boolean = False
        ' Each layout has its own field, such as rpt, rpt2 or rptpaulo. A call replaces only the
        ' field for the chosen layout, so the other fields keep whatever earlier calls left in
        ' them. An enum value with no branch creates nothing, yet the second phase still runs.
        If _TipoDeImpressora = ImpressoraPadrao.Lazer Then
            If _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Sintetica Then
                rpt = New SolarLazer1
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaSegundaModalidade Then
                rpt2 = New SolarLazer2
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaTerceiraModalidadeCliente Then
                rpt3 = New SolarLazer3
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEI Then
                rpt5 = New OSF
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITPAEI Then
                rpt6 = New OSFP
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEII Then
                rpt7 = New OSF2
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoFelipe Then
                rpt4 = New Inviolavel
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SolarLazer4 Then
                rpt8 = New SolarLazer4
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloPauloMarcelo Then
                rptpaulo = New SolarLazer10
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloInfinit Then
                rptinfinit = New SolarLazer11
            ElseIf _modeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloRequisicao Then
                rptRequisicaocopina = New SolarLazer12
            End If
        ElseIf _TipoDeImpressora = ImpressoraPadrao.Matricial Then
            If _modeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Draft Then
                Throw New Exception("Não implementado.")
            ElseIf _modeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.DraftSegundaModadalidad Then
                Throw New Exception("Não implementado.")
            ElseIf _modeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.SolarMatricial1 Then
                rptMatricialSolar1 = New SolarMatricial1
            ElseIf _modeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.DraftTerceiraModalidade Then
                Throw New Exception("Não implementado.")
            ElseIf _modeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.DraftQuartaModalidade Then
                Throw New Exception("Não implementado.")
            End If
        ElseIf _TipoDeImpressora = ImpressoraPadrao.Generic Then
            Try
                generica1()
            Catch ex As Exception
                Throw New Exception("Não implementado.")
            End Try
        End If


        ' The second phase tests the printer type again, so the layout chosen above is the one
        ' that gets previewed or printed.
        If _TipoDeImpressora = ImpressoraPadrao.Lazer Then
            ' The Visualisar flag chooses between screen preview and direct printing, and it
            ' applies only to laser layouts.
            If Visualisar = True Then
                If novo = False Then
                    Visualizar(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                Else
                    Visualizar2(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                End If
            Else
                If novo = False Then
                    Imprimir(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                Else
                    Imprimir2(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                End If
            End If
        ElseIf _TipoDeImpressora = ImpressoraPadrao.Matricial Then

            ' For dot-matrix printers only SolarMatricial1 goes on, and it is always printed,
            ' never previewed, whatever Visualisar holds. The Generic type ends after the first
            ' phase.
            Select Case _modeloImpressaoPedidoDraft
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.SolarMatricial1
                    If novo = False Then
                        Imprimir(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                    Else
                        Imprimir2(_TipoDeImpressora, _modeloImpressaoPedidoLazer, _modeloImpressaoPedidoDraft)
                    End If

            End Select
        End If


    End Sub
    Sub somarMatricial2(ByVal bytLDpl1 As String, Optional ByVal msgp1 As String = "", Optional ByVal msgp2 As String = "")

    End Sub
    Sub generica1()

    End Sub

    ''' <summary>
    ''' Collects sender, password, host and port from the settings table, ensures the PDF attachment
    ''' exists, builds an HTML message and sends it. Any failure during building or sending is shown
    ''' in a dialog and is not rethrown.
    ''' </summary>
    Private Sub Funcao_Enviar_Email()
        Dim strRemetente As String, strHost As String, strPort As String
        ' One DataView is reused for every setting. Each new RowFilter replaces the previous one,
        ' and only the first matching row's Dados column is read.
        Dim v As New DataView()
        v = New DataView(dtConfigGeral)
        Dim str As String = "CHAVE = 49"
        v.RowFilter = str

        ' Key 49 supplies the sender address.
        If v.Count > 0 Then
            strRemetente = v.Item(0).Row("Dados").ToString()
        End If

        Dim NivelAcesso2 As String = ""
        str = "CHAVE = 50"
        v.RowFilter = str
        If v.Count > 0 Then
            NivelAcesso2 = v.Item(0).Row("Dados").ToString()
        End If

        ' When key 50 is blank, the sender is cleared here. This empty value then triggers the
        ' fallback sender a few lines below.
        If NivelAcesso2.Trim = "" Then strRemetente = ""

        'CHAVE = 51 SMTP
        str = "CHAVE = 51"
        v.RowFilter = str
        If v.Count > 0 Then
            strHost = v.Item(0).Row("Dados").ToString()
        End If

        'CHAVE = 53 PORTA
        str = "CHAVE = 53"
        v.RowFilter = str
        If v.Count > 0 Then
            strPort = v.Item(0).Row("Dados").ToString()
        End If

        ' The sender text box is filled only when the user left it blank, so a typed value stays
        ' on screen. The value actually sent still comes from strRemetente, not from the text box.
        If txtRemetente.Text.Trim = "" Then
            txtRemetente.Text = strRemetente.Trim
        End If

        Dim NivelAcesso3 As String = ""
        str = "CHAVE = 54"
        v.RowFilter = str
        If v.Count > 0 Then
            NivelAcesso3 = v.Item(0).Row("Dados").ToString()
        End If

#Region "CHAVE = 50; SENHA EMAIL"
        ' Two settings are resolved together here. An empty sender falls back to a fixed address.
        ' A blank password, or the fallback sender, falls back to a fixed password. Because of
        ' this, the final check against an empty password can no longer clear the sender.
        If strRemetente.Trim = "" Then
            strRemetente = "arquivos@remetente.example"
        End If
        str = "CHAVE = 50"
        v.RowFilter = str
        If v.Count > 0 Then
            NivelAcesso2 = v.Item(0).Row("Dados").ToString()
        End If
        If NivelAcesso2.Trim = "" Then NivelAcesso2 = "<SENHA_EMAIL_PADRAO>"
        If strRemetente.Trim = "arquivos@remetente.example" Then NivelAcesso2 = "<SENHA_EMAIL_PADRAO>"
        If NivelAcesso2.Trim = "" Then strRemetente = ""
#End Region

        ' The default body text is replaced by the message box contents only when that box holds
        ' more than whitespace.
        Dim TextoMensagem As String = "Este email foi enviado com conteúdo em anexo." & Chr(13) & Chr(10) & "Favor Conferir o(s) anexo(s)."
        If Not txtMensagem.Text.Trim = "" Then TextoMensagem = txtMensagem.Text.Trim
        Dim PASTA_ As String = Path.GetTempPath
        ' The attachment path is the temp folder plus the prepared document string plus .pdf. For
        ' example, a temp path of C:\Temp\ and a prepared string of X give C:\Temp\X.pdf.
        Dim ARQUIVO_ As String = PASTA_ & referenteA.PreparaStringNFe(True, True) & ".pdf"
        ' The attachment list control is created on demand, so the count checks below never see
        ' Nothing.
        If oListaArquivosAnexo Is Nothing Then oListaArquivosAnexo = New ToolStripComboBox()
        ' On the first send the attachment list is empty, so any file left at the same path is
        ' deleted before the report is exported again.
        If oListaArquivosAnexo.Items.Count = 0 Then
            If Not File.Exists(ARQUIVO_) = False Then File.Delete(ARQUIVO_)

            ' The laser chain and the dot-matrix Select below both run. If both model fields
            ' match, the dot-matrix export runs second and writes over the same file.
            If oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Sintetica Then
                rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaSegundaModalidade Then
                rpt2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaTerceiraModalidadeCliente Then
                rpt3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEI Then
                rpt5.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITPAEI Then
                rpt6.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEII Then
                rpt7.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoFelipe Then
                rpt4.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SolarLazer4 Then
                rpt8.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloPauloMarcelo Then
                rptpaulo.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloInfinit Then
                rptinfinit.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloRequisicao Then
                rptRequisicaocopina.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
            End If

            Select Case oModeloImpressaoPedidoDraft
                Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.SolarMatricial1

                    rptMatricialSolar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)

            End Select

            ' The path is recorded so that later sends can find the attachment already listed.
            oListaArquivosAnexo.Items.Add(ARQUIVO_)
        Else
            ' When attachments already exist, a new export happens only for a path not yet in the
            ' list. Sending the same document twice therefore reuses the PDF written the first
            ' time.
            If Not oListaArquivosAnexo.Items.Contains(ARQUIVO_) Then
                oListaArquivosAnexo.Items.Add(ARQUIVO_)
                If oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Sintetica Then
                    rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaSegundaModalidade Then
                    rpt2.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SinteticaTerceiraModalidadeCliente Then
                    rpt3.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEI Then
                    rpt5.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITPAEI Then
                    rpt6.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloFITAEII Then
                    rpt7.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.PadraoFelipe Then
                    rpt4.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.SolarLazer4 Then
                    rpt8.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloPauloMarcelo Then
                    rptpaulo.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloInfinit Then
                    rptinfinit.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                ElseIf oModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.ModeloRequisicao Then
                    rptRequisicaocopina.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)
                End If

                Select Case oModeloImpressaoPedidoDraft
                    Case Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.SolarMatricial1

                        rptMatricialSolar1.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ARQUIVO_)

                End Select

            End If
        End If
        Dim mail As New MailMessage()
        ' The port text is converted with CInt, so a setting of "587" gives port 587. Text that is
        ' not numeric raises an error here, outside the Try.
        Dim SmtpMail As New SmtpClient(strHost, CInt(strPort))

        Try
            mail.From = New MailAddress(strRemetente)
            ' Each entry in the destination list becomes a To recipient. An empty list makes Send
            ' fail, and that failure is reported by the Catch below.
            For i As Integer = 0 To oListaEmailsdestino.Items.Count - 1
                mail.To.Add(oListaEmailsdestino.Items(i).ToString)
            Next i

            ' The subject always uses the prepared document string, even when the user typed a
            ' subject. The typed subject only appears as the ASSUNTO line inside the body.
            mail.Subject = "Email do Documento : " & referenteA.PreparaStringNFe(True, False) & ".pdf"

            ' The plain text and the HTML blocks are joined into one body. Because IsBodyHtml is
            ' set to True below, the CRLF breaks show as spaces rather than line breaks.
            mail.Body &= TextoMensagem & vbCrLf & "Peço a gentileza de confirmar o recebimento para que o mesmo sirva de protocolo desta conversa. " & vbCrLf
            mail.Body &= "<div style=""width: 100%; height: 100%; margin: 0; padding: 20px; background-color: #E5E5E5;"">"

            mail.Body &= "<div style=""padding: 10px; border: 5px solid #C5C5C5; font: normal 12px/16px Arial, Helvetica, sans-serif; color: #000; background-color: #FFF;"">"
            ' Company name, email and phone come from DadosEmpresaLogada and are inserted without
            ' HTML encoding.
            mail.Body &= "<p><strong>EMPRESA:</strong> " & DadosEmpresaLogada.NEmpr & "</p>"
            mail.Body &= "<p><strong>E-MAIL:</strong> " & DadosEmpresaLogada.email & "</p>"
            mail.Body &= "<p><strong>TELEFONE:</strong> " & DadosEmpresaLogada.Fone & "</p>"

            If txtAssunto.Text.Trim = "" Then
                mail.Body &= "<p><strong>ASSUNTO:</strong> Email do Documento : " & referenteA.PreparaStringNFe(True, False) & ".pdf</p>"
            Else
                mail.Body &= "<p><strong>ASSUNTO:</strong> " & txtAssunto.Text.Trim & "</p>"
            End If

            mail.Body &= "</div></div><br /><br />"
            mail.Priority = System.Net.Mail.MailPriority.Normal
            mail.IsBodyHtml = True

            ' Every listed path is attached, including files added by earlier sends from this
            ' form.
            For i As Integer = 0 To oListaArquivosAnexo.Items.Count - 1
                mail.Attachments.Add(New Attachment(oListaArquivosAnexo.Items(i).ToString))
            Next i
            ' The message asks the server for a delivery notice when delivery succeeds.
            mail.DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess

            ' The sender address doubles as the SMTP user name, with the password resolved from
            ' key 50 or from its fallback.
            SmtpMail.Credentials = New System.Net.NetworkCredential(strRemetente, NivelAcesso2)
            ' SSL is switched on only when the host name contains GMAIL, HOTMAIL or LIVE, ignoring
            ' case. For example, smtp.gmail.com gets SSL, while any other host keeps the client
            ' default.
            If strHost.ToString.ToUpper.Contains("GMAIL") OrElse strHost.ToString.ToUpper.Contains("HOTMAIL") OrElse strHost.ToString.ToUpper.Contains("LIVE") Then
                SmtpMail.EnableSsl = True
            End If

            SmtpMail.Send(mail)
            ' The success dialog appears only after Send returns without throwing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            ' Any exception from building the address, the attachments or Send lands here, and its
            ' message is shown to the user.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao processar o email.", ex.Message, 2, 0, "", "", False, False)
            frmModalGlobal.ShowDialog()
        Finally
            ' Disposing the message also disposes its attachments, which releases their open file
            ' handles. The PDF files themselves stay in the temp folder and in the attachment
            ' list.
            mail.Dispose()
            SmtpMail = Nothing
            mail = Nothing
        End Try




    End Sub


End Class
