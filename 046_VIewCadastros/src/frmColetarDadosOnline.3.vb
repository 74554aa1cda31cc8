' Queries a taxpayer registry through a fiscal XML generator and fills the form's text boxes and
' public fields with what comes back. ConsultaCadastroZ reads the document number and its type
' from the form, maps the chosen state to a service name, configures a GerarXMLConsultaCadastro
' instance from the form's own settings and calls GerarXML. When the returned status is 112, the
' first record goes straight to the screen. Otherwise every record is loaded into a DataTable that
' frmConsultaCadastro shows before the fields are copied to the screen. The public string fields
' at the end of the class carry the parsed values between these steps and stay set after the call.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Fiscal.NFeClasses
Imports Solar.Fiscal.GerarXMLConsultaCadastro.UsarQuem


Imports System
Imports System.Net.WebRequestMethods
Imports System.Web


Imports System.Data.SqlClient
Imports System.Data
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Partial Public Class frmColetarDadosOnline
    Inherits Form


    ''' <summary>
    ''' Runs one registry query for the number in txtOQ and shows the result on this form. Two
    ''' branches do the same work: one for states served by SVRS, the other for everything else. A
    ''' failure inside the Try is rethrown as ObterRetornoConsultaCadastroExceptions.
    ''' </summary>
    Public Sub ConsultaCadastroZ()

        ' This check sits before the Try, so its exception reaches the caller as a plain
        ' Exception. The Finally block does not run for it.
        If dt_uninfeEmpresaSelecionada Is Nothing Then Throw New Exception("Deve ser configurado o Software de Apoio UNINFE antes de iniciar este processo.")

        ' Everything from here on is wrapped, so an early Return still passes through the Finally
        ' block and releases the generator.
        Try
            ' The number is sent as typed, after trimming only. No punctuation is removed here.
            Dim numeroDocumento As String = Me.txtOQ.Text.Trim
            ' An empty number cancels the query and puts the cursor back in the input box, without
            ' any message.
            If numeroDocumento.Trim = "" Then
                Me.txtOQ.Focus()
                Return
            End If
            ' If none of the three check boxes is checked, TipoDocumento keeps the enum's default
            ' value and is still passed to GerarXML.
            Dim TipoDocumento As Solar.Fiscal.GerarXMLConsultaCadastro.ConsultaCadastroTipoDocumento

            ' The checks are tested in the order CPF, CNPJ, IE, so if more than one is checked,
            ' the first one wins.
            If chkCPF.Checked Then
                TipoDocumento = Solar.Fiscal.GerarXMLConsultaCadastro.ConsultaCadastroTipoDocumento.Cpf
            ElseIf chkCNPJ.Checked Then
                TipoDocumento = Solar.Fiscal.GerarXMLConsultaCadastro.ConsultaCadastroTipoDocumento.Cnpj
            ElseIf chkIE.Checked Then
                TipoDocumento = Solar.Fiscal.GerarXMLConsultaCadastro.ConsultaCadastroTipoDocumento.Ie
            End If
            ' UF starts as the state picked in cboUF and may be replaced below by a service name.
            ' That value is what GerarXML receives.
            Dim UF As String = Me.cboUF.Text.Trim


            ' Listed states are replaced by a service name, and any other state code is left
            ' unchanged. For example, "ES" becomes "SVRS" and takes the first branch, "MA" becomes
            ' "SVAN", and "SP" stays "SP". Both of the last two go to the Else branch at the end.
            Select Case UF.Trim
                Case "AC", "AL", "AP", "DF", "ES", "PB", "RJ", "RN", "RO", "RR", "SC", "SE", "TO"

                    UF = "SVRS"
                Case "MA", "PA", "PI"
                    UF = "SVAN"

                Case Else

            End Select

            ' Only the SVRS group gets the extra per-state check below. SVAN states and unmapped
            ' states skip it.
            If UF.Trim = "SVRS" Then
                ' The original combo text is tested again here, because UF now holds "SVRS" and no
                ' longer names the state.
                Select Case Me.cboUF.Text.Trim
                    ' For these four states no request is made: a message box is shown and the
                    ' method ends. The wait indicator was never opened on this path.
                    Case "AC", "RN", "PB", "SC"
                        'SVRS não possui WS de Consulta Cadastro no AC, RN, PB, SC
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Este estado Não tem este serviço.", "O Estado " & Me.cboUF.Text.Trim & " não da suporte a este serviço, pois usa o SVRS para operações relacionadas ao serviços de NF-e.", Solar.Core.MetroMessageBox.MessageBoxButtons.Close, Solar.Core.MetroMessageBox.MessageBoxIcon.Close)
                        frmModalGlobal.ShowDialog()
                    ' The remaining SVRS states (AL, AP, DF, ES, RJ, RO, RR, SE, TO) go on to
                    ' query with UF set to "SVRS".
                    Case Else
                        ' The wait indicator opened here is closed only in the Catch block of this
                        ' method.
                        Wait.BLL.Wait.Show("Aguarde... Conectando com Servidor Remoto...")
                        '********UNINFE********
                        _FuncaoGeraConsCad = New Solar.Fiscal.GerarXMLConsultaCadastro


                        ' dt_uninfeEmpresaSelecionada is assigned through the class name, so it is
                        ' a shared member. Its value is seen by every GerarXMLConsultaCadastro
                        ' instance, not only this one.
                        Solar.Fiscal.GerarXMLConsultaCadastro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                        ' The form's configuration, paths, user and connection are copied onto the
                        ' generator before GerarXML. Setting them after the call would have no
                        ' effect on it.
                        _FuncaoGeraConsCad.dtConfigGeral = Me.dtConfigGeral
                        _FuncaoGeraConsCad._pathApp = Me._pathApp
                        _FuncaoGeraConsCad.executavelUninfe = Me.executavelUninfe
                        _FuncaoGeraConsCad.permissaoUsuario = Me.permissaoUsuario

                        _FuncaoGeraConsCad.usuario = Me.usuario
                        _FuncaoGeraConsCad.DadosEmpresaLogada = Me.DadosEmpresaLogada

                        _FuncaoGeraConsCad.LinhaConexao = Me.LinhaConexao

                        Dim infCadRec As List(Of Solar.Fiscal.NFeClasses.infCad)
                        ' GerarXML returns the list of registry records for the number, or
                        ' Nothing. When it returns Nothing, no field or text box is touched. The
                        ' status of the reply is read afterwards from _FuncaoGeraConsCad.cStat.
                        infCadRec = _FuncaoGeraConsCad.GerarXML(numeroDocumento, TipoDocumento, UF, Solar.Fiscal.GerarXMLConsultaCadastro.UsarQuem.Interface)

                        If Not infCadRec Is Nothing Then
                            ' Status 112 selects the single-record path, which reads only
                            ' infCadRec(0). Any other status goes to the table path, whatever the
                            ' number of records.
                            If _FuncaoGeraConsCad.cStat = 112 Then

                                ' CPF is filled to width 11 with ZeroFill. When the record has no
                                ' CPF, CPF is cleared so that the CNPJ fallback below runs.
                                If Not infCadRec(0).CPF Is Nothing Then
                                    CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(
                                        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(infCadRec(0).CPF.Trim.ToUpper, 11),
                                        True,
                                        True)
                                Else
                                    CPF = ""
                                End If


                                ' A missing or blank CPF falls back to the CNPJ, filled to width
                                ' 14. The one CPF field therefore holds either document.
                                If CPF.Trim = "" Then
                                    CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(
                                        Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(infCadRec(0).CNPJ.Trim.ToUpper, 14),
                                        True,
                                        True)
                                End If

                                ' IE, like CPF and CEP, is prepared with both flags True. Names
                                ' and addresses below use True, False.
                                Me.xIE = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).IE.Trim.ToUpper, True, True)
                                Me.xNome = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).xNome.Trim.ToUpper, True, False)
                                ' xFant is filled from xNome, so the name and the trade-name boxes
                                ' show the same text.
                                Me.xFant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).xNome.Trim.ToUpper, True, False)
                                Me.xEnder = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xLgr.Trim.ToUpper, True, False)
                                ' nro is trimmed and upper-cased but not passed through
                                ' PreparaStringNFe.
                                Me.nro = infCadRec(0).ender.nro.Trim.ToUpper

                                If Not infCadRec(0).ender.xCpl Is Nothing Then
                                    Me.xCpl = infCadRec(0).ender.xCpl.Trim.ToUpper
                                End If


                                Me.xBairro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xBairro.Trim.ToUpper, True, False)
                                Me.xMun = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xMun.Trim.ToUpper, True, False)
                                ' cMun is converted with ToString, so a numeric zero arrives here
                                ' as "0". That is why the test below checks both "" and "0".
                                Me.IBGE = infCadRec(0).ender.cMun.ToString.ToUpper
                                Me.UF = infCadRec(0).UF.Trim.ToUpper
                                ' txtUF2 is set right away from the record's own UF, which may
                                ' differ from the state picked in cboUF.
                                Me.txtUF2.Text = Me.UF

                                ' When the reply has no municipality code, CarregaDadosIBGE looks
                                ' it up from the state and the municipality name. Any error from
                                ' that lookup is ignored.
                                If (Me.IBGE.Trim = "" Or Me.IBGE.Trim = "0") Then
                                    'VERIFICA SE LOCALIZA O IBGE PELO CADASTRO DE MUNICÍPIOS
                                    Try
                                        CarregaDadosIBGE(Me.UF.Trim,
                                                         Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Me.xMun.Trim, True, False),
                                                         False,
                                                         Nothing)

                                    Catch ex As Exception

                                    End Try

                                End If
                                Me.IBGE = txtIBGE.Text.Trim


                                Me.CEP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.CEP.ToString.ToUpper, True, True)


                                Me.xRegApur = infCadRec(0).xRegApur.Trim.ToUpper
                                Me.IEUnica = infCadRec(0).IEUnica.Trim.ToUpper
                                Me.IEAtual = infCadRec(0).IEAtual.Trim.ToUpper
                                ' cSit is copied as it stands, with no trimming or upper-casing,
                                ' unlike the fields around it.
                                Me.cSit = infCadRec(0).cSit
                                Me.CNAE = infCadRec(0).CNAE.ToString.ToUpper
                                Me.dBaixa = infCadRec(0).dBaixa.ToString.ToUpper
                                Me.dUltSit = infCadRec(0).dUltSit.ToString.ToUpper
                                Me.dIniAtiv = infCadRec(0).dIniAtiv.ToString.ToUpper

                                ' txtNasc receives dIniAtiv, the start-of-activity value in string
                                ' form.
                                Me.txtNasc.Text = Me.dIniAtiv
                                Me.txtCPF_CNPJ.Text = CPF
                                Me.txtxNome.Text = Me.xNome
                                Me.txtxIE.Text = Me.xIE
                                Me.txtxFant.Text = Me.xFant
                                ' Member access binds tighter than the string concatenation, so
                                ' the trailing PreparaStringNFe applies only to the complement
                                ' part. For example, xEnder "RUA A", nro "10" and xCpl "" give
                                ' "RUA A, 10".
                                Me.txtxEnder.Text = Me.xEnder & _
                                                    IIf(Me.nro <> "", ", " & Me.nro, "") & _
                                                    IIf(Me.xCpl <> "", ", " & Me.xCpl, "").PreparaStringNFe(True, False)

                                Me.txtxBairro.Text = Me.xBairro
                                Me.txtxMun.Text = Me.xMun
                                Me.txtIBGE.Text = Me.IBGE
                                ' PadRight adds zeros on the right up to 8 characters. For
                                ' example, "1234567" becomes "12345670", "" becomes "00000000",
                                ' and a value already 8 or more characters long is left as is.
                                Me.txtCEP.Text = Me.CEP.ToString.PadRight(8, "0"c)
                                ' txtSit gets up to three labelled lines, each followed by vbCrLf.
                                ' Empty values leave their line out. For example, only cSit "1"
                                ' gives "SITUAÇÃO CADASTRAL : 1" plus a line break.
                                Me.txtSit.Text = IIf(Me.xRegApur <> "", "REGIME DE APURAÇÃO : " & Me.xRegApur & vbCrLf, "")
                                Me.txtSit.Text += IIf(Me.cSit <> "", "SITUAÇÃO CADASTRAL : " & Me.cSit & vbCrLf, "")
                                Me.txtSit.Text += IIf(Me.CNAE <> "", "CNAE PRINCIPAL : " & Me.CNAE & vbCrLf, "")
                            Else
                                'MONTA DataTable
                                Dim dtTabela As New DataTable
                                dtTabela.Columns.Add("IE", GetType(String))
                                dtTabela.Columns.Add("CPF", GetType(String))
                                dtTabela.Columns.Add("xNome", GetType(String))
                                dtTabela.Columns.Add("xFant", GetType(String))
                                dtTabela.Columns.Add("UF", GetType(String))
                                dtTabela.Columns.Add("xLgr", GetType(String))
                                dtTabela.Columns.Add("xBairro", GetType(String))
                                dtTabela.Columns.Add("CEP", GetType(String))
                                dtTabela.Columns.Add("xMun", GetType(String))
                                dtTabela.Columns.Add("cMun", GetType(String))
                                dtTabela.Columns.Add("cSit", GetType(String))

                                ' Each record overwrites the same public fields. After the loop
                                ' they hold the last record's values, and each record also leaves
                                ' its copy in a table row.
                                For ii As Integer = 0 To infCadRec.Count - 1
                                    ' Unlike the single-record path, CPF and CNPJ are not passed
                                    ' through ZeroFill here, and CPF is trimmed without a Nothing
                                    ' check.
                                    CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).CPF.Trim.ToUpper, True, True)
                                    If CPF.Trim = "" Then
                                        CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).CNPJ.Trim.ToUpper, True, True)
                                    End If
                                    ' In this path IE is only trimmed and upper-cased; it is not
                                    ' passed through PreparaStringNFe as on the single-record
                                    ' path.
                                    Me.xIE = infCadRec(ii).IE.Trim.ToUpper
                                    Me.xNome = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).xNome.Trim.ToUpper, True, False)
                                    Me.xFant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).xNome.Trim.ToUpper, True, False)
                                    Me.xEnder = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xLgr.Trim.ToUpper, True, False)
                                    Me.nro = infCadRec(ii).ender.nro.Trim.ToUpper
                                    If Not infCadRec(ii).ender.xCpl Is Nothing Then
                                        ' Here the complement is prepared with both flags True,
                                        ' while the single-record path stores it only trimmed. As
                                        ' there, a missing complement leaves xCpl from the
                                        ' previous record.
                                        Me.xCpl = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xCpl.Trim.ToUpper, True, True)
                                    End If
                                    ' A missing bairro or municipality becomes "" rather than
                                    ' keeping the previous record's value.
                                    If Not infCadRec(ii).ender.xBairro Is Nothing Then
                                        Me.xBairro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xBairro.Trim.ToUpper, True, True)
                                    Else
                                        Me.xBairro = ""
                                    End If
                                    If Not infCadRec(ii).ender.xMun Is Nothing Then
                                        Me.xMun = infCadRec(ii).ender.xMun.Trim.ToUpper
                                    Else
                                        Me.xMun = ""
                                    End If
                                    Me.IBGE = infCadRec(ii).ender.cMun.ToString.ToUpper
                                    Me.UF = infCadRec(ii).UF.Trim.ToUpper
                                    ' The lookup gets True as its third argument here, where the
                                    ' single-record path passes False. The raw municipality name
                                    ' is passed, without PreparaStringNFe.
                                    If (Me.IBGE.Trim = "0" Or Me.IBGE.Trim = "") Then
                                        Try
                                            CarregaDadosIBGE(Me.UF,
                                                             Me.xMun,
                                                             True,
                                                             Nothing)
                                            Me.IBGE = txtIBGE.Text.Trim
                                        Catch ex As Exception

                                        End Try
                                    End If
                                    ' CEP goes into the table unpadded. Padding to 8 happens only
                                    ' when it is shown in txtCEP.
                                    Me.CEP = infCadRec(ii).ender.CEP.ToString.ToUpper
                                    Me.xRegApur = infCadRec(ii).xRegApur.Trim.ToUpper
                                    Me.IEUnica = infCadRec(ii).IEUnica.Trim.ToUpper
                                    Me.IEAtual = infCadRec(ii).IEAtual.Trim.ToUpper
                                    Me.cSit = infCadRec(ii).cSit
                                    Me.CNAE = infCadRec(ii).CNAE.ToString.ToUpper
                                    Me.dBaixa = infCadRec(ii).dBaixa.ToString.ToUpper
                                    Me.dUltSit = infCadRec(ii).dUltSit.ToString.ToUpper
                                    Me.dIniAtiv = infCadRec(ii).dIniAtiv.ToString.ToUpper

                                    ' This local xEnder is separate from the field Me.xEnder. The
                                    ' local holds the joined street, number and complement for the
                                    ' row, while the field keeps the street alone.
                                    Dim xEnder As String = "" & _
                                                        Me.xEnder & _
                                                        IIf(Me.nro <> "", ", " & Me.nro, "") & _
                                                        IIf(Me.xCpl <> "", ", " & Me.xCpl, "")


                                    ' xC builds the same labelled summary as txtSit on the
                                    ' single-record path, one per record, and is stored in the
                                    ' "cSit" column.
                                    Dim xC As String = ""
                                    xC = IIf(Me.xRegApur <> "", "REGIME DE APURAÇÃO : " & Me.xRegApur & vbCrLf, "")
                                    xC += IIf(Me.cSit <> "", "SITUAÇÃO CADASTRAL : " & Me.cSit & vbCrLf, "")
                                    xC += IIf(Me.CNAE <> "", "CNAE PRINCIPAL : " & Me.CNAE & vbCrLf, "")


                                    ' The values are matched to columns by position. Reordering
                                    ' either this call or the Columns.Add lines would shift data
                                    ' into the wrong columns.
                                    dtTabela.Rows.Add(Me.xIE, CPF, Me.xNome, Me.xFant, Me.UF, xEnder, Me.xBairro, Me.CEP, Me.xMun, Me.IBGE, xC)
                                Next

                                ' With an empty list the loop does not run. If no earlier query
                                ' set xNome, the method returns here without showing the dialog.
                                If Me.xNome Is Nothing Then Return

                                ' The dialog receives only the table. The fields read after it
                                ' closes are whatever this form's members hold at that point.
                                Dim _frm As New frmConsultaCadastro
                                _frm.dt = dtTabela
                                _frm.ShowDialog()

                                ' The fields are copied to the screen only when xNome is not
                                ' blank.
                                If Me.xNome.Trim <> "" Then
                                    Me.txtxNome.Text = Me.xNome
                                    Me.txtCPF_CNPJ.Text = CPF
                                    Me.txtxIE.Text = Me.xIE
                                    Me.txtxFant.Text = Me.xFant
                                    ' txtxEnder shows only the street held in Me.xEnder, not the
                                    ' joined address that went into the table.
                                    Me.txtxEnder.Text = Me.xEnder
                                    Me.txtxBairro.Text = Me.xBairro
                                    Me.txtxMun.Text = Me.xMun
                                    Me.txtIBGE.Text = Me.IBGE
                                    ' The same 8-character right padding as on the single-record
                                    ' path applies here.
                                    Me.txtCEP.Text = Me.CEP.ToString.PadRight(8, "0"c)
                                    Me.txtUF2.Text = Me.UF
                                    ' txtSit receives the raw cSit value here, not the labelled
                                    ' summary built for the table.
                                    Me.txtSit.Text = Me.cSit
                                End If

                            End If
                        End If


                End Select
            Else
                ' This branch serves SVAN states and every state not mapped above. GerarXML
                ' receives "SVAN" or the state code itself.
                Wait.BLL.Wait.Show("Aguarde... Conectando com Servidor Remoto...")
                _FuncaoGeraConsCad = New Solar.Fiscal.GerarXMLConsultaCadastro


                ' The generator is set up exactly as in the SVRS branch. Any change to the setup
                ' must be made in both places.
                Solar.Fiscal.GerarXMLConsultaCadastro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                _FuncaoGeraConsCad.dtConfigGeral = Me.dtConfigGeral
                _FuncaoGeraConsCad._pathApp = Me._pathApp
                _FuncaoGeraConsCad.executavelUninfe = Me.executavelUninfe
                _FuncaoGeraConsCad.permissaoUsuario = Me.permissaoUsuario

                _FuncaoGeraConsCad.usuario = Me.usuario
                _FuncaoGeraConsCad.DadosEmpresaLogada = Me.DadosEmpresaLogada

                _FuncaoGeraConsCad.LinhaConexao = Me.LinhaConexao

                Dim infCadRec As List(Of Solar.Fiscal.NFeClasses.infCad)
                ' The reply is handled below the same way as in the SVRS branch, so the two copies
                ' must be kept in step.
                infCadRec = _FuncaoGeraConsCad.GerarXML(numeroDocumento, TipoDocumento, UF, Solar.Fiscal.GerarXMLConsultaCadastro.UsarQuem.Interface)

                If Not infCadRec Is Nothing Then
                    ' Status 112 again selects the first record alone. Any other status builds the
                    ' selection table.
                    If _FuncaoGeraConsCad.cStat = 112 Then

                        ' CPF, with CNPJ as the fallback, is filled to widths 11 and 14 as in the
                        ' other branch.
                        If Not infCadRec(0).CPF Is Nothing Then
                            CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(
                                Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(infCadRec(0).CPF.Trim.ToUpper, 11),
                                True,
                                True)
                        Else
                            CPF = ""
                        End If


                        If CPF.Trim = "" Then
                            CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(
                                Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(infCadRec(0).CNPJ.Trim.ToUpper, 14),
                                True,
                                True)
                        End If

                        Me.xIE = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).IE.Trim.ToUpper, True, True)
                        Me.xNome = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).xNome.Trim.ToUpper, True, False)
                        Me.xFant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).xNome.Trim.ToUpper, True, False)
                        Me.xEnder = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xLgr.Trim.ToUpper, True, False)
                        Me.nro = infCadRec(0).ender.nro.Trim.ToUpper

                        If Not infCadRec(0).ender.xCpl Is Nothing Then
                            Me.xCpl = infCadRec(0).ender.xCpl.Trim.ToUpper
                        End If


                        Me.xBairro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xBairro.Trim.ToUpper, True, False)
                        Me.xMun = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.xMun.Trim.ToUpper, True, False)
                        Me.IBGE = infCadRec(0).ender.cMun.ToString.ToUpper
                        Me.UF = infCadRec(0).UF.Trim.ToUpper
                        Me.txtUF2.Text = Me.UF

                        ' The municipality code lookup and its ignored errors follow the same
                        ' rules as the SVRS branch.
                        If (Me.IBGE.Trim = "" Or Me.IBGE.Trim = "0") Then
                            'VERIFICA SE LOCALIZA O IBGE PELO CADASTRO DE MUNICÍPIOS
                            Try
                                CarregaDadosIBGE(Me.UF.Trim,
                                                 Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(Me.xMun.Trim, True, False),
                                                 False,
                                                 Nothing)

                            Catch ex As Exception

                            End Try

                        End If
                        ' IBGE is again taken from txtIBGE whether or not the lookup ran.
                        Me.IBGE = txtIBGE.Text.Trim


                        Me.CEP = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(0).ender.CEP.ToString.ToUpper, True, True)


                        Me.xRegApur = infCadRec(0).xRegApur.Trim.ToUpper
                        Me.IEUnica = infCadRec(0).IEUnica.Trim.ToUpper
                        Me.IEAtual = infCadRec(0).IEAtual.Trim.ToUpper
                        Me.cSit = infCadRec(0).cSit
                        Me.CNAE = infCadRec(0).CNAE.ToString.ToUpper
                        Me.dBaixa = infCadRec(0).dBaixa.ToString.ToUpper
                        Me.dUltSit = infCadRec(0).dUltSit.ToString.ToUpper
                        Me.dIniAtiv = infCadRec(0).dIniAtiv.ToString.ToUpper

                        Me.txtNasc.Text = Me.dIniAtiv
                        Me.txtCPF_CNPJ.Text = CPF
                        Me.txtxNome.Text = Me.xNome
                        Me.txtxIE.Text = Me.xIE
                        Me.txtxFant.Text = Me.xFant
                        ' PreparaStringNFe here applies only to the complement part of the
                        ' address, as in the other branch.
                        Me.txtxEnder.Text = Me.xEnder & _
                                            IIf(Me.nro <> "", ", " & Me.nro, "") & _
                                            IIf(Me.xCpl <> "", ", " & Me.xCpl, "").PreparaStringNFe(True, False)

                        Me.txtxBairro.Text = Me.xBairro
                        Me.txtxMun.Text = Me.xMun
                        Me.txtIBGE.Text = Me.IBGE
                        ' CEP is padded on the right with zeros to 8 characters for display.
                        Me.txtCEP.Text = Me.CEP.ToString.PadRight(8, "0"c)
                        ' The summary text omits any of the three lines whose value is empty.
                        Me.txtSit.Text = IIf(Me.xRegApur <> "", "REGIME DE APURAÇÃO : " & Me.xRegApur & vbCrLf, "")
                        Me.txtSit.Text += IIf(Me.cSit <> "", "SITUAÇÃO CADASTRAL : " & Me.cSit & vbCrLf, "")
                        Me.txtSit.Text += IIf(Me.CNAE <> "", "CNAE PRINCIPAL : " & Me.CNAE & vbCrLf, "")
                    Else
                        'MONTA DataTable
                        Dim dtTabela As New DataTable
                        dtTabela.Columns.Add("IE", GetType(String))
                        dtTabela.Columns.Add("CPF", GetType(String))
                        dtTabela.Columns.Add("xNome", GetType(String))
                        dtTabela.Columns.Add("xFant", GetType(String))
                        dtTabela.Columns.Add("UF", GetType(String))
                        dtTabela.Columns.Add("xLgr", GetType(String))
                        dtTabela.Columns.Add("xBairro", GetType(String))
                        dtTabela.Columns.Add("CEP", GetType(String))
                        dtTabela.Columns.Add("xMun", GetType(String))
                        dtTabela.Columns.Add("cMun", GetType(String))
                        dtTabela.Columns.Add("cSit", GetType(String))

                        ' After this loop the public fields hold the last record's values.
                        For ii As Integer = 0 To infCadRec.Count - 1
                            CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).CPF.Trim.ToUpper, True, True)
                            If CPF.Trim = "" Then
                                CPF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).CNPJ.Trim.ToUpper, True, True)
                            End If
                            Me.xIE = infCadRec(ii).IE.Trim.ToUpper
                            Me.xNome = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).xNome.Trim.ToUpper, True, False)
                            Me.xFant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).xNome.Trim.ToUpper, True, False)
                            Me.xEnder = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xLgr.Trim.ToUpper, True, False)
                            Me.nro = infCadRec(ii).ender.nro.Trim.ToUpper
                            If Not infCadRec(ii).ender.xCpl Is Nothing Then
                                Me.xCpl = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xCpl.Trim.ToUpper, True, True)
                            End If
                            If Not infCadRec(ii).ender.xBairro Is Nothing Then
                                Me.xBairro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(infCadRec(ii).ender.xBairro.Trim.ToUpper, True, True)
                            Else
                                Me.xBairro = ""
                            End If
                            If Not infCadRec(ii).ender.xMun Is Nothing Then
                                Me.xMun = infCadRec(ii).ender.xMun.Trim.ToUpper
                            Else
                                Me.xMun = ""
                            End If
                            Me.IBGE = infCadRec(ii).ender.cMun.ToString.ToUpper
                            Me.UF = infCadRec(ii).UF.Trim.ToUpper
                            ' The municipality code is looked up only when the record has none.
                            ' The result is read back only when the lookup does not throw.
                            If (Me.IBGE.Trim = "0" Or Me.IBGE.Trim = "") Then
                                Try
                                    CarregaDadosIBGE(Me.UF,
                                                     Me.xMun,
                                                     True,
                                                     Nothing)
                                    Me.IBGE = txtIBGE.Text.Trim
                                Catch ex As Exception

                                End Try
                            End If
                            Me.CEP = infCadRec(ii).ender.CEP.ToString.ToUpper
                            Me.xRegApur = infCadRec(ii).xRegApur.Trim.ToUpper
                            Me.IEUnica = infCadRec(ii).IEUnica.Trim.ToUpper
                            Me.IEAtual = infCadRec(ii).IEAtual.Trim.ToUpper
                            Me.cSit = infCadRec(ii).cSit
                            Me.CNAE = infCadRec(ii).CNAE.ToString.ToUpper
                            Me.dBaixa = infCadRec(ii).dBaixa.ToString.ToUpper
                            Me.dUltSit = infCadRec(ii).dUltSit.ToString.ToUpper
                            Me.dIniAtiv = infCadRec(ii).dIniAtiv.ToString.ToUpper

                            ' This local joined address goes only into the table. Me.xEnder keeps
                            ' the street alone.
                            Dim xEnder As String = "" & _
                                                Me.xEnder & _
                                                IIf(Me.nro <> "", ", " & Me.nro, "") & _
                                                IIf(Me.xCpl <> "", ", " & Me.xCpl, "")


                            Dim xC As String = ""
                            xC = IIf(Me.xRegApur <> "", "REGIME DE APURAÇÃO : " & Me.xRegApur & vbCrLf, "")
                            xC += IIf(Me.cSit <> "", "SITUAÇÃO CADASTRAL : " & Me.cSit & vbCrLf, "")
                            xC += IIf(Me.CNAE <> "", "CNAE PRINCIPAL : " & Me.CNAE & vbCrLf, "")


                            ' The positional values must match the column order above.
                            dtTabela.Rows.Add(Me.xIE, CPF, Me.xNome, Me.xFant, Me.UF, xEnder, Me.xBairro, Me.CEP, Me.xMun, Me.IBGE, xC)
                        Next

                        ' This leaves the method before the dialog when xNome was never set.
                        If Me.xNome Is Nothing Then Return

                        Dim _frm As New frmConsultaCadastro
                        _frm.dt = dtTabela
                        ' ShowDialog blocks until frmConsultaCadastro closes. The text boxes below
                        ' are filled only after that.
                        _frm.ShowDialog()

                        If Me.xNome.Trim <> "" Then
                            Me.txtxNome.Text = Me.xNome
                            Me.txtCPF_CNPJ.Text = CPF
                            Me.txtxIE.Text = Me.xIE
                            Me.txtxFant.Text = Me.xFant
                            Me.txtxEnder.Text = Me.xEnder
                            Me.txtxBairro.Text = Me.xBairro
                            Me.txtxMun.Text = Me.xMun
                            Me.txtIBGE.Text = Me.IBGE
                            Me.txtCEP.Text = Me.CEP.ToString.PadRight(8, "0"c)
                            Me.txtUF2.Text = Me.UF
                            ' As in the other branch, txtSit shows the raw cSit value instead of
                            ' the summary text.
                            Me.txtSit.Text = Me.cSit
                        End If

                    End If
                End If
            End If


        Catch ex As Exception
            ' The wait indicator is closed here, before the exception is rethrown.
            Wait.BLL.Wait.Close()
            ' Only the message of the original exception is carried into
            ' ObterRetornoConsultaCadastroExceptions.
            Throw New ObterRetornoConsultaCadastroExceptions(ex.Message)

        Finally
            ' The Finally block runs on every path through the Try, including the early return for
            ' an empty number. It drops the generator and then forces a garbage collection.
            _FuncaoGeraConsCad = Nothing
            GC.Collect()
        End Try


    End Sub


    ''' <summary>
    ''' These public fields hold the values of the most recently processed record and stay set after
    ''' the method ends, so other code can read them.
    ''' </summary>
    Public xNome As String
    Public xFant As String
    Public xEnder As String
    Public nro As String
    ''' <summary>
    ''' xCpl is assigned only when a record has a complement, so its value can carry over from an
    ''' earlier record or query.
    ''' </summary>
    Public xCpl As String
    Public xBairro As String
    Public xMun As String
    Public CEP As String
    Public xRegApur As String
    Public IEUnica As String
    Public IEAtual As String
    ''' <summary>
    ''' cSit is stored exactly as the record gives it.
    ''' </summary>
    Public cSit As String
    ''' <summary>
    ''' CNAE holds the record's value converted with ToString and upper-cased.
    ''' </summary>
    Public CNAE As String


End Class
