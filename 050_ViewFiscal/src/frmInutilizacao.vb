' A Windows Forms dialog that requests the voiding of a range of fiscal document numbers. The
' range can be of model 55 (NFe) or model 65 (NFCe), chosen by option buttons. After validating
' the series, start, end and justification and asking for confirmation, btnGravar_Click passes the
' range to GerarXMLInutilizacao.GerarXML, running either the Uninfe or the Zeus path. On a true
' return with cStat 102, it walks every number in the range and looks up the matching sale record.
' It inserts or updates that record as voided through DetalhesDaVenda, updates the last-number
' status and writes a log line. Callers fill the public and shared fields before showing the form,
' since Load reads usuario and the one-shot timer tm1 reads _Doc.
Imports Wait.BLL
Imports Vendas.BLL
Imports Key.Entidades
Imports System.IO
Imports Solar.Fiscal
Imports Key.BLL
Imports Key.LOG
Imports Wait.BLL.Wait
Imports System.Environment
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports System.Xml
Imports Solar.Core
Imports EmailUnidanfe.BLL
Imports System.Data.SqlClient

Public Class frmInutilizacao
    ''' <summary>
    ''' Shared table whose first row supplies the TermicaNFCe flag and the PastaXmlEnviado folder;
    ''' btnGravar_Click also copies it into the shared field of GerarXMLInutilizacao.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public Shared LIBERADO As Boolean = False
    Dim msgLog As String = String.Empty
    Private _log As KeyLog
    ''' <summary>
    ''' Collects the paths of files that ImprimirInutilizacao's Finally block could not delete, so a
    ''' failed delete does not raise.
    ''' </summary>
    Dim lixo As New ToolStripComboBox
    ''' <summary>
    ''' Reused for every message box; the confirmation answer is read back from its DialogResult
    ''' after ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Dim frmModalGlobalImput As Form = New Form
    Dim blUsouNumero As Boolean = False
    Public temDados As Boolean = False
    Dim Bloqueado As Boolean = True
    Private _FiscalPedidodeInutilizacao As GerarXMLInutilizacao
    Private _ObterRelacaoFatura As ObterRelacaoFaturaBo
    Private _AdicionarDetalhesVenda As AdicionarDetalhesVendaBo
    Private _AlterarDetalhesVenda As AlterarDetalhesVendaBo
    Private _ModificoStatusUltimoNUmeroNfe As AlterarSituacaoUltimoNumeroUsadoNFeBo
    Private _ModificoStatusUltimoNUmeroNfCe As AlterarSituacaoUltimoNumeroUsadoNFCeBo
    Dim _VENDA As VENDA
    ''' <summary>
    ''' Passed unchanged as the last argument of GerarXML.
    ''' </summary>
    Public versaoEmissaoNFe As String = "3.10"
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa

    ''' <summary>
    ''' Selects which executor GerarXML uses; the caller sets _zeus and btnGravar_Click maps any
    ''' value other than Zeus to Uninfe.
    ''' </summary>
    Enum UsarQuem
        Uninfe = 0
        Zeus = 1
    End Enum
    ''' <summary>
    ''' When set before the form is shown, tm1 fills both range fields with this value, selects NFCe
    ''' and locks the range.
    ''' </summary>
    Public Shared _Doc As String
    Public permissaoUsuario As System.Data.DataTable
    Public dtConfigGeral As System.Data.DataTable
    Public Shared MotivoBloqueio As String

    Public _zeus As UsarQuem

#Region "Panel Movimentação"
    'Implementando a movimentação 
    Private drag As Boolean = False
    ''' <summary>
    ''' Offset between the cursor and the form's top-left corner, captured on MouseDown and shared
    ''' by the picture box, label and menu bar handlers.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False

    End Sub

    ''' <summary>
    ''' Keeps the captured offset constant while dragging, so the form follows the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    ''' <summary>
    ''' For example, a cursor at X=500 on a form with Left=300 stores mousex=200; moving the cursor
    ''' to 550 then sets Left to 350.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False

    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False

    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If


    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with 2 ms pauses; the next value, 1.5, exceeds 1.1 and
    ''' ends the loop, so the form ends fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim count As Double = 0.0
        Do Until count > 1.1
            Me.Opacity = count
            Me.Refresh()
            Thread.Sleep(2)
            count = count + 0.5
        Loop
    End Sub
