' Builds an overdue-receivables (delinquency) report from a borderless Windows Forms dialog. The
' user drags the window by its title label or menu bar and picks which age bands to include.
' Clicking print runs ProcessarRelatorio. It loads every overdue title once and slices it by due
' date into up to five bands. Each band's titles are appended to a detail table and one subtotal
' row per band to a summary table. Both tables, with the band choices, go to one of two printer
' forms. The caller must fill the public connection, user and company fields before the form
' loads.
Imports System.Windows.Forms
Imports Key.Entidades
Imports Financeiro.BLL
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core

Public Class frmParametro

#Region "movimento do formulario"
    ''' <summary>
    ''' Shared by all three MouseDown/MouseMove/MouseUp handler sets, so dragging works from
    ''' whichever control received the MouseDown; MouseUp on any of them ends the drag.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs)
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs)
        If drag Then
            ' Keeps the grab point fixed under the cursor. For example, with the form at Left 100
            ' and a MouseDown at cursor X 130, mousex is 30; moving the cursor to X 200 puts Left
            ' at 170.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates, which
        ' MouseMove subtracts from later cursor positions.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region

    ''' <summary>
    ''' Carrega o Parametro de configuração Geral
    ''' </summary>
    ''' <remarks></remarks>
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Caminho da Pasta do Programa
    ''' </summary>
    ''' <remarks></remarks>
    Public _pathApp As String
    ''' <summary>
    ''' Linha de Conexão 
    ''' </summary>
    ''' <remarks></remarks>
    Public LinhaConexao As String
    ''' <summary>
    ''' retorn todos os dados do usuario em questao para esta classe ;)
    ''' </summary>
    ''' <remarks></remarks>
    Public usuario As Key_Usuario
    ''' <summary>
    ''' Dados da Empresa
    ''' </summary>
    ''' <remarks></remarks>
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' caso tenha o componente uninfe irei verifica as permissoes dele
    ''' </summary>
    ''' <remarks></remarks>
    Public permissaoUsuario As DataTable
    ''' <summary>
    ''' caminho do uninfe executável
    ''' </summary>
    ''' <remarks></remarks>
    Public executavelUninfe As String
    ''' <summary>
    ''' aqui ficara o caminho do Uninfe que correspondente a Empresa Logada
    ''' </summary>
    ''' <remarks></remarks>
    Public pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    ''' <summary>
    ''' Created anew on each ProcessarRelatorio call; the only source of the receivables data used
    ''' by the report.
    ''' </summary>
    Private _ObterrelacaoContasAreceber As ObterRelacaoContasAReceberBo
    Private frmModalGlobal As New Form
    ''' <summary>
    ''' Detail rows from every processed band, merged band by band; this is the table handed to the
    ''' printer form as the report data.
    ''' </summary>
    Private dtResultado As New DataTable
    ''' <summary>
    ''' One subtotal row per selected band (band label plus summed Saldo), passed to the printer
    ''' form as its last argument.
    ''' </summary>
    Private dtResultadoCalc As New DataTable
    ''' <summary>
    ''' Raw overdue titles returned by the business layer; each band filters this same table with
    ''' DataTable.Select instead of querying again.
    ''' </summary>
    Private dtAreceberVencido As New DataTable
    Public Sub fade_in()
        ' Steps 0.0, 0.5 and 1.0 (the next step, 1.5, passes the 1.1 limit), so the fade has three
        ' visible levels with a 2 ms pause between them.
        For x As Double = 0.0 To 1.1 Step 0.5
            Me.Opacity = x
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' Runs on the UI thread from btnImprimir. Errors while loading or banding the data reach the
    ''' outer catch ("Erro Inesperado."), while errors while opening the printer form reach the
    ''' inner one. Either way the message is shown modally and the form stays open.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Try
            Try
                ''popula lista de contas a receber vencido
                _ObterrelacaoContasAreceber = New ObterRelacaoContasAReceberBo
                ' The fixed positional arguments define the query, and the bands below need the
                ' result to carry DVenc, Saldo, CClifor, NClifor and Doc columns by those names.
                dtAreceberVencido = _ObterrelacaoContasAreceber.ObterRelacaoContasAReceber(0, "", "", Nothing, Nothing, 0, "", "", True, Nothing, Nothing, 0, "0", "0", "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)

                ' Stops before any band is built when nothing is overdue; the exception goes to
                ' the outer catch and is shown as a message box.
                If dtAreceberVencido.Rows.Count = 0 Then
                    Throw New Exception("Não Encontramos nenhum resultado para sua consulta.")

                End If

                ''cria objeto , Datatable Criado
                Dim dtResultadoVencidoSemResultado As DataTable = TabelaContas()
                ' Fresh, empty band tables with the shared schemas, so each band's Compute(SUM)
                ' totals only that band's rows.
                Dim dtResultadoCalcVencidoSemResultado As DataTable = TabelaGrafico()

                ' Band 1 spans from 30 days ago up to today, inclusive at both ends, so a title
                ' due today (Atrazo 0) is also counted here.
                If opt1a30.Checked = True Then '' filtra conta com vencidas de 1 a 30 dias
                    Dim filtroLinhaDeTempo As String = ""
                    ' Converting through FormatDateTime to a short-date string and back to Date
                    ' removes the time of day, so the bound falls at midnight of that day.
                    Dim dVencido As Date = FormatDateTime(DateAdd("d", -30, Date.Now), DateFormat.ShortDate)
                    ' DataTable filter expressions need date literals inside # delimiters in
                    ' month/day/year order, whatever the machine's regional format.
                    filtroLinhaDeTempo = "#" & dVencido.ToString("MM/dd/yyyy") & "#"

                    Dim dVencido2 As Date = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    Dim filtroLinhaDeTempo2 As String = ""
                    filtroLinhaDeTempo2 = "#" & dVencido2.ToString("MM/dd/yyyy") & "#"

                    ' Adjacent bands meet without overlap: this band ends at today minus 0, the
                    ' next starts at today minus 31, and so on up to the open-ended band at today
                    ' minus 121.
                    Dim filtroDeVendidos As String = "DVenc >= " & filtroLinhaDeTempo & " and DVenc <= " & filtroLinhaDeTempo2

                    Dim qtdeLinhas As DataRow()
                    ' Select returns an empty array when nothing matches, so the loop is skipped
                    ' and the band adds no detail rows.
                    qtdeLinhas = dtAreceberVencido.Select(filtroDeVendidos)
                    Dim dtResultadoVencido As DataRow
                    Dim dtResultadoCalcVencido As DataRow

                    For Each row As DataRow In qtdeLinhas
                        dtResultadoVencido = dtResultadoVencidoSemResultado.NewRow

                        dtResultadoVencido("deate") = "1 a 30 dias"
                        dtResultadoVencido("DVenc") = FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate)
                        dtResultadoVencido("Saldo") = FormatNumber(isNumero(row("Saldo").ToString), 2)
                        ' The client label joins the ZeroFill result of CClifor (called with width
                        ' 5), a hyphen, and NClifor.
                        dtResultadoVencido("Cliente") = String.Concat(ZeroFill(row("CClifor").ToString, 5), "-", row("NClifor").ToString)
                        dtResultadoVencido("Doc") = row("Doc").ToString
                        Dim result As Integer = 0
                        ' DateDiff counts from today to the due date, so overdue titles get a
                        ' negative Atrazo. For example, a title due 45 days ago stores -45.
                        result = Microsoft.VisualBasic.DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        dtResultadoVencido("Atrazo") = result

                        dtResultadoVencidoSemResultado.Rows.Add(dtResultadoVencido)
                    Next

                    ' Totals the band's Saldo column after all its rows are added. The subtotal
                    ' row is added even when the band matched no titles.
                    Dim SomaVencidos As Double = FormatNumber(isNumero(dtResultadoVencidoSemResultado.Compute("SUM(Saldo)", Nothing).ToString), 2)
                    dtResultadoCalcVencido = dtResultadoCalcVencidoSemResultado.NewRow
                    dtResultadoCalcVencido("deate") = "1 a 30 dias"
                    dtResultadoCalcVencido("Soma") = FormatNumber(SomaVencidos, 2)
                    dtResultadoCalcVencidoSemResultado.Rows.Add(dtResultadoCalcVencido)
                End If
                ' Runs whether or not the band is selected. With the band off, an empty table is
                ' merged, which still carries the column schema into dtResultado.
                dtResultado.Merge(dtResultadoVencidoSemResultado)
                dtResultadoCalc.Merge(dtResultadoCalcVencidoSemResultado)

                ''limpa a variavel
                Dim dtResultadoVencidoSemResultado2 As DataTable = TabelaContas()
                ' New tables for band 2, so its subtotal does not include band 1 rows.
                Dim dtResultadoCalcVencidoSemResultado2 As DataTable = TabelaGrafico()

                ' Same construction as band 1, with the window running from 60 days ago to 31 days
                ' ago. For example, a title 45 days late falls here with Atrazo -45.
                If opt31a60.Checked = True Then '' filtra conta com vencidas de 31 a 60 dias
                    Dim filtroLinhaDeTempo As String = ""
                    Dim dVencido As Date = FormatDateTime(DateAdd("d", -60, Date.Now), DateFormat.ShortDate)
                    filtroLinhaDeTempo = "#" & dVencido.ToString("MM/dd/yyyy") & "#"

                    Dim dVencido2 As Date = FormatDateTime(DateAdd("d", -31, Date.Now), DateFormat.ShortDate)
                    Dim filtroLinhaDeTempo2 As String = ""
                    filtroLinhaDeTempo2 = "#" & dVencido2.ToString("MM/dd/yyyy") & "#"

                    Dim filtroDeVendidos As String = "DVenc >= " & filtroLinhaDeTempo & " and DVenc <= " & filtroLinhaDeTempo2

                    Dim qtdeLinhas As DataRow()
                    qtdeLinhas = dtAreceberVencido.Select(filtroDeVendidos)
                    Dim dtResultadoVencido2 As DataRow
                    Dim dtResultadoCalcVencido2 As DataRow

                    For Each row As DataRow In qtdeLinhas
                        dtResultadoVencido2 = dtResultadoVencidoSemResultado2.NewRow

                        dtResultadoVencido2("deate") = "31 a 60 dias"
                        dtResultadoVencido2("DVenc") = FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate)
                        dtResultadoVencido2("Saldo") = FormatNumber(isNumero(row("Saldo").ToString), 2)
                        dtResultadoVencido2("Cliente") = String.Concat(ZeroFill(row("CClifor").ToString, 5), "-", row("NClifor").ToString)
                        dtResultadoVencido2("Doc") = row("Doc").ToString
                        Dim result As Integer = 0
                        result = Microsoft.VisualBasic.DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        dtResultadoVencido2("Atrazo") = result

                        dtResultadoVencidoSemResultado2.Rows.Add(dtResultadoVencido2)
                    Next

                    Dim SomaVencidos As Double = FormatNumber(isNumero(dtResultadoVencidoSemResultado2.Compute("SUM(Saldo)", Nothing).ToString), 2)
                    dtResultadoCalcVencido2 = dtResultadoCalcVencidoSemResultado2.NewRow
                    dtResultadoCalcVencido2("deate") = "31 a 60 dias"
                    dtResultadoCalcVencido2("Soma") = FormatNumber(SomaVencidos, 2)
                    dtResultadoCalcVencidoSemResultado2.Rows.Add(dtResultadoCalcVencido2)
                End If
                dtResultado.Merge(dtResultadoVencidoSemResultado2)
                dtResultadoCalc.Merge(dtResultadoCalcVencidoSemResultado2)


                ''limpa a variavel
                Dim dtResultadoVencidoSemResultado3 As DataTable = TabelaContas()
                Dim dtResultadoCalcVencidoSemResultado3 As DataTable = TabelaGrafico()

                ' Window from 90 days ago to 61 days ago; the rows are built exactly as in the
                ' earlier bands.
                If opt61a90.Checked = True Then '' filtra conta com vencidas de 61 a 90 dias
                    Dim filtroLinhaDeTempo As String = ""
                    Dim dVencido As Date = FormatDateTime(DateAdd("d", -90, Date.Now), DateFormat.ShortDate)
                    filtroLinhaDeTempo = "#" & dVencido.ToString("MM/dd/yyyy") & "#"

                    Dim dVencido2 As Date = FormatDateTime(DateAdd("d", -61, Date.Now), DateFormat.ShortDate)
                    Dim filtroLinhaDeTempo2 As String = ""
                    filtroLinhaDeTempo2 = "#" & dVencido2.ToString("MM/dd/yyyy") & "#"

                    Dim filtroDeVendidos As String = "DVenc >= " & filtroLinhaDeTempo & " and DVenc <= " & filtroLinhaDeTempo2

                    Dim qtdeLinhas As DataRow()
                    qtdeLinhas = dtAreceberVencido.Select(filtroDeVendidos)
                    Dim dtResultadoVencido3 As DataRow
                    Dim dtResultadoCalcVencido3 As DataRow

                    For Each row As DataRow In qtdeLinhas
                        dtResultadoVencido3 = dtResultadoVencidoSemResultado3.NewRow

                        dtResultadoVencido3("deate") = "61 a 90 dias"
                        dtResultadoVencido3("DVenc") = FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate)
                        dtResultadoVencido3("Saldo") = FormatNumber(isNumero(row("Saldo").ToString), 2)
                        dtResultadoVencido3("Cliente") = String.Concat(ZeroFill(row("CClifor").ToString, 5), "-", row("NClifor").ToString)
                        dtResultadoVencido3("Doc") = row("Doc").ToString

                        Dim result3 As Integer = 0
                        result3 = Microsoft.VisualBasic.DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        dtResultadoVencido3("Atrazo") = result3

                        dtResultadoVencidoSemResultado3.Rows.Add(dtResultadoVencido3)
                    Next

                    Dim SomaVencidos3 As Double = FormatNumber(isNumero(dtResultadoVencidoSemResultado3.Compute("SUM(Saldo)", Nothing).ToString), 2)
                    dtResultadoCalcVencido3 = dtResultadoCalcVencidoSemResultado3.NewRow
                    dtResultadoCalcVencido3("deate") = "61 a 90 dias"
                    dtResultadoCalcVencido3("Soma") = FormatNumber(SomaVencidos3, 2)
                    dtResultadoCalcVencidoSemResultado3.Rows.Add(dtResultadoCalcVencido3)

                End If
                dtResultado.Merge(dtResultadoVencidoSemResultado3)
                dtResultadoCalc.Merge(dtResultadoCalcVencidoSemResultado3)

                ''limpa a variavel
                Dim dtResultadoVencidoSemResultado4 As DataTable = TabelaContas()
                Dim dtResultadoCalcVencidoSemResultado4 As DataTable = TabelaGrafico()

                ' Window from 120 days ago to 91 days ago.
                If opt91a120.Checked = True Then '' filtra conta com vencidas de 91 a 120 dias
                    Dim filtroLinhaDeTempo As String = ""
                    Dim dVencido As Date = FormatDateTime(DateAdd("d", -120, Date.Now), DateFormat.ShortDate)
                    filtroLinhaDeTempo = "#" & dVencido.ToString("MM/dd/yyyy") & "#"

                    Dim dVencido2 As Date = FormatDateTime(DateAdd("d", -91, Date.Now), DateFormat.ShortDate)
                    Dim filtroLinhaDeTempo2 As String = ""
                    filtroLinhaDeTempo2 = "#" & dVencido2.ToString("MM/dd/yyyy") & "#"

                    Dim filtroDeVendidos As String = "DVenc >= " & filtroLinhaDeTempo & " and DVenc <= " & filtroLinhaDeTempo2

                    Dim qtdeLinhas As DataRow()
                    qtdeLinhas = dtAreceberVencido.Select(filtroDeVendidos)
                    Dim dtResultadoVencido4 As DataRow
                    Dim dtResultadoCalcVencido4 As DataRow

                    For Each row As DataRow In qtdeLinhas
                        dtResultadoVencido4 = dtResultadoVencidoSemResultado4.NewRow

                        dtResultadoVencido4("deate") = "91 a 120 dias"
                        dtResultadoVencido4("DVenc") = FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate)
                        dtResultadoVencido4("Saldo") = FormatNumber(isNumero(row("Saldo").ToString), 2)
                        dtResultadoVencido4("Cliente") = String.Concat(ZeroFill(row("CClifor").ToString, 5), "-", row("NClifor").ToString)
                        dtResultadoVencido4("Doc") = row("Doc").ToString

                        Dim result4 As Integer = 0
                        result4 = Microsoft.VisualBasic.DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        dtResultadoVencido4("Atrazo") = result4

                        dtResultadoVencidoSemResultado4.Rows.Add(dtResultadoVencido4)
                    Next

                    Dim SomaVencidos As Double = FormatNumber(isNumero(dtResultadoVencidoSemResultado4.Compute("SUM(Saldo)", Nothing).ToString), 2)
                    dtResultadoCalcVencido4 = dtResultadoCalcVencidoSemResultado4.NewRow
                    dtResultadoCalcVencido4("deate") = "91 a 120 dias"
                    dtResultadoCalcVencido4("Soma") = FormatNumber(SomaVencidos, 2)
                    dtResultadoCalcVencidoSemResultado4.Rows.Add(dtResultadoCalcVencido4)
                End If
                dtResultado.Merge(dtResultadoVencidoSemResultado4)
                dtResultadoCalc.Merge(dtResultadoCalcVencidoSemResultado4)

                '' ''limpa a variavel
                Dim dtResultadoVencidoSemResultado5 As DataTable = TabelaContas()
                Dim dtResultadoCalcVencidoSemResultado5 As DataTable = TabelaGrafico()

                ' The last band has no lower bound: every title due on or before 121 days ago
                ' lands here, however old it is.
                If optAcimad120.Checked = True Then '' filtra conta com vencidas acima de 120 dias
                    Dim filtroMaior As String = ""
                    Dim dVencidoMaior As Date = FormatDateTime(DateAdd("d", -121, Date.Now), DateFormat.ShortDate)
                    filtroMaior = "#" & dVencidoMaior.ToString("MM/dd/yyyy") & "#"

                    ' A single upper-bound condition, unlike the two-sided ranges of the other
                    ' bands.
                    Dim filtroDeVencidosAcimadeultimo As String = "DVenc <= " & filtroMaior
                    Dim qtdeLinhas As DataRow()
                    qtdeLinhas = dtAreceberVencido.Select(filtroDeVencidosAcimadeultimo)
                    Dim dtResultadoVencidoMaior As DataRow
                    Dim dtResultadoCalcVencidoMaior As DataRow

                    For Each row As DataRow In qtdeLinhas
                        dtResultadoVencidoMaior = dtResultadoVencidoSemResultado5.NewRow

                        dtResultadoVencidoMaior("deate") = "Acima de 120 dias"
                        dtResultadoVencidoMaior("DVenc") = FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate)
                        dtResultadoVencidoMaior("Saldo") = FormatNumber(isNumero(row("Saldo").ToString), 2)
                        dtResultadoVencidoMaior("Cliente") = String.Concat(ZeroFill(row("CClifor").ToString, 5), "-", row("NClifor").ToString)
                        dtResultadoVencidoMaior("Doc") = row("Doc").ToString

                        Dim resultMaior As Integer = 0
                        resultMaior = Microsoft.VisualBasic.DateDiff("d", FormatDateTime(Date.Now, DateFormat.ShortDate), FormatDateTime(CDate(row("DVenc").ToString), DateFormat.ShortDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        dtResultadoVencidoMaior("Atrazo") = resultMaior

                        dtResultadoVencidoSemResultado5.Rows.Add(dtResultadoVencidoMaior)
                    Next

                    Dim SomaVencidos As Double = FormatNumber(isNumero(dtResultadoVencidoSemResultado5.Compute("SUM(Saldo)", Nothing).ToString), 2)
                    dtResultadoCalcVencidoMaior = dtResultadoCalcVencidoSemResultado5.NewRow
                    dtResultadoCalcVencidoMaior("deate") = "Acima de 120 dias"
                    dtResultadoCalcVencidoMaior("Soma") = FormatNumber(SomaVencidos, 2)
                    dtResultadoCalcVencidoSemResultado5.Rows.Add(dtResultadoCalcVencidoMaior)

                End If
                dtResultado.Merge(dtResultadoVencidoSemResultado5)
                dtResultadoCalc.Merge(dtResultadoCalcVencidoSemResultado5)

                ' Ver mirrors ChromeCheckbox1. The same checkbox also decides below which printer
                ' form opens, so frmPrinter always receives False and frmPrinter2 always receives
                ' True.
                Dim Ver As Boolean = False
                If ChromeCheckbox1.Checked = True Then
                    Ver = True
                Else
                    Ver = False
                End If

                Try
                    ' Repeats the emptiness check inside the inner Try, so a failure here is
                    ' titled "Erro na Consulta de Contas Gerenciais".
                    If dtAreceberVencido.Rows.Count > 0 Then
                        If Not ChromeCheckbox1.Checked = True Then
                            Dim news As New frmPrinter
                            news.executavelUninfe = executavelUninfe
                            ' Both printer forms receive the same arguments: connection and user
                            ' context, report titles, the optS choice, the detail table, the
                            ' configuration table, the five band flags, and the subtotal table.
                            news = New frmPrinter(_pathApp,
                                                  usuario, DadosEmpresaLogada,
                                               LinhaConexao, "Relatório Índice de ", " Inadimpência. ",
                                               "Relatório de Índice de Inadimplência", IIf(optS.Checked = True, True, False),
                                                "Filtros Selecionados", dtResultado, Nothing, dtConfigGeral,
                                                Ver, opt1a30.Checked, opt31a60.Checked,
                                               opt61a90.Checked, opt91a120.Checked, optAcimad120.Checked,
                                               dtResultadoCalc)
                            ' The parameter form is hidden rather than closed and leaves the
                            ' taskbar, so the printer form appears as the only window.
                            Me.ShowInTaskbar = False
                            news.Show()
                            Me.Hide()
                        Else
                            Dim neW2 As New frmPrinter2
                            neW2.executavelUninfe = executavelUninfe
                            neW2 = New frmPrinter2(_pathApp,
                                                   usuario, DadosEmpresaLogada,
                                               LinhaConexao, "Relatório Índice de ", " Inadimpência. ",
                                               "Relatório de Índice de Inadimplência", IIf(optS.Checked = True, True, False),
                                                "Filtros Selecionados", dtResultado, Nothing, dtConfigGeral,
                                                Ver, opt1a30.Checked, opt31a60.Checked,
                                               opt61a90.Checked, opt91a120.Checked, optAcimad120.Checked,
                                               dtResultadoCalc)
                            Me.ShowInTaskbar = False
                            neW2.Show()
                            Me.Hide()
                        End If
                    Else
                        Throw New Exception("Não Encontramos nenhum resultado para sua consulta.")
                    End If

                Catch ex As Exception
                    ' Reports failures from opening the printer forms or from the emptiness check
                    ' just above.
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Catch ex As Exception
                ' Reports failures from the data query and the band construction, including the
                ' empty-result exception thrown earlier.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            ' Forces a garbage collection after every run, whether it succeeded or failed.
            GC.Collect()
        End Try

    End Sub
    'Criado um tabela vazia 
    Function TabelaGrafico() As DataTable
        ' Schema of the per-band subtotal table: band label and summed balance. All band copies
        ' must match so that Merge into dtResultadoCalc lines up the columns.
        Dim dtt As New DataTable
        Try
            dtt.Columns.Add("deate", GetType(String))
            dtt.Columns.Add("Soma", GetType(Double))
            ' Rows created without a Soma value get 0 instead of DBNull.
            dtt.Columns("Soma").DefaultValue = 0
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return dtt
    End Function
    Function TabelaContas() As DataTable
        ' Schema of the detail rows. The column names must match what the printer forms read from
        ' dtResultado, and Atrazo holds the negative day count.
        Dim dtt As New DataTable
        Try
            dtt.Columns.Add("deate", GetType(String))
            dtt.Columns.Add("DVenc", GetType(Date))
            dtt.Columns.Add("Saldo", GetType(Double))
            dtt.Columns.Add("Cliente", GetType(String))
            dtt.Columns.Add("Doc", GetType(String))
            dtt.Columns.Add("Atrazo", GetType(Integer))
            ' Saldo defaults to 0 for rows where it is not assigned.
            dtt.Columns("Saldo").DefaultValue = 0
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return dtt
    End Function

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread started in Load. It only constructs a frmPrinter instance and
        ' keeps no reference to it.
        Dim formPrint As New frmPrinter
    End Sub
    Private Sub btnDesistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesistir.Click
        ' Dispose releases the form directly, without raising the FormClosing events that Close
        ' would.
        Me.Dispose()
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' A one-shot timer: it switches itself off on the first tick, so focus moves to the print
        ' button only once, after the fade-in.
        tm1.Enabled = False
        btnImprimir.Focus()
    End Sub

    Private Sub frmParametro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off the Windows Forms check that throws when a control is used from a thread other
        ' than the UI thread. It is set before the background worker starts.
        CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        ' Appends to the designer text; usuario must already be assigned, since this line sits
        ' outside any Try.
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            With My.Application.Info.Version
                ' Shows the assembly version plus the CGC and Fant fields of the logged company.
                lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - " & "CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            End With
        Catch ex As Exception
            ' Fallback when the company details cannot be read, for example when
            ' DadosEmpresaLogada is Nothing; only the version is shown.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        ' Runs synchronously during Load, so the window reaches full opacity before the focus
        ' timer starts.
        fade_in()
        ' Starts the one-shot timer that gives btnImprimir the keyboard focus.
        tm1.Enabled = True
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        ' Custom title-bar close button; Close goes through the normal form-closing path.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' The only trigger for building the report; every band option and checkbox is read at the
        ' moment of the click.
        ProcessarRelatorio()
    End Sub
End Class
