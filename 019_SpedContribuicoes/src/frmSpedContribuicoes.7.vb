' Builds a PIS/COFINS contributions text file from one or more Access databases, and lets the user
' pick the database and the reporting period. The user first picks a database, which fills
' txtBanco, sets LinhaConexao and loads DadosEmpresaLogada, or these come from the command line at
' load. btnTransportador_Click then builds the output path and calls GerarArquivo. GerarArquivo
' fills the SPED object one block at a time (0, A, C, M). For blocks 0, A and C it loops over
' listaEmpresasEFD and repoints the shared connection and DadosEmpresaLogada at each database in
' turn, so those form-level fields end pointing at the last database in the list. The library's
' Progresso event feeds SpedProgresso, which shows a running record count.
Imports System.Linq.Expressions
Imports System.IO
Imports Key.EmpresaBLL
Imports Key.Entidades
Imports SpedPisCofins
Imports StringDeConecao
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form





    'Required by the Windows Form Designer

    Private WithEvents lblVersao As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the path of the database picked in btnBuscarFoto_Click, stored in upper case;
    ''' GerarArquivo treats blank or whitespace-only text as having no database connected.
    ''' </summary>
    Public WithEvents txtBanco As Solar.Core.SolarTextBox_
    ''' <summary>
    ''' Target of the tooltip that btnTransportador_Click fills with the count and total of C100
    ''' records after a generation run.
    ''' </summary>
    Private WithEvents picInfoCoi As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Builds every block in a fixed order (0, A, C, M) and then calls GeraArquivo; each stage
    ''' reloads the helper data sets it needs before calling the builder for that record type. Any
    ''' exception anywhere in the run is shown in a modal with its message, and the rest of the
    ''' generation stops at that point.
    ''' </summary>
    Public Sub GerarArquivo()

        ' Guards against generating without a database: CarregaCOIS, CarregaPessoas and the record
        ' builders all read through the shared connection.
        If txtBanco.Text.Trim() = "" Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Precisamos que esteja conectado em algum banco de dados para prosseguir.", Solar.Core.MetroMessageBox.enOpCaixaDial.CxDialOkOpcaoSim, Solar.Core.MetroMessageBox.enTipoModal.Erro)
            frmModalGlobal.ShowDialog()

        Else

            Dim flinha As String = ""
            Dim fcontrole As String = "DEmis"

            ' These loads run against the database connected when generation starts, and they run
            ' before any per-company loop changes the connection.
            CarregaCOIS()

            CarregaPessoas()


            Pb.Value = 0

            ' Any file left from an earlier run at the same path is removed, so the new output
            ' starts from an empty file.
            If File.Exists(txtEFD.Text) Then

                File.Delete(txtEFD.Text)

            End If

            Try


                SPED = New SpedPisCofins.EFD(txtEFD.Text)

                ' The library raises Progresso with per-block line counts while it works, and
                ' SpedProgresso turns them into the total shown on screen.
                AddHandler SPED.Progresso, AddressOf SpedProgresso

                With SPED

                    With .BLC_0

                        Pb.Minimum = 0
                        ' Starting at 7 with a step of 7, the next PerformStep gives 14; each
                        ' later stage calls PerformStep twice, so the value is meant to reach 28
                        ' after 0000, 42 after 0100 and the 48 maximum after 0110. The finish sets
                        ' Maximum and Value to 100 outright.
                        Pb.Value = 7
                        Pb.Step = 7
                        Pb.Maximum = 48


                        Pb.DisplayFormat = "Iniciando Processo !!!"

                        Me.Pb.Refresh()

                        Pb.PerformStep()


                        'These records are Obrigatory 
                        ' REG 0000, REG 0100 , REG 0110 e REG 9999


                        With .REG_0000
                            ' The layout version depends only on the start year: a start year of
                            ' 2018 gives "004", and 2019 or later gives "005".
                            .COD_VER = If(Year(dtInicio.Value) < 2019, "004", "005")
                            .TIPO_ESCRIT = SpedPisCofins.T_TIPO_ESCRIT.Original
                            .NUM_REC_ANTERIOR = ""
                            ' Passing through FormatDateTime and CDate drops the time of day; the
                            ' start is also moved to the first day of its month, so any day picked
                            ' in a month gives that month's day 1.
                            .DT_INI = CDate(FormatDateTime(PrimeiroDiaMes(dtInicio.Value), vbShortDate))
                            .DT_FIN = CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate))

                            'Enterprise Name
                            .NOME = ExtencaoSolar.Left(DadosEmpresaLogada.NEmpr.Trim().ToString(), 60)

                            'Brazilian Tax Payer ID
                            .CNPJ = PegaNUmerodeumaString(DadosEmpresaLogada.CGC.Trim())

                            'Federal Units
                            .UF = DadosEmpresaLogada.UF.Trim()

                            'City Code
                            .COD_MUN = CLng(DadosEmpresaLogada.CCid.Trim())

                            .SUFRAMA = ""

                            .IND_NAT_PJ = SpedPisCofins.T_IND_NAT_PJ.EmpresaGeral

                            .IND_ATIV = T_IND_ATIV.Comercio

                        End With


                        'Tip:   Deve conter os dados cadastrais da Empresa


                        Pb.DisplayFormat = "Registro 0000 !!!"

                        Pb.PerformStep()
                        Me.Pb.Refresh()
                        Pb.PerformStep()

                        ' The contact record comes from the dvPessoas row whose CCLIFOR equals
                        ' codigoContador; if no row matches, the 0100 data stays unfilled. Text
                        ' fields are cut to 60 characters, and CNPJ, CEP, phone and city code keep
                        ' only their digits.
                        With .REG_0100
                            Dim co As New REGISTRO_0100
                            Dim reg_0100 As REGISTRO_0100 = co

                            filtroOut = "CCLIFOR = " & codigoContador
                            dvPessoas.RowFilter = filtroOut

                            If dvPessoas.Count > 0 Then

                                With reg_0100
                                    ' Only the first matching row is read, so a duplicated contact
                                    ' code uses whichever row the view puts first.
                                    .NOME = LTrim(RTrim(ExtencaoSolar.Left(dvPessoas(0).Row("NCLifor").ToString(), 60)))
                                    .CPF = LTrim(RTrim(CPF_Contador.Trim()))
                                    .CRC = LTrim(RTrim(crccontador))
                                    .CNPJ = LTrim(RTrim(PegaNUmerodeumaString(dvPessoas(0).Row("CGC").ToString())))
                                    .CEP = LTrim(RTrim(PegaNUmerodeumaString(dvPessoas(0).Row("CEP").ToString())))
                                    .ENDE = LTrim(RTrim(ExtencaoSolar.Left(dvPessoas(0).Row("End").ToString().Trim(), 60)))
                                    .NUM = ""
                                    .COMPL = ""
                                    .BAIRRO = LTrim(RTrim(ExtencaoSolar.Left(dvPessoas(0).Row("Bair").ToString().Trim(), 60)))
                                    .FONE = LTrim(RTrim(PegaNUmerodeumaString(dvPessoas(0).Row("Fone1").ToString().Trim())))
                                    .FAX = "0000000000"
                                    .EMAIL = LTrim(RTrim(emailContador.Trim()))
                                    .COD_MUN = LTrim(RTrim(PegaNUmerodeumaString(dvPessoas(0).Row("NCID").ToString().Trim())))
                                End With

                            End If

                        End With


                        'Tip:   Informe os dados da Empresa-Contabilista
                        'Den:   Informe os dados do Contador, Empresa-Contábil, a qual vai representá-lo.


                        Pb.DisplayFormat = "Registro 0100 !!!"
                        Pb.PerformStep()

                        Me.Pb.Refresh()
                        Pb.PerformStep()
                        ' The accountant filter is cleared here so that later code reading
                        ' dvPessoas sees all rows again.
                        dvPessoas.RowFilter = ""

                        With .REG_0110
                            ' The incidence regime and the cumulative-regime indicator are fixed
                            ' values and do not come from the database.
                            .COD_INC_TRIB = SpedPisCofins.T_COD_INC_TRIB.Tributar_pela_Opção_não_Cumulativo
                            .IND_REG_CUM = SpedPisCofins.T_IND_REG_CUM.Atividades_Diversificadas_Escrituração_Da_Atividade_De_Maior_Receita_Para_O_Lalu

                            If Not .COD_INC_TRIB = SpedPisCofins.T_COD_INC_TRIB.Tributar_pela_Opção_não_Cumulativo Then
                                With .REG_0111

                                End With
                            End If

                        End With


                        Pb.DisplayFormat = "Registro 0110 !!!"
                        Pb.PerformStep()
                        Me.Pb.Refresh()
                        Pb.PerformStep()


                        Dim x As Int32

                        ' Each pass repoints the shared connection at one database from
                        ' listaEmpresasEFD and reloads the company data, people, outputs and
                        ' purchases from it. The builder then reads these through shared state, so
                        ' the reload must come before the F_REGISTRO_0140 call.
                        For x = 0 To listaEmpresasEFD.Count - 1

                            LinhaConexao = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + listaEmpresasEFD(x).ToString().Trim()

                            LinhaDeConexao.ConnectionString(LinhaConexao)


                            DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                            ObterDadosEmpresaLogada = New ObtemDadosEmpresaLogadaBo
                            DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")

                            CarregaPessoas()

                            CarregaSaidas(False)

                            CarregaSaidasServicos(False)

                            CarregaProdutosCompras(False)

                            'SPED REG0140.
                            'tip: Informe o filial e sua razão-social.
                            Dim L As New List(Of SpedPisCofins.REGISTRO_0140)
                            ' F_REGISTRO_0140 receives the list index rather than the company
                            ' data, so it works out which entry it is describing from x.
                            L = Me.F_REGISTRO_0140(x)
                            For Each line As SpedPisCofins.REGISTRO_0140 In L
                                .REG_0140.Add(line)
                            Next

                            '#406 - REgistro 0500 - Informe o planoa de c/c utilizado nas empresas do grupo.
                            If x = listaEmpresasEFD.Count - 1 Then
                                Dim L2 As New List(Of SpedPisCofins.REGISTRO_0500)
                                L2 = F_REGISTRO_0500()

                                For Each line As SpedPisCofins.REGISTRO_0500 In L2
                                    .REG_0500.Add(line)
                                Next

                            End If

                        Next


                    End With

                    Pb.DisplayFormat = "Registro 0140 e Outros !!!"
                    Pb.PerformStep()
                    Me.Pb.Refresh()
                    Pb.PerformStep()

                    'Tip: força limpar os registros do dtsaida.
                    dtSaidas = New DataTable
                    dtSaidas.Clear()


                    With .BLC_A

                        Dim x As Int32

                        ' Block A reloads people, service outputs and purchases for each database
                        ' but not the goods outputs. The A010 builder receives the trimmed CGC as
                        ' stored, without the digit-only filtering that block C applies.
                        For x = 0 To listaEmpresasEFD.Count - 1

                            LinhaConexao = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + listaEmpresasEFD(x).ToString().Trim()
                            LinhaDeConexao.ConnectionString(LinhaConexao)


                            DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                            ObterDadosEmpresaLogada = New ObtemDadosEmpresaLogadaBo
                            DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")

                            CarregaPessoas()

                            CarregaSaidasServicos(False)

                            CarregaProdutosCompras(False)



                            '#431[(RE-Implementação) Atualizar Validação do Arquivo EFD Contribuições.]

                            Dim registroA010 As New List(Of SpedPisCofins.REGISTRO_A010)
                            registroA010 = Me.F_REGISTRO_A010(DadosEmpresaLogada.CGC.Trim())

                            For Each line As SpedPisCofins.REGISTRO_A010 In registroA010
                                .REG_A010.Add(line)
                            Next

                        Next


                    End With


                    Pb.DisplayFormat = "Registro A !!!"
                    Pb.PerformStep()
                    Me.Pb.Refresh()
                    Pb.PerformStep()

                    With .BLC_C
                        Dim x As Int32

                        ' Block C reloads goods outputs instead of service outputs. The C010
                        ' builder receives only the digits of each company's CGC.
                        For x = 0 To listaEmpresasEFD.Count - 1

                            LinhaConexao = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + listaEmpresasEFD(x).ToString().Trim()
                            LinhaDeConexao.ConnectionString(LinhaConexao)


                            DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                            ObterDadosEmpresaLogada = New ObtemDadosEmpresaLogadaBo
                            DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")

                            CarregaPessoas()

                            CarregaSaidas(False)

                            CarregaProdutosCompras(False)

                            Dim registroc010_c As New List(Of SpedPisCofins.REGISTRO_C010)
                            registroc010_c = Me.F_REGISTRO_C010_C(PegaNUmerodeumaString(DadosEmpresaLogada.CGC.Trim()))

                            For Each line As SpedPisCofins.REGISTRO_C010 In registroc010_c
                                .REG_C010.Add(line)
                            Next

                        Next

                    End With


                    Pb.DisplayFormat = "Registro C100 e Outros !!!"
                    Pb.PerformStep()
                    Me.Pb.Refresh()
                    Pb.PerformStep()

                    ' M200 is always built. M400 is built only when somaNaotributado is positive
                    ' at the point the M block starts.
                    With .BLC_M
                        Dim registrom200 As New List(Of SpedPisCofins.REGISTRO_M200)
                        registrom200 = Me.F_REGISTRO_M200_M()

                        For Each line As SpedPisCofins.REGISTRO_M200 In registrom200
                            .REG_M200.Add(line)
                        Next

                        Pb.DisplayFormat = "Registro M e Outros !!!"
                        Pb.PerformStep()
                        Me.Pb.Refresh()
                        Pb.PerformStep()


                        ' The amount is copied here, before M400 and M600 run, and the M800 test
                        ' further down reads this copy rather than somaNaotributado.
                        dblDescontoBaseCalculo = somaNaotributado


                        If somaNaotributado > 0 Then

                            'add to register M400
                            Dim registrom400 As New List(Of SpedPisCofins.REGISTRO_M400)
                            registrom400 = Me.F_REGISTRO_M400_M()

                            For Each line As SpedPisCofins.REGISTRO_M400 In registrom400
                                .REG_M400.Add(line)
                            Next

                        End If

                        Dim registrom600 As New List(Of SpedPisCofins.REGISTRO_M600)

                        registrom600 = F_REGISTRO_M600_M()

                        For Each line As SpedPisCofins.REGISTRO_M600 In registrom600
                            .REG_M600.Add(line)
                        Next

                        'And register M800.
                        If dblDescontoBaseCalculo > 0 Then

                            Dim registrom800 As New List(Of SpedPisCofins.REGISTRO_M800)
                            registrom800 = Me.F_REGISTRO_M800_M()

                            For Each line As SpedPisCofins.REGISTRO_M800 In registrom800
                                .REG_M800.Add(line)
                            Next

                        End If

                    End With

                    ' The output path is set again from the text box, trimmed, just before
                    ' writing, so the file lands at the path shown on the form.
                    .ArquivoTXT = Trim(txtEFD.Text)
                    .GeraArquivo()


                    Pb.Maximum = 100
                    Pb.Value = 100
                    Pb.DisplayFormat = "Arquivo Gerado agora você precisa passar ele pelo VALIDADOR do PVA."

                End With

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.enOpCaixaDial.CxDialOkOpcaoSim, Solar.Core.MetroMessageBox.enTipoModal.Erro)
                frmModalGlobal.ShowDialog()

            End Try

        End If

    End Sub

    Protected Sub SpedProgresso(ByVal QTD_LIN_0 As Integer, ByVal QTD_LIN_1 As Integer, ByVal QTD_LIN_9 As Integer, ByVal QTD_LIN_A As Integer, ByVal QTD_LIN_C As Integer, ByVal QTD_LIN_D As Integer, ByVal QTD_LIN_F As Integer, ByVal QTD_LIN_M As Integer)

        ' The ampersand has lower precedence than plus, so the eight counts are added first and
        ' the sum is then appended: counts of 12 for block 0, 40 for C and 8 for M, with the rest
        ' 0, show "Total de Registros: 60".
        Label4.Text = "Total de Registros: " & QTD_LIN_0 + QTD_LIN_1 + QTD_LIN_9 + QTD_LIN_A + QTD_LIN_C + QTD_LIN_D + QTD_LIN_F + QTD_LIN_M

    End Sub

    ''' <summary>
    ''' Runs only once, because it disables its own timer straight away. It sets the default period
    ''' to the current month, first day to last day, after Load has finished, since Load is what
    ''' enables the timer.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dtInicio.Focus()
        dtInicio.Value = CDate(FormatDateTime(PrimeiroDiaMes(DateTime.Now), vbShortDate))
        dtFim.Value = CDate(FormatDateTime(UltimoDiaMes(DateTime.Now), vbShortDate))

    End Sub


    Private Sub FrmSpedContribuicoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Me.usuario = New Loguin.Entidades.Key_Usuario
            ' Turning this off stops WinForms from throwing when another thread touches the form's
            ' controls, such as when the library's Progresso event updates Label4.
            Control.CheckForIllegalCrossThreadCalls = False
            Me.Cursor = Cursors.Arrow

            Dim param() As String

            'define parametro por Command Line.
            param = System.Environment.GetCommandLineArgs()

            Dim port1 As String = ""

            If param.Count > 1 Then

                port1 = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + param(1).ToString()

                'Testa contra arquivo MDB
                If Not File.Exists(param(1).ToString()) Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Base de dados selecionada NÃO ENCONTRADA.", Solar.Core.MetroMessageBox.enOpCaixaDial.CxDialOkOpcaoSim, Solar.Core.MetroMessageBox.enTipoModal.Erro)
                    frmModalGlobal.ShowDialog()
                End If

                MsgBox(port1)

                Me.cgc = param(2).ToString()
                Me._cusuario = CInt(param(3).ToString())

                LinhaConexao = port1

                LinhaDeConexao.ConnectionString(LinhaConexao)

                DadosEmpresaLogada = New Key.Entidades.Key_Empresa()
                ObterDadosEmpresaLogada = New ObtemDadosEmpresaLogadaBo
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")

                Me.usuario.CUsuario = _cusuario

                Me._InformacoesUsuario = New Loguin.BLL.InformacoesUsuarioLogadoBo
                Me._loguinBo = New Loguin.BLL.LoguinBO
                ' If the user lookup fails, the error is ignored and usuario keeps the instance
                ' created at the top of Load. The Finally block releases both business objects on
                ' either path.
                Try

                    informacoesUsuario = Me._InformacoesUsuario.ObterInformacoesUsuarioLogado(Me.usuario.CUsuario)
                    usuario = Me._loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows(0).Item("NUsuario").ToString().Trim(), "", 0)

                Catch ex As Exception

                Finally
                    Me._loguinBo = Nothing
                    Me._InformacoesUsuario = Nothing
                    System.GC.Collect()

                End Try

                executavelUninfe = "C:\Unimake\UniNFe\uninfe.exe"

                DadosConfiguracaoEmpresa()


            End If


            fade_in()

            ' Runs whether or not there were command-line arguments, so the user name shown comes
            ' either from the lookup or from the fresh usuario object.
            lblUsuario.Text &= usuario.NUsuario.ToString

            With My.Application.Info.Version
                lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            End With

        Catch ex As Exception


        End Try


        ' Sits outside the Try, so the default dates are set even if part of the load failed.
        tm1.Enabled = True

    End Sub


    Private Sub btnBuscarFoto_Click(sender As Object, e As EventArgs) Handles btnBuscarFoto.Click

        ''BUSCANDO EMPRESA QUE ESTÁ CONECTADA.
        If Not DadosEmpresaLogada Is Nothing Then
            ' Clearing the company here means the following test always passes, so every click
            ' opens the picker again.
            DadosEmpresaLogada = Nothing
        End If

        If DadosEmpresaLogada Is Nothing Then

            Dim ofd As New OpenFileDialog()
            ofd.Title = "Selecione uma Base de Dados."
            ofd.InitialDirectory = "C:\Solar\Dados"
            ofd.Filter = "Arquivos MDB (MDB) (*.mdb)|*.mdb"
            ofd.FilterIndex = 2
            ofd.RestoreDirectory = True

            ' On cancel the company stays cleared, which makes btnTransportador_Click show its
            ' "pick a company" message.
            If ofd.ShowDialog() <> DialogResult.Cancel Then

                Dim arquivo As String = PegarArquivodeumCaminho_FILE(ofd.FileName.ToString())

                txtBanco.Text = ofd.FileName.ToString().ToUpper()

                Dim port1 As String = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" + txtBanco.Text


                ' A database chosen by hand always logs in as user code 1; the name lookup below
                ' reads the first row returned for that code.
                Me._cusuario = 1

                LinhaConexao = port1

                LinhaDeConexao.ConnectionString(LinhaConexao)

                usuario.CUsuario = _cusuario

                Me._InformacoesUsuario = New Loguin.BLL.InformacoesUsuarioLogadoBo
                Me._loguinBo = New Loguin.BLL.LoguinBO
                Try

                    informacoesUsuario = Me._InformacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)
                    usuario = Me._loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows(0).Item("NUsuario").ToString().Trim(), "", 0)

                Catch ex As Exception

                Finally
                    Me._loguinBo = Nothing
                    Me._InformacoesUsuario = Nothing
                    System.GC.Collect()

                End Try

                executavelUninfe = "C:\Unimake\UniNFe\uninfe.exe"

                ' The company is loaded only after LinhaConexao has been repointed, so
                ' DadosEmpresaLogada describes the newly chosen database.
                DadosEmpresaLogada = New Key_Empresa()
                ObterDadosEmpresaLogada = New ObtemDadosEmpresaLogadaBo
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")


                DadosConfiguracaoEmpresa()

            End If

        End If

    End Sub

    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        ' Enter moves focus to the end date and sets it to the last day of the start date's month.
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
            dtFim.Value = CDate(FormatDateTime(UltimoDiaMes(dtInicio.Value), vbShortDate))
        End If

    End Sub

    ''' <summary>
    ''' Any change to the start date moves the end date to the last day of the same month, so a
    ''' hand-edited end date is replaced.
    ''' </summary>
    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged
        Dim dia As DateTime = CDate(FormatDateTime(dtInicio.Value, vbShortDate))
        Dim mes As String = ""
        mes = Format(dia, "MM")
        Dim ano As String = ""
        ano = Format(dia, "yyyy")
        dtFim.Value = CDate(FormatDateTime(UltimoDiaMes(dtInicio.Value), vbShortDate))


    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Dim dia As DateTime = CDate(FormatDateTime(dtInicio.Value, vbShortDate))
        Dim mes As String = ""
        mes = Format(dia, "MM")
        Dim ano As String = ""
        ano = Format(dia, "yyyy")


    End Sub

    ''' <summary>
    ''' End stops the whole application at once; no FormClosing handlers run.
    ''' </summary>
    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click
        End
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        End
    End Sub

    ''' <summary>
    ''' Only minimises the window; the form keeps its state.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click

        Try
            ' Opens the generated file with the program the shell associates with it; if the file
            ' is missing or cannot be opened, nothing is shown.
            System.Diagnostics.Process.Start(txtEFD.Text.Trim())
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnTransportador_Click(sender As Object, e As EventArgs) Handles btnTransportador.Click

        ' The C100 counters are reset before each run; they are read after GerarArquivo returns to
        ' build the tooltip.
        somaValorC100 = 0
        contaC100 = 0

        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim().ToUpper())

        ' The output folder is the program's folder in upper case with "DEBUG" replaced by "EFD",
        ' so ...\BIN\DEBUG becomes ...\BIN\EFD. A path without DEBUG leaves the file in the
        ' program's own folder.
        caminhoEFD = path.ToUpper().Replace("DEBUG", "EFD")

        If Not System.IO.Directory.Exists(caminhoEFD) Then
            System.IO.Directory.CreateDirectory(caminhoEFD)
        End If

        Dim dia As DateTime = CDate(FormatDateTime(dtInicio.Value, vbShortDate))
        Dim mes As String = Month(dia)
        ' The file-name period is ZeroFill applied to the month, followed by the four-digit year
        ' of the start date; month 3 gives a two-character month part followed by the year.
        mes = ZeroFill(mes, 2) & Year(dtInicio.Value)

        Try

            ' If no company is loaded, reading DadosEmpresaLogada.CGC throws. The Catch then asks
            ' for a company and returns before caminhoEFD is changed or anything is generated.
            caminhoEFD &= "\CONTRIBUICOES_" & mes & "_" & DadosEmpresaLogada.CGC & ".txt"

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Você precisa escolher uma empresa antes de prosseguir.", Solar.Core.MetroMessageBox.enOpCaixaDial.CxDialOkOpcaoSim, Solar.Core.MetroMessageBox.enTipoModal.Erro)
            frmModalGlobal.ShowDialog()
            Return
        End Try


        txtEFD.Text = caminhoEFD
        GerarArquivo()


        ' The count and the sum, formatted to two decimals, are whatever the builders accumulated
        ' during the GerarArquivo call just made.
        Dim informacoesUsuarioLogado As String = "Registros de Saídas : " & contaC100 & " R$ : " & FormatNumber(somaValorC100, 2)
        ToolTip1.SetToolTip(picInfoCoi, informacoesUsuarioLogado)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
