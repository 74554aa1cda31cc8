' Runs as a hidden tray monitor started with a database path and an identifier, and then works
' through three timers: one animates the tray icon, one reruns a background worker that sends a
' fixed list of Jet ALTER TABLE statements, and one starts a second worker that checks internet
' reachability. When that check succeeds and a request file holding a city and a two-letter state
' exists, the completion handler looks up a municipality id in a city-list XML feed, loads a
' weather widget into an off-screen browser, and writes a status marker or the widget address to a
' return file. While the return file exists, the reachability timer starts no new check. On close,
' the form removes its tray icon, kills processes matching the monitor name and deletes its
' per-identifier marker file.
Imports Key.BLL
Imports GENERIC.BLL
Imports StringDeConecao
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation
Imports System.Xml


Public Class frmMonitor
    ''' <summary>
    ''' Jet OLE DB connection string built in Load from the first command-line argument; it is
    ''' public so other code can read it after Load.
    ''' </summary>
    Public LinhaConexao As String
    ''' <summary>
    ''' Second command-line argument, used in the marker file name and in the tray tooltip.
    ''' </summary>
    Private cgc As String
    ''' <summary>
    ''' Marker file path set in Load; the close handlers delete it when they kill a matching
    ''' process.
    ''' </summary>
    Private nomeArquivo As String
    ''' <summary>
    ''' Request file whose text is read as a city name followed by a two-letter state; it is deleted
    ''' after a forecast attempt finishes.
    ''' </summary>
    Private nomeArquivoPrevisao As String
    ''' <summary>
    ''' Return file whose existence stops Timer2 from starting new reachability checks; it holds
    ''' either the INTERNETOK marker or the widget address.
    ''' </summary>
    Private nomeArquivoPrevisaoRet As String
    ''' <summary>
    ''' Index of the next tray icon frame, cycled from 0 to 5 by Timer3.
    ''' </summary>
    Private ico1 As Integer = 0
    ''' <summary>
    ''' Shared between bkgInternet_DoWork, which writes it on a worker thread, and
    ''' bkgInternet_RunWorkerCompleted, which reads it once the worker finishes.
    ''' </summary>
    Dim temConexaoComInternet As Boolean = False
    ''' <summary>
    ''' Records whether the last Timer1 tick found the schema worker still busy; toemUso2 does the
    ''' same for Timer2 and bkgInternet.
    ''' </summary>
    Private toemUso As Boolean
    Private toemUso2 As Boolean
    ''' <summary>
    ''' Receives the city-list XML; rows are read from its first table.
    ''' </summary>
    Dim DS As New DataSet()
    ''' <summary>
    ''' Holds the address of the XML feed last read.
    ''' </summary>
    Dim XML As String = "" 'endereco dos dados XML a serem lidos
    Dim uf As String = ""
    Dim cidade As String = ""
    ''' <summary>
    ''' Base widget address; the municipality id and fixed w, c and f parameters are appended to it.
    ''' </summary>
    Dim urlPrincipal As String = "http://www.cptec.inpe.br/widget/widget.php?p="
    ''' <summary>
    ''' Municipality id used in the widget address; it stays at 1212 until a city-list row matches
    ''' the requested state.
    ''' </summary>
    Dim idMunicipio As Integer = 1212
    ''' <summary>
    ''' Off-screen browser created with the form and reused for every widget load, so it lives on
    ''' the UI thread.
    ''' </summary>
    Dim wbprevisao As New WebBrowser()

    ''' <summary>
    ''' Validates the launch arguments, builds the connection string, writes the marker file, passes
    ''' the connection string on and works out the forecast file paths before hiding the form.
    ''' </summary>
    Private Sub frmMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.Arrow
        Dim args() As String = System.Environment.GetCommandLineArgs()
        ' args(0) is the executable path, so fewer than three entries means the database path or
        ' the identifier is missing; End stops the process at once.
        If args.Count < 3 Then
            MsgBox("Este módulo só pode ser invocado pelo MENU PRINCIPAL do Orion Software.", MsgBoxStyle.Critical, "Erro Esperado!")
            End
        End If
        Dim CONJUNTO As String
        ' For arguments {exe, C:\dados\base.mdb, 123} this yields
        ' PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=C:\dados\base.mdb and cgc = 123.
        CONJUNTO = ("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & args(1).ToString)
        cgc = args(2).ToString
        'teste para ver a conexao
        LinhaConexao = CONJUNTO
        Me.txtCaminhodados.Text = LinhaConexao

        'local do arquivo
        nomeArquivo = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\monitortxt" & cgc & ".txt"
        ' StreamWriter with only a path creates the file or overwrites it, so the marker holds one
        ' line with today's short date; for cgc 123 it is monitortxt123.txt in the upper-cased
        ' executable directory.
        Dim sw As New StreamWriter(nomeArquivo)
        sw.WriteLine(FormatDateTime(Date.Now, DateFormat.ShortDate))
        ' Disposing flushes and closes the writer, releasing the file before anything else opens
        ' it.
        sw.Dispose()
        sw = Nothing
        GC.Collect()

        Dim l As New LinhaDeConexao
        ' Hands the connection string to LinhaDeConexao before the form hides and before any timer
        ' work uses the database.
        l.ConnectionString(LinhaConexao)
        ' NotifyIcon.Text is limited to 63 characters and throws beyond that; the fixed prefix
        ' takes 16, so a cgc of more than 47 characters fails here.
        NotifyIcon1.Text = "Monitor Orion - " & cgc

        'local do arquivo
        nomeArquivoPrevisao = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\previsaotempo.txt"
        ' The request and return files sit in the executable directory with no identifier in their
        ' names, unlike the marker file.
        nomeArquivoPrevisaoRet = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper) & "\previsaotempoRet.txt"

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Shows the next of six icon frames per tick, giving the tray animation its loop.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Sequence is 0→monitor1, 1→monitor2, … 4→monitor5, 5→monitor0 and back to 0; a value
        ' outside 0–5 leaves the icon unchanged.
        If ico1 = 0 Then
            NotifyIcon1.Icon = My.Resources.monitor1
            ico1 = 1
        ElseIf ico1 = 1 Then
            NotifyIcon1.Icon = My.Resources.monitor2
            ico1 = 2
        ElseIf ico1 = 2 Then
            NotifyIcon1.Icon = My.Resources.monitor3
            ico1 = 3
        ElseIf ico1 = 3 Then
            NotifyIcon1.Icon = My.Resources.monitor4
            ico1 = 4
        ElseIf ico1 = 4 Then
            NotifyIcon1.Icon = My.Resources.monitor5
            ico1 = 5
        ElseIf ico1 = 5 Then
            NotifyIcon1.Icon = My.Resources.monitor0
            ico1 = 0
        End If
    End Sub

    ''' <summary>
    ''' Starts the schema worker when it is idle; a tick that arrives during a run is skipped, not
    ''' queued.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' RunWorkerAsync on a busy BackgroundWorker throws InvalidOperationException, so the
        ' IsBusy check keeps overlapping ticks from failing.
        If BacCriarAlterarCampos.IsBusy <> True Then
            ' Start the asynchronous operation.
            BacCriarAlterarCampos.RunWorkerAsync()

            toemUso = False
        Else
            toemUso = True
        End If
    End Sub


    ''' <summary>
    ''' Starts a reachability check only when bkgInternet is idle and no return file exists.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Within this form the return file is deleted only just before it is rewritten, so once a
        ' forecast attempt writes it, later ticks stop starting checks.
        If bkgInternet.IsBusy <> True Then

            ' verifica se existe o retorno da previsao

            If Not File.Exists(nomeArquivoPrevisaoRet) Then
                ' Start the asynchronous operation.
                bkgInternet.RunWorkerAsync()
            End If

            toemUso2 = False
        Else
            toemUso2 = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and sends a fixed sequence of ALTER TABLE statements through
    ''' AlterarTabelaBo, one per Try block. The whole sequence is sent again on every run, including
    ''' statements already applied earlier and some repeated within the same run. An exception not
    ''' matched by a block's Catch clauses ends DoWork and skips every later statement in that run.
    ''' </summary>
    Private Sub BacCriarAlterarCampos_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BacCriarAlterarCampos.DoWork
        ' Used only for the single CriarouAlterarCamposQuery call further down.
        Dim q As QueryCriarOuAltearCamposBo