#End Region

    Private Sub frmInutilizacao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Disables the cross-thread check so controls can be touched from threads other than the
        ' UI thread.
        CheckForIllegalCrossThreadCalls = False           ' liberando thread
        Me.fade_in()
        ' usuario must already be set, or this line throws before the rest of Load runs.
        lblUsuario.Text = lblUsuario.Text + usuario.NUsuario.ToString
        Try
            Dim teste As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing, the concatenation throws and the Catch falls back
            ' to a label showing only the version.
            Me.lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            teste = Nothing
        Catch ex As Exception

            Me.lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' Defers the _Doc prefill to tm1's first tick, after the form is on screen.
        tm1.Enabled = True

    End Sub
    Public Sub DeletoPDFdaPasta()
    End Sub
    ''' <summary>
    ''' Builds the path of the authorization XML as
    ''' PastaXmlEnviado\Autorizados\&lt;month&gt;&lt;year&gt;\&lt;id&gt;-procInutNFe.xml and makes
    ''' sure the matching PDF folder exists. It then starts unidanfe.exe with that XML as its a=
    ''' argument.
    ''' </summary>
    Public Sub ImprimirInutilizacao(ByVal _numId As String)
        Dim decreto18 As Boolean
        Dim NomeXMl As String = ""
        Dim pasta As String = ""
        ' Starts as the short date text and is rewritten below into the month and year folder
        ' name.
        Dim PastaAutorizado As String = FormatDateTime(Date.Now, DateFormat.ShortDate)

        Dim Email As New emailExt
        Email.DadosEmpresaLogada = DadosEmpresaLogada
        ' The second argument joins the start and end text without a separator, for example "10"
        ' and "12" give "1012".
        Email.CriarArquivoAuxiliar(System.IO.Path.GetTempPath, txtInicio.Text.Trim + txtFim.Text.Trim, "aux.XML", 1, "RETRATO", "")
        Email.executavelUninfe = Me.executavelUninfe

        Dim TermicaNFCe As Boolean = False
        Try
            ' A missing column or an empty table leaves TermicaNFCe False instead of failing.
            TermicaNFCe = CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe"))
        Catch ex As Exception

        End Try
        decreto18 = False
        Try
            ' Parses the short date text back with CDate under the current culture, then joins the
            ' zero-filled month and the four-digit year.
            PastaAutorizado = Month(CDate(PastaAutorizado)).ToString.ZeroFill(2) + Year(CDate(PastaAutorizado)).ToString.ZeroFill(4)


            Dim Arquivo As String = dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & PastaAutorizado & "\" & _numId.ToString & "-procInutNFe.xml"
            Dim _pathPDF As String = _pathApp & "\FISCAL\PDF\" & DadosEmpresaLogada.CGC & "\" & PastaAutorizado & "\" & _numId & "-inu.pdf"

            ' Only the folder of _pathPDF is created; the PDF path itself is not passed to
            ' unidanfe.
            If Not Directory.Exists(PegarPastadeumArquivo_PATH(_pathPDF.ToString)) Then
                Directory.CreateDirectory(PegarPastadeumArquivo_PATH(_pathPDF.ToString))
            End If

            Dim dados As String = ""

            dados = pastaUninfedaEmpresaSelecionada + "\unidanfe.exe a=" + Arquivo

            ' Wait=False with timeout -1 returns as soon as the process starts, so the Finally
            ' block runs without waiting for unidanfe.
            Call Shell(dados, AppWinStyle.NormalFocus, False, -1)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            If System.IO.File.Exists(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & PastaAutorizado & "\" & pasta) Then
                Try
                    File.Delete(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & PastaAutorizado & "\" & pasta)
                Catch ex As Exception
                    lixo.Items.Add(dt_uninfeEmpresaSelecionada.Rows(0).Item("PastaXmlEnviado").ToString & "\Autorizados\" & PastaAutorizado & "\" & pasta)
                End Try

            End If

            Email = Nothing
            Wait.BLL.Wait.Close()
            ' Releases the secondary modal form once per print.
            frmModalGlobalImput.Dispose()

            GC.Collect()
        End Try


    End Sub
#Region "FRENTE DE CAIXA"
    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        ' Val returns 0 for empty or non-numeric text, so such input fails here and the series is
        ' reset to "1".
        If Val(Me.txtserie.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", "neste campo deve haver um número de série", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtserie.Text = "1"
            txtserie.Focus()
            Exit Sub
        End If
        ' A failed start resets both start and end to "1", so the range stays a single number.
        If Val(txtInicio.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção." _
                                                 , "neste campo deve haver um número que deseja inutilizar", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtInicio.Text = "1"
            txtFim.Text = txtInicio.Text
            txtInicio.Focus()
            Exit Sub
        End If
        If Val(txtFim.Text) <= 0 Then

            frmModalGlobal = New MetroMessageBox("Preste mais Atenção." _
                                                 , "neste campo deve haver um número que deseja inutilizar", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtInicio.Text = "1"
            txtFim.Text = txtInicio.Text
            txtFim.Focus()
            Exit Sub
        End If
        ' The justification is required; it is later passed through PreparaStringNFe before it
        ' reaches GerarXML and the log.
        If txtJustificativa.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção." _
                                                 , "neste campo deve haver uma justificativa.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtJustificativa.Focus()
            Exit Sub
        End If
        ' IIf turns the message into NF-C-e or NF-e depending on the selected model.
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Inutilizar a(s) faixa(s) de NF" & IIf(optNFCe.Checked = True, "-C-e", "-e") & " Iniciando de : " & txtInicio.Text & ", e terminando em : " & txtFim.Text & " ?",
                                                 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only an explicit No cancels; any other DialogResult, including closing the box,
        ' continues to executar.
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No

                frmModalGlobal = New MetroMessageBox("Processo Cancelado.",
                                                     "Você optiou por Desistir da Operação. !!!" + vbNewLine + "Nada será executado.",
                                 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub

            Case Else : GoTo executar
        End Select
executar:
        Try
            Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Iniciando pedido de Inutilização...")
            _FiscalPedidodeInutilizacao = New GerarXMLInutilizacao
            ' Assigned on the type, not the instance, so every GerarXMLInutilizacao instance sees
            ' this table.
            GerarXMLInutilizacao.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            _FiscalPedidodeInutilizacao.dtConfigGeral = dtConfigGeral
            _FiscalPedidodeInutilizacao._pathApp = _pathApp
            _FiscalPedidodeInutilizacao.executavelUninfe = executavelUninfe
            _FiscalPedidodeInutilizacao.permissaoUsuario = permissaoUsuario
            _FiscalPedidodeInutilizacao.usuario = usuario
            _FiscalPedidodeInutilizacao.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalPedidodeInutilizacao.LinhaConexao = LinhaConexao
            ' Narrows _zeus to the two enum values: Zeus stays Zeus and anything else becomes
            ' Uninfe.
            Dim quemvaiExecutar As UsarQuem = _zeus

            If _zeus = UsarQuem.Zeus Then
                quemvaiExecutar = UsarQuem.Zeus
            Else
                quemvaiExecutar = UsarQuem.Uninfe
            End If

            ' Sends model 65 for NFCe and 55 otherwise. CInt throws on start or end text such as
            ' "1a", and the outer Catch shows that message.
            Dim retorno As Boolean = _FiscalPedidodeInutilizacao.GerarXML(IIf(optNFCe.Checked = True, 65, 55), txtserie.Text, CInt(txtInicio.Text), CInt(txtFim.Text), PreparaStringNFe(txtJustificativa.Text.Trim, True), quemvaiExecutar, versaoEmissaoNFe)

            ' Success needs both a true return and cStat 102; otherwise erroRetorno becomes the
            ' message of the exception raised in the Else branch.
            If retorno AndAlso _FiscalPedidodeInutilizacao.cStat = 102 Then
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo Certo.", _FiscalPedidodeInutilizacao.erroRetorno,
                                            0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                'FINALIZANDO SETANDO O STATUS NO BANCO
                Try
                    ' Inclusive loop, so start 10 and end 12 process 10, 11 and 12. If start is
                    ' greater than end, the body never runs and retorno stays True from GerarXML.
                    For i = CInt(txtInicio.Text) To CInt(txtFim.Text)
                        Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Vamos Gravar a Inutilização da Faixa..." & i)

                        _ObterRelacaoFatura = New ObterRelacaoFaturaBo
                        ' Searches every document between 2000 and 2050 by its code, the "NC" or
                        ' "NF" prefix followed by i.ToString.ZeroFill(7), regardless of cancelled
                        ' or converted state.
                        Dim dt As DataTable = _
                                  _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc.NFe, 0, ObterRelacaoFaturaBo.Canceladas.indiferente, CDate("01/01/2000"), CDate("01/01/2050"), "",
                                                                             ObterRelacaoFaturaBo.Convertidas.indiferente, ObterRelacaoFaturaBo.oQueBuscar.Doc, IIf(optNFCe.Checked = True, "NC" + i.ToString.ZeroFill(7), "NF" + i.ToString.ZeroFill(7)),
                                                                             "", 0, 0, Nothing, "", 0, "", True, 0, False, "")

                        Dim SERIE_ENCONTRADA As Boolean = False
                        ' A Nothing table means the lookup itself failed; the inner Catch shows
                        ' the error, abandons the remaining numbers and skips the log.
                        If dt Is Nothing Then
                            Throw New ObterRelacaoFaturaExceptions 'Falha ao Recuperar Relação de Faturas
                        Else
                            ' aqui verifica se a nota nao retornar nada eu crio uma nota nova
                            If dt.Rows.Count = 0 Then
                                _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
                                _AdicionarDetalhesVenda._Venda = DetalhesDaVenda(IIf(optNFCe.Checked = True, "NC" + i.ToString.ZeroFill(7), "NF" + i.ToString.ZeroFill(7)), True)

                                retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", "Não conseguimos gravar a inutilização : " & IIf(optNFCe.Checked = True, "NC" + i.ToString.ZeroFill(7), "NF" + i.ToString.ZeroFill(7)),
                                        2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()

                                Else
                                    ' After a successful insert, the last-used-number status is
                                    ' updated per model, with 1 passed for NFe and 0 for NFCe.
                                    If optNFCe.Checked = False Then
                                        _ModificoStatusUltimoNUmeroNfe = New AlterarSituacaoUltimoNumeroUsadoNFeBo
                                        _ModificoStatusUltimoNUmeroNfe.AlterarSituacaoUltimoNumeroUsadoNFe(i, 1)
                                    Else
                                        _ModificoStatusUltimoNUmeroNfCe = New AlterarSituacaoUltimoNumeroUsadoNFCeBo
                                        _ModificoStatusUltimoNUmeroNfCe.AlterarSituacaoUltimoNumeroUsadoNFCe(i, 0)
                                    End If


                                End If
                                _AdicionarDetalhesVenda = Nothing
                                _ModificoStatusUltimoNUmeroNfe = Nothing
                                GC.Collect()
                            Else
                                ' Existing record: it is rewritten as voided, and passing dt makes
                                ' DetalhesDaVenda copy CCoi from the first found row.
                                _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
                                _AlterarDetalhesVenda._Venda = DetalhesDaVenda(IIf(optNFCe.Checked = True, "NC" + i.ToString.ZeroFill(7), "NF" + i.ToString.ZeroFill(7)), nova:=True, dt:=dt)

                                retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda
                                ' A failed update only shows a message; the loop goes on to the
                                ' next number.
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", "Não conseguimos alterar o documento para inutilização : " & IIf(optNFCe.Checked = True, "NC" + i.ToString.ZeroFill(7), "NF" + i.ToString.ZeroFill(7)),
                                        2, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                End If

                                _AlterarDetalhesVenda = Nothing
                                GC.Collect()
                            End If


                            ' Closes the wait box opened for this number, so each iteration shows
                            ' its own progress text.
                            Wait.BLL.Wait.Close()
                            _ObterRelacaoFatura = Nothing
                            GC.Collect()
                        End If

                    Next
                    'FINALIZADO LOG
                    If retorno = True Then
                        _log = New KeyLog
                        'log
                        Dim _camposLog As String = String.Concat(usuario.CUsuario, " - ", usuario.NUsuario, " - ", PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                        ' Records the range, the prepared justification, the application user, the
                        ' Windows user name and the current time, separated by "|".
                        msgLog = "Inutilizou Faixas de Documento Fiscal de :  " & CInt(txtInicio.Text) & "- até " & CInt(txtFim.Text) & ", alegando : " & PreparaStringNFe(txtJustificativa.Text.Trim, True) & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        ' Writes under the LOG folder of _pathApp, with _camposLog as the second
                        ' part of the entry.
                        _log.Log(_pathApp + "\LOG\", msgLog, _camposLog)
                        _log = Nothing
                        GC.Collect()
                    End If

                Catch ex As ObterRelacaoFaturaExceptions
                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message,
                                                2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' Turns a rejected or failed request into the error dialog of the outer Catch.
                Throw New Exception(_FiscalPedidodeInutilizacao.erroRetorno)
            End If


        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message,
                            2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit path, including the cancel-free error paths, clearing the helper
            ' objects and closing any open wait box.
            _AlterarDetalhesVenda = Nothing
            _AdicionarDetalhesVenda = Nothing
            _ObterRelacaoFatura = Nothing
            Wait.BLL.Wait.Close()
            _FiscalPedidodeInutilizacao = Nothing
            GC.Collect()
        End Try
    End Sub


#End Region
    ''' <summary>
    ''' Builds the VENDA record that marks a number as voided, with Status "CANCEL" in every case.
    ''' With nova False only Doc and the statuses are set. With nova True, StatusNFe becomes
    ''' "INUTILIZADA" and the issue date, customer, CCoi and NFe flag are also filled. The object is
    ''' also kept in _VENDA.
    ''' </summary>
    Public Function DetalhesDaVenda(ByVal doc As String, Optional ByVal nova As Boolean = False, Optional ByVal dt As DataTable = Nothing) As VENDA
        _VENDA = New VENDA
        Try
            _VENDA.StatusNFe = "SEQUENCIA INUTILIZADA"
            _VENDA.Doc = doc.Trim
            _VENDA.Status = "CANCEL"
            If nova Then


                ' The issue date is the current short date text.
                _VENDA.DEmis = Microsoft.VisualBasic.FormatDateTime(Date.Now, DateFormat.ShortDate)
                _VENDA.CCliFor = 1
                _VENDA.NCliFor = "SEQUENCIA INUTILIZADA"
                _VENDA.Status = "CANCEL"
                _VENDA.StatusNFe = "INUTILIZADA"
                If dt IsNot Nothing Then
                    ' A non-numeric CCoi in the found row throws; the Catch shows the message and
                    ' the partly filled record is still returned.
                    _VENDA.CCoi = CInt(dt.Rows(0).Item("CCoi").ToString)
                Else
                    _VENDA.CCoi = 1
                End If


                _VENDA.NFe = True
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message,
                        2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return _VENDA
    End Function
    ''' <summary>
    ''' Disables itself first so the prefill runs only once per enabled period.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        ' Without a preset document, the form just focuses the start field for manual entry.
        If IsNothing(_Doc) = True Then
            txtInicio.Focus()
            Exit Sub
        Else

            ' Setting Checked from code does not raise optNFCe_Click, so the series is not
            ' reloaded from configuration here.
            optNFCe.Checked = True
            txtInicio.Text = _Doc.Trim
            txtFim.Text = _Doc.Trim
            txtInicio.Enabled = False
            txtFim.Enabled = False
            btnGravar.Focus()
            Exit Sub

        End If

    End Sub
    Private Sub optNFe_Click(sender As Object, e As EventArgs) Handles optNFe.Click
        ' Loads the NFe series from the dtConfigGeral row whose CHAVE is 580. If no row matches,
        ' txtserie keeps its text; non-numeric Dados makes CInt throw.
        Dim filtro As String = "CHAVE = " & 580
        Dim view As New DataView(dtConfigGeral)
        view.RowFilter = filtro
        If view.Count > 0 Then
            txtserie.Text = CInt(view(0).Row("Dados").ToString()).ToString.ZeroFill(3)
        End If
    End Sub

    ''' <summary>
    ''' Same series rule as btnGravar_Click, applied as soon as focus leaves the field.
    ''' </summary>
    Private Sub txtserie_Leave(sender As Object, e As EventArgs) Handles txtserie.Leave
        If Val(Me.txtserie.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", "neste campo deve haver um número de série",
                                        2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtserie.Text = "1"
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Leaving the start field always copies it into the end field, so a single-number range is the
    ''' default and a wider range needs txtFim edited afterwards.
    ''' </summary>
    Private Sub txtInicio_Leave(sender As Object, e As EventArgs) Handles txtInicio.Leave
        If Val(Me.txtInicio.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", "neste campo deve haver um número que deseja inutilizar",
                                        2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtInicio.Text = "1"
            txtFim.Text = txtInicio.Text
            Exit Sub
        Else
            txtFim.Text = txtInicio.Text
        End If
    End Sub
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optNFCe_CheckedChanged(sender As Object, e As EventArgs) Handles optNFCe.CheckedChanged
    End Sub
    Private Sub optNFCe_Click(sender As Object, e As EventArgs) Handles optNFCe.Click
        ' Same lookup as optNFe_Click, using the configuration row whose CHAVE is 581 for the NFCe
        ' series.
        Dim filtro As String = "CHAVE = " & 581
        Dim view As New DataView(dtConfigGeral)
        view.RowFilter = filtro
        If view.Count > 0 Then
            txtserie.Text = CInt(view(0).Row("Dados").ToString()).ToString.ZeroFill(3)
        End If
    End Sub


    ''' <summary>
    ''' An invalid end resets both fields to "1", keeping start and end equal.
    ''' </summary>
    Private Sub txtFim_Leave(sender As Object, e As EventArgs) Handles txtFim.Leave
        If Val(Me.txtFim.Text) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Preste mais Atenção.", "neste campo deve haver um número que deseja inutilizar",
                                        2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtInicio.Text = "1"
            txtFim.Text = txtInicio.Text
            Exit Sub
        End If
    End Sub
End Class
