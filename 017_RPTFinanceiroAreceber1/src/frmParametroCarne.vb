' Turns the carne rows in table "dtCarne" of the public DataSet into printed output, chosen by the
' filter combo. With filter index 0 it looks up the user's printer port, writes a fixed-layout
' text file of control codes and aligned lines into the app's Temp folder, then writes a one-line
' batch file that copies that text to the port and runs it. Any other filter hides this form and
' passes the same DataSet to frmPrinterCarne. The caller fills the public fields (usuario,
' _pathApp, ds, DadosEmpresaLogada and others) before showing the form, since Load and both print
' paths read them. Mouse handlers on the picture, label and menu bar let the window be dragged.
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.IO
Imports Key.BLL

Public Class frmParametroCarne

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Shared by all three MouseDown/MouseMove/MouseUp pairs; mousex and mousey keep the cursor's
    ''' offset from the form's corner so the grab point stays fixed, e.g. Left 100 and cursor X 130
    ''' give mousex 30, and a move to X 200 puts Left at 170.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex, mousey As Integer
    ''' <summary>
    ''' Reused for every message box; each error or question replaces it with a new MetroMessageBox.
    ''' </summary>
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Set by PrinterCarnetemposModernosDraft and read by FecharEImprimir to rebuild the .txt and
    ''' .bat paths, so FecharEImprimir only finds the file after the draft routine has run.
    ''' </summary>
    Dim _pastaTemp As String
    Dim nomeEtiqueta As String
    Dim dv As New DataView
    Dim dtPrinter As New DataTable
    Public ds As New DataSet
    Dim Filtro As String = String.Empty
    Private _ObterRelacaoPrinterDraft As Cadastro.BLL.ObterRelacaoPrinterDraftBo

    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public parametrosPelaTela As Boolean

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub


    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' op steps by 0.5, so Opacity goes 0, 0.5, 1.0 and the loop ends when op reaches 1.5, which is
    ''' past 1.1; three steps with a 2 ms pause each.
    ''' </summary>
    Sub fade_in()
        Dim op As Double = 0  ' com espessura transparente
        Do
            Me.Opacity = op
            Me.Refresh()
            System.Threading.Thread.Sleep(2)  ' controle rápido
            op += 0.5
        Loop While op <= 1.1  ' com espessura opaco
    End Sub

#Region "Fechar e imprimir"
    ''' <summary>
    ''' Any port other than "prn" asks for confirmation first; answering No sends the job to "prn"
    ''' instead, and any other answer keeps the chosen port.
    ''' </summary>
    Public Sub FecharEImprimir(Optional ByVal porta As String = "prn")
        Dim VaiParaTela As Boolean = False
        If porta.Trim <> "prn" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja que a impressão seja enviada para porta : " & porta & " ?", MetroMessageBox.Buttons.Yes_No, MetroMessageBox.Icons.Question, "prn", porta)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    VaiParaTela = True
                    porta = "prn"
            End Select
        End If

        Try
            If File.Exists(_pastaTemp & "\" & nomeEtiqueta & ".bat") Then
                File.Delete(_pastaTemp & "\" & nomeEtiqueta & ".bat")
            End If
            Dim fi As New System.IO.StreamWriter(_pastaTemp & "\" & nomeEtiqueta & ".bat")
            ' The batch holds a single line, TYPE "<Temp>\<user>.txt" >"<port>", which copies the
            ' raw text, control codes included, to the device; both paths go through
            ' CitarParaLote, whose exception lands in the outer Catch.
            fi.WriteLine("TYPE " & CitarParaLote(_pastaTemp & "\" & nomeEtiqueta & ".txt") & " >" & CitarParaLote(porta.Trim))
            fi.Flush()
            fi.Close()
            Dim oProcessStartInfo As System.Diagnostics.ProcessStartInfo
            Dim oProcess As System.Diagnostics.Process = Nothing
            oProcessStartInfo = New System.Diagnostics.ProcessStartInfo
            oProcessStartInfo.FileName = _pastaTemp & "\" & nomeEtiqueta & ".bat"
            ' On Windows major version 6 or later the "runas" verb asks for elevation; the verb
            ' only takes effect because UseShellExecute is True.
            If System.Environment.OSVersion.Version.Major >= 6 Then
                oProcessStartInfo.Verb = "runas"
            Else
            End If
            oProcessStartInfo.Arguments = ""
            oProcessStartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
            oProcessStartInfo.UseShellExecute = True

            Using oProcess
                ' A start failure is shown here and the method ends normally; file errors are
                ' caught by the outer handler.
                Try
                    oProcess = System.Diagnostics.Process.Start(oProcessStartInfo)
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Buttons.Be_Gone)
                    frmModalGlobal.ShowDialog()
                End Try
            End Using
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Buttons.Be_Gone)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Rejects double quotes, CR and LF, which would close the quoted argument or start a new batch
    ''' line, and doubles % so the batch reads it as a literal percent sign; C:\a%b becomes
    ''' "C:\a%%b".
    ''' </summary>
    Private Shared Function CitarParaLote(ByVal valor As String) As String
        If valor.IndexOfAny(New Char() {""""c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Throw New ArgumentException("Valor inválido para impressão: " & valor)
        End If
        Return """" & valor.Replace("%", "%%") & """"
    End Function
#End Region


#Region "Etiqueta Carnetempos Draft"
    Public Sub PrinterCarnetemposModernosDraft()
        Try
            ' The lookup first asks for "LX" plus the user's code with False, then falls back to
            ' plain "LX" with True; the first row supplies NPrint, pORTA and Obs, and with no rows
            ' the port defaults to "prn".
            Dim PastaPrinter As String = "LX" & usuario.CUsuario
            Dim printer As String = ""
            Dim obs As String = ""

            Dim dt_print As New DataTable
            _ObterRelacaoPrinterDraft = New Cadastro.BLL.ObterRelacaoPrinterDraftBo
            dt_print = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft(PastaPrinter, False)
            If dt_print.Rows.Count = 0 Then
                dt_print = _ObterRelacaoPrinterDraft.ObterRelacaoPrinterDraft("LX", True)
            End If

            If dt_print.Rows.Count > 0 Then
                PastaPrinter = Trim(dt_print.Rows(0)("NPrint").ToString)
                printer = Trim(dt_print.Rows(0)("pORTA").ToString)
                obs = Trim(dt_print.Rows(0)("Obs").ToString)
            Else
                printer = "prn"
            End If

            Dim dtNota As New DataTable
            ' If the DataSet has no "dtCarne" table this is Nothing and the loop below throws,
            ' which the Catch reports.
            dtNota = ds.Tables("dtCarne")


            _pastaTemp = _pathApp & "\Temp"
            If IO.Directory.Exists(_pastaTemp) = False Then
                IO.Directory.CreateDirectory(_pastaTemp)
            End If

            ' The file name comes from the user's name through RemoveCe, so each user writes a
            ' separate .txt and .bat in the shared Temp folder.
            nomeEtiqueta = RemoveCe(usuario.NUsuario)
            Dim arquivoEnderecamento As String = _pastaTemp & "\" & nomeEtiqueta & ".txt"
            If File.Exists(arquivoEnderecamento) Then
                File.Delete(arquivoEnderecamento)
            End If
            Dim finalPagina As Boolean = False
            Dim fi As New System.IO.StreamWriter(arquivoEnderecamento)

            Dim linha As Integer = 0


            ' Each row becomes one 28-line block: a leading control line, 10 blank lines, name,
            ' blank, date and value, blank, document, 11 blank lines and a closing control line.
            For Each r As DataRow In dtNota.Rows

                fi.WriteLine(Chr(18) & Chr(27) & Chr(71) & Chr(27) & Chr(48) & Chr(27) & Chr(49))

                linha = linha + 1

                For x = 1 To 10
                    fi.WriteLine("")
                Next
                '  L1
                fi.WriteLine(Space(6) & AlinT(ZeroFill(r("CCLifor").ToString, 5) & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(r("NCLifor").ToString.Trim, 31), 38) & "  " & AlinT(ZeroFill(r("CCLifor").ToString, 5) & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(r("NCLifor").ToString.Trim, 31), 38))
                fi.WriteLine("")

                ' The due date in short format and the value with two decimals through AlinT width
                ' 17 are repeated for the second stub, 13 spaces after each date.
                fi.WriteLine(Space(3) & FormatDateTime(r("DVenc"), DateFormat.ShortDate) & Space(13) & AlinT(FormatNumber(r("Valor"), 2), 17) & FormatDateTime(r("DVenc"), DateFormat.ShortDate) & Space(13) & AlinT(FormatNumber(r("Valor"), 2), 17))
                fi.WriteLine("")

                fi.WriteLine(Space(3) & r("Doc").ToString.Trim & Space(28) & r("Doc").ToString.Trim)

                For x = 1 To 11
                    fi.WriteLine("")
                Next

                fi.WriteLine(Chr(15))
            Next

            fi.Flush()
            fi.Close()

            ' The port from the lookup goes straight through; "prn" skips the confirmation
            ' question.
            FecharEImprimir(printer)


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Buttons.Be_Gone)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

#Region "Printer Carnetempos modernos"
    ''' <summary>
    ''' State for the PrintDocument path; y is the vertical pen position shared between BeginPrint
    ''' and PrintPage.
    ''' </summary>
    Dim minhafonte1 As New Font("Courier NEW", 10, FontStyle.Regular)
    Dim pageNum As Integer = 0
    Dim y As Integer
    Dim linhasPorPagina, linhasPorPaginaOLD As Integer
    Dim PosicaoDaLinha

    Public Sub PrinterCarnetemposModernosPrinter()
        Try

            Me.PrintDocument1.PrintController = New  _
              System.Drawing.Printing.StandardPrintController

            Dim dlgSettings As New PrintDialog

            dlgSettings.Document = PrintDocument1

            If dlgSettings.ShowDialog = DialogResult.OK Then
                PrintDocument1.Print()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Buttons.Be_Gone)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Reset on every page so drawing starts 40 units from the top.
        y = 40 'DEFINE ONDE COMEÇARÁ A IMPRESSÃO! 

    End Sub

    ''' <summary>
    ''' Draws each row's nCLifor at x 15, moving y down one font height per row; HasMorePages is
    ''' never set, so the job is always a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        BeginPrint(sender, e)

        Dim lineCount As Single = minhafonte1.GetHeight(e.Graphics) * 2

        Dim dtBordero As New DataTable

        dtBordero = ds.Tables("dtCarne")
        For Each r As DataRow In dtBordero.Rows
            e.Graphics.DrawString(r("nCLifor").ToString, minhafonte1, Brushes.Black, 15, y)
            y += minhafonte1.GetHeight(e.Graphics)
        Next


        ' End of the page, so EndPrint is called.

        EndPrint(sender, e)

    End Sub

    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    End Sub

#End Region

  
    ''' <summary>
    ''' Index 0 runs the draft routine and leaves with Exit Sub, but the Finally still runs, so the
    ''' form closes on every path, including after an error.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try

            Dim codDoFiltro As Integer = cboFiltrar.SelectedIndex
            Select Case codDoFiltro
                Case 0
                    PrinterCarnetemposModernosDraft()
                    Exit Sub
            End Select

            Me.Hide()

            Dim fr As New frmPrinterCarne
            fr.executavelUninfe = executavelUninfe
            ' The carne DataSet, settings and the optVerS choice are handed to frmPrinterCarne,
            ' and this form is then minimized and hidden from the taskbar.
            fr = New frmPrinterCarne(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Impressão de ", "(Carnês). ", "Impressão de (Carnês). ", IIf(optVerS.Checked, True, False), "", Nothing, dtConfigGeral, ds, 0)
            ShowInTaskbar = False
            WindowState = FormWindowState.Minimized

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Buttons.Be_Gone)
            frmModalGlobal.ShowDialog()
        Finally
            Me.Close()
        End Try
    End Sub

 
    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        ' Disposes the form directly instead of going through Close.
        MyBase.Dispose()
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Disabling the timer first makes the tick fire ProcessarRelatorio only once.
        tm1.Enabled = False
        ProcessarRelatorio()
    End Sub

    Private Sub frmParametroCarne_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread control access check for the whole application.
        Control.CheckForIllegalCrossThreadCalls = False
        ' Index 0 is the default, so printing without a change takes the draft text-to-port path.
        cboFiltrar.SelectedIndex = 0

        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim versao As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing this line throws, and the Catch shows the version
            ' alone.
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versao = Nothing

        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try



        fade_in()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