#Region "ALTERAÇÕES NA ESTRUTURA DAS TABELAS"
        '------------------------------> PARA TABELAS COM 100000 registros os tempos de execucão passam de 30 minutos....esses serão executados por último
        Dim alt As New GENERIC.BLL.AlterarTabelaBo
        ' This first block catches every exception, so its statement can never stop the sequence.
        Try


            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN Suframa TEXT(10)"
            alt.AlterarTabela(sql, False, "Suframa", "CLIFOR")


        Catch ex As Exception

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        'newbo24022012 - esses campos foram retornados para o formato TEXT>ADD TEXT(255) 
        '-------------------------DATA 13062018------------------------------------------------------
        alt = New GENERIC.BLL.AlterarTabelaBo
        ' Only AlterarTabelaExceptions is caught here and there is no Finally, so alt is cleared
        ' only when that exception occurs.
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN RC1 Text(255) "
            alt.AlterarTabela(sql, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        ' VB uses the first matching Catch, so if AlterarTabelaExceptions2 derives from
        ' AlterarTabelaExceptions this order is what lets the first clause be reached; both are
        ' swallowed here.
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN NConRC1 Text(255)  "
            alt.AlterarTabela(sql, False, "NConRC1", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC2 Text(255) "
            alt.AlterarTabela(sql, False, "NConRC2", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC3 Text(255)  "
            alt.AlterarTabela(sql, False, "NConRC3", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN  NConRC4 Text(255) "
            alt.AlterarTabela(sql, False, "NConRC4", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        'newbo 16042012

#End Region
        '=========================================ABAIXO ESTÃO ESTABELECIDOS OS SCRIPTS PARA CRIAÇÃO E/OU RECRIAÇÃO DOS CAMPOS DAS TABELAS

        alt = New GENERIC.BLL.AlterarTabelaBo
        ' Only AlterarTabelaExceptions2 is caught here, while the next two blocks catch only
        ' AlterarTabelaExceptions.
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN RC2 Text(255) "
            alt.AlterarTabela(sql, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN RC3 Text(255) "
            alt.AlterarTabela(sql, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CLIFOR ALTER COLUMN RC4 Text(255) "
            alt.AlterarTabela(sql, False, "Suframa", "CLIFOR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' A single statement adds fourteen columns; the column argument CCONTA names the last
            ' of them.
            Dim sql As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "
            Dim retorno As Boolean = alt.AlterarTabela(sql, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        'newbo21042012
        '======================================================================SCRIPT PARA ALTERAÇAO DE CAMPOS EM TODAS AS VERSOES DE TABELAS
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_CHEQUE ADD COLUMN FOTO TEXT(255) "
            Dim retorno As Boolean = alt.AlterarTabela(sql, True, "FOTO", "CX_CHEQUE")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_CHEQUE ADD COLUMN DOCS_VINC TEXT(255) "
            Dim retorno As Boolean = alt.AlterarTabela(sql, True, "DOCS_VINC", "CX_CHEQUE")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' Same fourteen-column statement as above, sent again in the same run and once more
            ' near the end.
            Dim sql As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "
            alt.AlterarTabela(sql, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' Adds nine columns to PRODUTO; the column argument ORIG_MERC is the last one, and the
            ' same statement appears twice more below.
            Dim sql As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "
            alt.AlterarTabela(sql, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        '############ERRO##############################################################################ALTERAR TABELAMENTO

        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "
            alt.AlterarTabela(sql, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try




        Try
            Dim q1 As Integer = 1
            'newbo28032012 convertido devido a erro em um computador
            Try

            Catch ex As Exception
                alt = New GENERIC.BLL.AlterarTabelaBo
                Try
                    alt = New GENERIC.BLL.AlterarTabelaBo
                    Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "
                    alt.AlterarTabela(sql, False, "RETVD", "PRODUTO")
                Catch ex1 As GENERIC.BLL.AlterarTabelaExceptions2

                Finally
                    alt = Nothing
                    GC.Collect()
                End Try
            End Try

        Catch ex As Exception

        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' MEMO is the Jet long-text type, giving XMLString no 255-character limit.
            Dim sql As String = "ALTER TABLE VENDA ADD COLUMN XMLString MEMO"
            alt.AlterarTabela(sql, True, "XMLString", "VENDA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try


        'newbo28032012a convertido devido a erro em um computador
        Try
            ' This block creates alt inside the Try, with no assignment before it.
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_BANCO ADD COLUMN VENDA TEXT(15) "
            alt.AlterarTabela(sql, True, "VENDA", "CX_BANCO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try


        'newbo21052012c convertido devido a erro em um computador
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' Adds sixteen columns to ES_PRODUTO; the column argument MI is the eleventh of them,
            ' and VICMSST2 and VFRETE2 are sent again in a later block.
            Dim sql As String = "ALTER TABLE ES_PRODUTO ADD COLUMN VIPI DOUBLE,BCIPI DOUBLE, BCICMSST DOUBLE,AICMSST DOUBLE,VICMSST DOUBLE,VICMSST2 DOUBLE,VFRETE2 DOUBLE, VOUTRO DOUBLE,VFRETE DOUBLE, VSEGURO DOUBLE,MI DOUBLE, QTRIB DOUBLE, VUNTRIB DOUBLE,CSTPIS Text(2),CSTCOFINS Text(2),PRBCICMS DOUBLE "
            alt.AlterarTabela(sql, True, "MI", "ES_PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN NPROD TEXT(255) "

            alt.AlterarTabela(sql, False, "NPROD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        'newbo 06072012
        'newbo21052012c convertido devido a erro em um computador
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE ES_PRODUTO ADD COLUMN VICMSST2 DOUBLE,VFRETE2 DOUBLE  "
            alt.AlterarTabela(sql, True, "VICMSST2", "ES_PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' The column argument CTRANS matches the column named in the statement.
            Dim sql As String = "ALTER TABLE ENTRADA ALTER CTRANS Integer"

            alt.AlterarTabela(sql, False, "CTRANS", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "

            alt.AlterarTabela(sql, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        '082018
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "
            alt.AlterarTabela(sql, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN OBS MEMO "
            alt.AlterarTabela(sql, False, "MEMO", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN NPROD TEXT(255) "
            alt.AlterarTabela(sql, False, "NPROD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ALTER COLUMN RETVD text(10) "
            alt.AlterarTabela(sql, False, "RETVD", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        Try
            ' Goes through QueryCriarOuAltearCamposBo with the raw statement instead of
            ' AlterarTabelaBo; every exception is swallowed and the Boolean result is not used.
            q = New QueryCriarOuAltearCamposBo
            Dim retorno3 As Boolean = q.CriarouAlterarCamposQuery("ALTER TABLE CX_BANCO ADD COLUMN Venda Text(15)")

        Catch ex As Exception

        End Try


        Try
            ''exige que haja uma outra coluna sem estar fixada para poder gravá-la
            alt = New GENERIC.BLL.AlterarTabelaBo
            ' Four columns are added; the column argument DESPESAS is the second of them, not the
            ' last.
            Dim sql As String = "ALTER TABLE CX_RECIBO ADD COLUMN JUROS DOUBLE,DESPESAS DOUBLE, DESCONTOS DOUBLE,valor1 DOUBLE"
            alt.AlterarTabela(sql, True, "DESPESAS", "CX_RECIBO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        Try
            ''exige que haja uma outra coluna sem estar fixada para poder gravá-la
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_BANCO ADD COLUMN VENDA TEXT(15) "
            alt.AlterarTabela(sql, True, "VENDA", "CX_BANCO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        Try
            ''exige que haja uma outra coluna sem estar fixada para poder gravá-la
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE ENTRADA ALTER COLUMN OBS MEMO "
            alt.AlterarTabela(sql, True, "OBS", "ENTRADA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_CAIXA ADD COLUMN SaldoDisponivelEncerramento DOUBLE,SaldoTotalEncerramento DOUBLE, SaldoAbertura DOUBLE, Status Text(50),CUsuario INTEGER,Forma Text(20),Tipo Text(20), CDestino INTEGER,CCx INTEGER, HMOv TEXT(20), DMOv DATE,DComp DATE,DVenc DATE,CCOnta INTEGER "
            alt.AlterarTabela(sql, True, "CCONTA", "CX_CAIXA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE VENDA ADD COLUMN XMLString MEMO"
            alt.AlterarTabela(sql, True, "XMLString", "VENDA")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        alt = New GENERIC.BLL.AlterarTabelaBo
        Try
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE PRODUTO ADD COLUMN CSTFE TEXT(3),CSTPIS TEXT(3), CSTCOFINS TEXT(3),CSTIPI TEXT(3),ALIQ_ICMS_EXT DOUBLE,ALIQ_ICMS_IPI DOUBLE,BCICMS_INT DOUBLE, BCICMS_EXT DOUBLE,ORIG_MERC INTEGER "
            alt.AlterarTabela(sql, True, "ORIG_MERC", "PRODUTO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try

        Try
            ''exige que haja uma outra coluna sem estar fixada para poder gravá-la
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String = "ALTER TABLE CX_RECIBO ADD COLUMN JUROS DOUBLE,DESPESAS DOUBLE, DESCONTOS DOUBLE,valor1 DOUBLE"
            alt.AlterarTabela(sql, True, "DESPESAS", "CX_RECIBO")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
        ' Three statements share one Try, so an AlterarTabelaExceptions2 from the first skips the
        ' other two.
        Try
            ''exige que haja uma outra coluna sem estar fixada para poder gravá-la
            alt = New GENERIC.BLL.AlterarTabelaBo
            Dim sql As String
            sql = "ALTER TABLE ARECEBER ADD COLUMN AIGPM DOUBLE "
            alt.AlterarTabela(sql, True, "AIGPM", "ARECEBER")
            sql = "ALTER TABLE ARECEBER ADD COLUMN IGPM BIT "
            alt.AlterarTabela(sql, True, "IGPM", "ARECEBER")
            sql = "ALTER TABLE APAGAR ALTER COLUMN DOC TEXT(20) "
            alt.AlterarTabela(sql, False, "DOC", "APAGAR")
        Catch ex As GENERIC.BLL.AlterarTabelaExceptions2

        Finally
            alt = Nothing
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Clears the tray icon and terminates every process whose window title or process name
    ''' contains View.Monitor, deleting the marker file for each match.
    ''' </summary>
    Private Sub frmMonitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            NotifyIcon1.Visible = False
            NotifyIcon1.Dispose()
            ' Refreshing the tray before the loop clears the icon even if a Kill below ends this
            ' process, since a match can be the running process itself.
            RefreshTray.RefreshTrayArea()
            ' A match on both tests gets CloseMainWindow and Kill twice; any exception, such as a
            ' denied process property read, leaves the loop without checking the remaining
            ' processes.
            For Each proce As Process In System.Diagnostics.Process.GetProcesses()
                If proce.MainWindowTitle.ToString.Contains("View.Monitor") Then
                    proce.CloseMainWindow()
                    proce.Kill()
                    ' The marker path belongs to this instance, so every match deletes the same
                    ' file.
                    If System.IO.File.Exists(nomeArquivo) = True Then
                        System.IO.File.Delete(nomeArquivo)
                    End If
                End If

                If proce.ProcessName.ToString.Contains("View.Monitor") Then
                    proce.CloseMainWindow()
                    proce.Kill()
                    If System.IO.File.Exists(nomeArquivo) = True Then
                        System.IO.File.Delete(nomeArquivo)
                    End If

                End If

            Next

        Catch ex As Exception
        Finally
            ' Runs even after an exception in the loop, so the tray is refreshed on both paths.
            RefreshTray.RefreshTrayArea()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Same body as the closing handler; it runs after FormClosing, so the icon and process
    ''' handling run a second time.
    ''' </summary>
    Private Sub frmMonitor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            NotifyIcon1.Visible = False
            NotifyIcon1.Dispose()
            RefreshTray.RefreshTrayArea()
            For Each proce As Process In System.Diagnostics.Process.GetProcesses()
                If proce.MainWindowTitle.ToString.Contains("View.Monitor") Then
                    proce.CloseMainWindow()
                    proce.Kill()
                    If System.IO.File.Exists(nomeArquivo) = True Then
                        System.IO.File.Delete(nomeArquivo)
                    End If

                End If

                If proce.ProcessName.ToString.Contains("View.Monitor") Then
                    proce.CloseMainWindow()
                    proce.Kill()
                    If System.IO.File.Exists(nomeArquivo) = True Then
                        System.IO.File.Delete(nomeArquivo)
                    End If

                End If

            Next

        Catch ex As Exception
        Finally
            RefreshTray.RefreshTrayArea()
            GC.Collect()
        End Try

    End Sub



    ''' <summary>
    ''' Tries four reachability checks in turn and stops at the first success, storing the outcome
    ''' in temConexaoComInternet and returning that field.
    ''' </summary>
    Public Function Verificar_conexion_a_internet_Ping_2(ByVal site As String) As Boolean
        Try

            ' Ping.Send with a timeout of 2 is in milliseconds, so the first two probes succeed
            ' only when an echo reply arrives within 2 ms.
            Dim pinger As New Ping()

            'Se puede añadir mas parámetros al ping.send si se desea… 
            'timeout, buffer, etc.

            Dim reply As PingReply = pinger.Send(site, 2)

            If site.Trim = "" Then
                site = "www.g1.globo.com"
            End If

            ' Any status other than Success, including TimedOut, leaves the field unchanged and
            ' moves on to the next probe.
            If reply.Status = IPStatus.Success Then

                temConexaoComInternet = True
            End If

            ' Second probe uses a fixed host with the same 2 ms timeout.
            If temConexaoComInternet = False Then
                reply = pinger.Send("www.google.com.br", 2)
                If reply.Status = IPStatus.Success Then
                    temConexaoComInternet = True
                End If


                If temConexaoComInternet = False Then
                    ' Third probe uses My.Computer.Network.Ping with its default timeout, which is
                    ' longer than 2 ms.
                    If Verificar_conexion_a_internet_Ping("www.terra.com.br") Then
                        temConexaoComInternet = True
                    End If

                    If temConexaoComInternet = False Then
                        ' Last probe is an HTTP request with a 20-second limit, so a fully
                        ' unreachable network can hold the worker for about 20 seconds here.
                        If Verificar_conexion_a_internet("http://www.uol.com.br/") Then
                            temConexaoComInternet = True
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
            ' Any exception, such as a PingException for an unresolvable host name, skips the
            ' remaining probes and yields False.
            temConexaoComInternet = False

        End Try

        Return temConexaoComInternet
    End Function


    ''' <summary>
    ''' Pings one host with My.Computer.Network.Ping, turning any exception into False.
    ''' </summary>
    Public Function Verificar_conexion_a_internet_Ping(ByVal site As String) As Boolean
        Dim blnretorno As Boolean = False
        Try

            If site.Trim = "" Then
                site = "www.g1.globo.com"
            End If
            ' A Nothing site fails on Trim above and an unavailable network throws; the Catch
            ' below turns both into False.
            If My.Computer.Network.Ping(site) Then
                blnretorno = True
            End If

        Catch ex As Exception
            blnretorno = False

        End Try

        Return blnretorno
    End Function
    ''' <summary>
    ''' Reports True when an HTTP request to the address gets any response within 20 seconds.
    ''' </summary>
    Public Function Verificar_conexion_a_internet(ByVal site As String) As Boolean

        If site.Trim = "" Then
            site = "http://www.google.com.br/"
        End If
        ' The default and Uri construction run outside the Try, so site must not be Nothing and
        ' must be an absolute address, or the exception reaches the caller.
        Dim direccionurl As Uri = New Uri(site) 'direccion que deseas conocer su estado
        Dim peticion As Net.WebRequest = Net.WebRequest.Create(direccionurl) 'peticion 
        ' Timeout is in milliseconds: 20000 is 20 seconds.
        peticion.Timeout = 20000  ''espera maxima 20 segundos

        Try
            'Crea la respuesta del servidor:
            Dim respuesta As Net.WebResponse = peticion.GetResponse()
            ' Closing the response frees its connection; for HTTP, GetResponse throws WebException
            ' on error status codes, so a 404 counts as False.
            respuesta.Close()
            peticion = Nothing
            Return True
        Catch
            peticion = Nothing
            ' Timeouts, DNS failures and error statuses all end here as False.
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Runs the slow probe chain on a worker thread so the UI thread and tray animation keep
    ''' running.
    ''' </summary>
    Private Sub bkgInternet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bkgInternet.DoWork


        temConexaoComInternet = Verificar_conexion_a_internet_Ping_2("www.g1.globo.com")

    End Sub

    ''' <summary>
    ''' Runs after DoWork returns, on the thread that started the worker, which is the UI thread
    ''' from the Timer2 tick, so the WebBrowser can be used here. When reachability was found and a
    ''' request file exists, it resolves the municipality id, writes the return file and deletes the
    ''' request file. Otherwise nothing is written, so a later tick retries.
    ''' </summary>
    Private Sub bkgInternet_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkgInternet.RunWorkerCompleted
        If temConexaoComInternet = True Then

            ' pega a previsao do tempo no servidor do CPTEC

            If File.Exists(nomeArquivoPrevisao) = True Then


                ' Removes line breaks so a request written as city and state on separate lines
                ' reads as one string.
                Dim content As String = File.ReadAllText(nomeArquivoPrevisao).Replace(vbCr, "").Replace(vbLf, "").Replace(vbCrLf, "")
                ' The last two characters are the state and the rest is the city: CampinasSP gives
                ' state SP and city Campinas.
                Dim state As String = Strings.Right(content, 2)
                Dim city As String = content.Replace(state, "")

                ' The city name goes into the feed query unencoded.
                Dim Xmlurl As String = "http://servicos.cptec.inpe.br/XML/listaCidades?city=" & city
                XML = Xmlurl
                Dim settings As New XmlReaderSettings()
                ' Ignoring DTDs lets the reader parse a feed that carries a DOCTYPE, which the
                ' default setting rejects.
                settings.DtdProcessing = DtdProcessing.Ignore
                Using leitor As XmlReader = XmlReader.Create(XML, settings)
                    DS.ReadXml(leitor)
                End Using
                ''primeira 
                For cont As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    ' Scans rows in order and keeps the first whose uf equals the state; with no
                    ' match, idMunicipio keeps its earlier value, 1212 on a first run.
                    Dim strUF As String = DS.Tables(0).Rows(cont)("uf").ToString
                    If (strUF.Trim = state.Trim) Then
                        ' CInt throws if the id field is not numeric; nothing in this handler
                        ' catches it.
                        idMunicipio = CInt(DS.Tables(0).Rows(cont)("id").ToString)
                        Exit For
                    End If
                Next

                ''segunda
                Dim arquivo As StreamWriter

                '' monta o retorno e grava no arquivo pra glocal dados

                If File.Exists(nomeArquivoPrevisaoRet) = True Then
                    ' Deleting first and then writing INTERNETOK makes the return file exist
                    ' before navigation.
                    File.Delete(nomeArquivoPrevisaoRet)
                End If
                arquivo = New StreamWriter(nomeArquivoPrevisaoRet)
                arquivo.WriteLine("INTERNETOK")
                arquivo.Dispose()
                arquivo = Nothing
                GC.Collect()

                ' For id 244 the address ends in 244&w=h&c=748ccc&f=ffffff.
                wbprevisao.Navigate(urlPrincipal & idMunicipio & "&w=h&c=748ccc&f=ffffff")

                ' Reads the text the browser holds at this moment; a 404 or 403 span leaves just
                ' INTERNETOK in the return file, otherwise the widget address replaces it.
                If wbprevisao.DocumentText.ToString.Contains("<span>404</span>") OrElse wbprevisao.DocumentText.ToString.Contains("<span>403</span>") Then
                    Dim arquivo3 As StreamWriter
                    arquivo3 = New StreamWriter(nomeArquivoPrevisaoRet)
                    arquivo3.WriteLine("INTERNETOK")
                    arquivo3.Dispose()
                    arquivo3 = Nothing
                    GC.Collect()
                Else


                    Dim arquivo2 As StreamWriter
                    arquivo2 = New StreamWriter(nomeArquivoPrevisaoRet)
                    ' StreamWriter overwrites the file, so the return file ends with exactly one
                    ' line: the widget address.
                    arquivo2.WriteLine(urlPrincipal & idMunicipio & "&w=h&c=748ccc&f=ffffff")
                    arquivo2.Dispose()
                    arquivo2 = Nothing
                    GC.Collect()

                End If

                ' Removing the request file keeps the same city from being looked up again on the
                ' next successful check.
                If File.Exists(nomeArquivoPrevisao) = True Then
                    File.Delete(nomeArquivoPrevisao)
                End If

            End If

        End If

    End Sub

End Class
