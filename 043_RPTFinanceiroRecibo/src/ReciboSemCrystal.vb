' Prints a cash receipt straight to a printer by drawing it with GDI+, without a report engine.
' The constructor stores the captions, user, company and the Recibo to print, creates
' PrintDocument1 and then calls GerarRelatorio. GerarRelatorio shows a PrintDialog and prints only
' when the user confirms. PrintDocument1_PrintPage calls BeginPrint for the header, draws the
' reference and amounts itself, and finishes with EndPrint. The three drawing methods share the
' field y as a running vertical cursor, and every printed value is read from mORecibo, so that
' field must be set before printing starts.
Imports EmailUnidanfe.BLL.EmailxmlNota
Imports Loguin.Entidades
Imports Key.Entidades
Imports System.Net.Mail
Imports Microsoft.VisualBasic.PowerPacks.Printing
Imports Key.BLL
Imports System.Object
Imports System.Drawing.Printing
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class ReciboSemCrystal
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim _path As String
    Dim lblRotuloValue1 As String
    Dim lblRotuloValue2 As String
    Dim rotuloRelatorio As String
    Dim Visualisar As Boolean = False
    ''' <summary>
    ''' Receipt whose fields are printed; the print handlers read its members without a Nothing
    ''' check.
    ''' </summary>
    Dim mORecibo As Recibo
    'DataSet
    Dim ds As DataSet = New DataSet
    Dim dtRecibo As DsRecibo.dtReciboDataTable = New DsRecibo.dtReciboDataTable

    Dim referenteA As String
    Dim TipoDeImpressora As ImpressoraPadrao
    Dim oListaEmailsdestino As New ToolStripComboBox
    Dim oListaArquivosAnexo As New ToolStripComboBox
    Public executavelUninfe As String
    Dim txtEmailpara As New ToolStripComboBox
    Dim txtRemetente As New ToolStripTextBox
    Dim txtAssunto As New ToolStripTextBox
    Dim txtNomeRemetente As New ToolStripTextBox
    Dim txtMensagem As New ToolStripTextBox
    '__________________________
    Public Enum ImpressoraPadrao
        Matricial = 0
        Lazer = 1
        Termica = 2
        Generic = 3
    End Enum
    Public _pathApp As String
    Public LinhaConexao As String
    Dim duplo_ As Boolean = False
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Building the object also prints: after copying the arguments it opens the print dialog at
    ''' once, so no further call is needed.
    ''' </summary>
    Public Sub New(ByVal _pathApp As String,
                   ByVal _usuario As Key_Usuario,
                   ByVal _DadosEmpresaLogada As Key_Empresa,
           ByVal LinhaConexao As String, ByVal _lblRotuloValue1 As String,
           ByVal _lblRotuloValue2 As String,
           ByVal _rotuloRelatorio As String,
           ByVal _Visualisar As Boolean,
           ByVal _referenteA As String,
            Optional ByVal _oListaEmailsdestino As ToolStripComboBox = Nothing,
            Optional ByVal _dtConfigGeral As DataTable = Nothing,
            Optional ByVal _TipoDeImpressora As ImpressoraPadrao = ImpressoraPadrao.Lazer,
            Optional ByVal oRecibo As Recibo = Nothing,
            Optional ByVal duplo As Boolean = False)

        _path = _pathApp

        lblRotuloValue1 = _lblRotuloValue1
        lblRotuloValue2 = _lblRotuloValue2
        rotuloRelatorio = _rotuloRelatorio

        Visualisar = _Visualisar
        referenteA = _referenteA
        TipoDeImpressora = _TipoDeImpressora
        usuario = _usuario
        DadosEmpresaLogada = _DadosEmpresaLogada
        oListaEmailsdestino = _oListaEmailsdestino
        txtEmailpara = _oListaEmailsdestino
        dtConfigGeral = _dtConfigGeral
        duplo_ = duplo
        ' Must come before GerarRelatorio, because the PrintPage handlers read mORecibo rather
        ' than the argument passed to GerarRelatorio.
        mORecibo = oRecibo

        ' Assigning the WithEvents field attaches PrintDocument1_PrintPage through its Handles
        ' clause before Print is called.
        PrintDocument1 = New Drawing.Printing.PrintDocument()
        Me.GerarRelatorio(oRecibo)

    End Sub

    'Inicio
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Draws the whole receipt on one page; HasMorePages is never set, so the job ends after this
    ''' call. pageNum is never advanced here, so BeginPrint runs on every call and y restarts at 0.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        linhasPorPagina = 44
        If pageNum = 0 Then
            BeginPrint(sender, e)
        End If

        ' These rectangles all start at top 30 and differ only in height. With LineAlignment
        ' Center, text lands at the vertical midpoint, which is the top plus half the height. That
        ' gives 30 + 162 = 192 for rect, 242 for rect2, 322 for rect1, 407 for rect3 and 442 for
        ' rect4, each near the y where that section belongs.
        Dim rect As New Rectangle(13, 30, 252, 324)
        Dim rect1 As New Rectangle(13, 30, 252, 584)
        Dim rect2 As New Rectangle(13, 30, 252, 424)
        Dim rect3 As New Rectangle(13, 30, 252, 754)
        Dim rect4 As New Rectangle(13, 30, 252, 824)
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim rightMargin As Single = e.MarginBounds.Right
        Dim stringFormatCENTER As New StringFormat()
        stringFormatCENTER.Alignment = StringAlignment.Center
        stringFormatCENTER.LineAlignment = StringAlignment.Center

        ' After BeginPrint, y is 185, so this title, centered at 192, falls just below the
        ' header's last rule at 175.
        e.Graphics.DrawString("[**REFERENTE A**]", minhafonte1, Brushes.Black, rect, stringFormatCENTER)

        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)

        y += 10
        e.Graphics.DrawString(mORecibo.Referente, minhafonte1, Brushes.Black, rect2, stringFormatCENTER)
        ' The larger step keeps the band from 205 to 305 for the reference text, which is centered
        ' at 242.
        y += 100
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)

        y += 10
        e.Graphics.DrawString("[**NO VALOR**]", minhafonte1, Brushes.Black, rect1, stringFormatCENTER)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        ' FormatNumber with 2 fixes two decimals and uses the current culture's separators, so
        ' 1234.5 prints as 1,234.50 under en-US or 1.234,50 under pt-BR.
        e.Graphics.DrawString("VALOR     R$: " & FormatNumber(mORecibo.Valor, 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("JUROS     R$: " & FormatNumber(mORecibo.Juros, 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("DESPESAS  R$: " & FormatNumber(mORecibo.Despesas, 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("DESCONTOS R$: " & FormatNumber(mORecibo.Descontos, 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("TOTAL     R$: " & FormatNumber(mORecibo.Total, 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        ' The text from Extenco is centered at 407, between the rule at 385 and the rule at 425;
        ' that gap is why the next step is 30.
        e.Graphics.DrawString(Extenco(mORecibo.Total), minhafonte1, Brushes.Black, rect3, stringFormatCENTER)
        y += 30
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("[**OUTRAS INFORMAÇÕES**]", minhafonte1, Brushes.Black, rect4, stringFormatCENTER)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        ' EndPrint continues from the shared y, which is 455 at this point.
        EndPrint(sender, e)
    End Sub
    ''' <summary>
    ''' Every line of the receipt uses this 7-point font, and lines are spaced 10 units apart.
    ''' </summary>
    Dim minhafonte1 As Font = New Font("Arial", 7, FontStyle.Regular)
    Dim font1 As Font = New Font("Lucida Bright", 9, FontStyle.Bold, GraphicsUnit.Point)
    Dim sf As StringFormat = New StringFormat()
    ''' <summary>
    ''' Running vertical position in page units. BeginPrint resets it, and BeginPrint,
    ''' PrintDocument1_PrintPage and EndPrint advance it in that order.
    ''' </summary>
    Dim y As Integer
    ' Indicates the maximum number of lines we can fit on a page. 
    Private linhasPorPagina As Integer
    ' Indicates the number of the page we are about to print. 
    Private pageNum As Integer = 0
    ' Indicates the number of lines already printed. 
    Private count As Integer = 0
    Private i As Integer = 0
    ''' <summary>
    ''' Draws the cheque data, the signature area and the closing message, starting at the shared y.
    ''' The cheque value is mORecibo.Total passed as text through isNumero and shown with two
    ''' decimals.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        sf.Alignment = StringAlignment.Near

        e.Graphics.DrawString("CHEQUE :", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("BANCO:" & mORecibo.b1 & ", AG:" & mORecibo.ag1, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("CH:" & mORecibo.ch1 & ", VALOR:" & FormatNumber(isNumero(mORecibo.Total.ToString), 2), minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("                        ASSINATURA                    ", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        ' These four steps draw nothing and leave a 40-unit blank band below the ASSINATURA
        ' caption, from 505 to 545.
        y += 10
        y += 10
        y += 10
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("                             VOLTE SEMPRE!!!                           ", minhafonte1, Brushes.Black, 15, y)
        y += 8
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
    End Sub

    ''' <summary>
    ''' Resets y to 0 and draws the issuer block, then the receipt number and date, then the
    ''' counterpart block. It must run first because the later sections start from the y it leaves,
    ''' which is 185.
    ''' </summary>
    Private Sub BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        y = 0
        Dim rect As New Rectangle(13, 35, 252, 15)
        Dim rect1 As New Rectangle(13, 35, 252, 175)


        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim rightMargin As Single = e.MarginBounds.Right
        Dim stringFormatCENTER As New StringFormat()
        stringFormatCENTER.Alignment = StringAlignment.Center
        stringFormatCENTER.LineAlignment = StringAlignment.Center

        y += 35

        ' Centered in rect, whose midpoint is 35 + 15/2 = 42.5, on the first text row at y 35.
        e.Graphics.DrawString(mORecibo.EmitFant.ToString, minhafonte1, Brushes.Black, rect, stringFormatCENTER)
        y += 10
        e.Graphics.DrawString("CNPJ: " & mORecibo.EmitCNPJ & "  I.E: " & mORecibo.EmitIE, minhafonte1, Brushes.Black, 15, y)
        y += 10
        ' Mid keeps at most the first 18 characters of the street.
        e.Graphics.DrawString("RUA: " & Mid(mORecibo.EmitEnde, 1, 18) & ", Bairro: " & mORecibo.EmitBairro, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("Cidade: " & mORecibo.EmitCID & "-" & mORecibo.EmitUF, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("Telefone.: " & mORecibo.EmitFone, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("[**RECIBO**]  " & mORecibo.oDocumento & "    DATA: " & mORecibo.Emissao, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        ' Only the exact value R selects RECEBEMOS DE, and any other value prints PAGAMOS A. The
        ' text is centered in rect1 at 35 + 87.5 = 122.5, on the row that starts at y 115.
        e.Graphics.DrawString(If(mORecibo.DestPagamosOURecebemos = "R", "- RECEBEMOS DE -", "- PAGAMOS A -"), minhafonte1, Brushes.Black, rect1, stringFormatCENTER)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString(mORecibo.Cliente, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("RUA: " & Mid(mORecibo.EmitEnde, 1, 18) & ", Bairro: " & mORecibo.EmitBairro, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("Cidade: " & mORecibo.DestCid & "-" & mORecibo.DestUF, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("Telefone.: " & mORecibo.DestFone, minhafonte1, Brushes.Black, 15, y)
        y += 10
        e.Graphics.DrawString("----------------------------------------------------------------------------", minhafonte1, Brushes.Black, 15, y)
        y += 10





    End Sub

    'Fim

    Public Sub GerarRelatorio(ByVal oRecibo As Recibo)

        ' Any exception from the dialog or from the PrintPage handlers is caught and discarded,
        ' such as one raised when mORecibo is Nothing. Callers, including the constructor, get no
        ' sign that printing failed.
        Try
            ' StandardPrintController sends the pages to the printer without a progress dialog.
            PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController() 'PrintController
            Dim pd As New PrintDialog
            pd.Document = PrintDocument1

            ' Printing happens only on OK; if the dialog is cancelled, nothing is printed and the
            ' method returns normally.
            If pd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If

        Catch ex As Exception

        Finally
        End Try
    End Sub
End Class
