' Imports a processed CT-e XML file picked by the user and records it as an authorized CT-e, and
' it looks up CST and CFOP tax codes for this form. ImportarXML reads the chosen file twice, once
' into a CTe object and once into a cteProc that carries the protocol. It resolves the recipient
' and sender through RelacaoPessoa, then records the document with AdicionarCTeBo. On success it
' writes a log line, releases the reserved number through ExcluirUltimoNumeroUsadoCTe and copies
' the file into a monthly Autorizados folder. TodasCST and TodasCFOP fill shared DataViews that
' DadosDoCST and DadosDoCFOP then filter, so the lookups depend on those views having been loaded
' first.
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Key.LOG
Imports Loguin.Entidades
Imports Solar.Core
Imports EmailUnidanfe
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Solar.Fiscal
Imports Solar.Fiscal.Pasta
Imports Solar.Fiscal.NCM
Imports Solar.Fiscal.Utilitarios
Imports Solar.Fiscal.PISCOFINS
Imports Solar.Fiscal.IPI
Imports Solar.Fiscal.CFOP
Imports Solar.Fiscal.CST
Imports Solar.Fiscal.CEST
Imports Solar.Telas.Mensagem
Imports System.IO
Imports CTe.Classes
Imports LibraryDBWB.Cte.Cte
Imports Solar.Sequence.Sequence
Imports Solar.Telas.Carta
Imports Wait.BLL
Imports Solar.Telas.Aviso
Imports CTe.Classes.Informacoes
Imports CTe.Classes.Informacoes.loadTags
Imports CTe.Classes.Informacoes.infCTeNorm
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Fiscal.Layout
Imports Solar.Fiscal.Classes
Imports Solar.Fiscal.Cte.Cte
Imports CTe.Classes.Informacoes.infCTeNorm.det.imp.CST00
Imports System.Xml
Imports System.Xml.Serialization
Imports DFe.Classes
Imports DFe.Utils
Imports System.Reflection


Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    Public WithEvents picCalc1 As Windows.Forms.PictureBox

    ''' <summary>
    ''' The only record of success is the shared retorno field and the messages shown. Every
    ''' exception raised inside the Try, including ones from the business objects, ends in a single
    ''' error box, and the Finally block clears the CTe and business object in every case.
    ''' </summary>
    Public Overloads Function ImportarXML() As Boolean
        Dim _func As Boolean = False
        Try


            Dim _ABrir As New OpenFileDialog
            Dim exePath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location.Trim.ToUpper())
            _ABrir.Title = "Selecione um XML."
            ' Reads the start folder from the first row of the selected company's table, so that
            ' table must have at least one row. Otherwise the Catch reports the error before any
            ' dialog opens.
            Dim _PastaXml As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaDownloadNFeDest").ToString()
            _ABrir.InitialDirectory = _PastaXml
            _ABrir.Filter = "Arquivos XML (XML) (*.xml)|*.xml"
            _ABrir.FilterIndex = 2
            _ABrir.RestoreDirectory = True
            Dim NomeDaNota As String = ""

            If _ABrir.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                xmlPath = _ABrir.FileName

                ' A fresh CTe is built on every import, so nothing from a previous import carries
                ' over into CarregarNFDeXML.
                _Cte = Nothing
                _Cte = New Global.CTe.Classes.CTe

                If File.Exists(xmlPath) Then
                    _Cte = CarregarNFDeXML(_Cte, xmlPath)

                    ' A file that loads but has no ide block is treated the same as a missing
                    ' file. Both cases abort with the same message naming the path.
                    If _Cte.infCte.ide Is Nothing Then
                        Throw New Exception("Não conseguimos encontrar o caminho do arquivo XML com o protocolo da operação no caminho." & ControlChars.NewLine & xmlPath)
                    End If
                Else
                    Throw New Exception("Não conseguimos encontrar o caminho do arquivo XML com o protocolo da operação no caminho." & ControlChars.NewLine & xmlPath)
                End If


                ' Takes the last 11 characters of the full path, which is exactly the length of
                ' "procCTe.xml". The renaming test further down compares against that name.
                Dim _ArquivoProcesso As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(xmlPath, 11)
                Dim _NomeArquivo As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarArquivodeumCaminho_FILE(xmlPath)

                Dim _FormaEmissao As String
                ' Only the Normal emission type maps to "1-Normal". Every other tpEmis value is
                ' recorded as "7-Scan".
                Select Case _Cte.infCte.ide.tpEmis
                    Case Global.CTe.Classes.Informacoes.Tipos.tpEmis.Normal
                        _FormaEmissao = "1-Normal"
                    Case Else
                        _FormaEmissao = "7-Scan"
                End Select

                Dim _ProtocoloRetorno As String = ""
                Dim _dataEmissao As Date
                Dim _dataProtocolo As Date


                ' The same file is parsed a second time as a cteProc, because the protocol number,
                ' receipt time and access key live in protCTe rather than in the CTe body.
                Dim cteProc = FuncoesXml.ArquivoXmlParaClasse(Of Global.CTe.Classes.cteProc)(xmlPath)

                _ProtocoloRetorno = cteProc.protCTe.infProt.nProt.Trim
                ' FormatDateTime returns a short date string that is converted back to Date under
                ' the current culture. This drops the time of day, so both dates hold midnight of
                ' their day.
                _dataEmissao = FormatDateTime(_Cte.infCte.ide.dhEmi.DateTime, DateFormat.ShortDate)
                _dataProtocolo = FormatDateTime(cteProc.protCTe.infProt.dhRecbto.DateTime, DateFormat.ShortDate)

                Dim _CNPJ As String = ""
                Dim _CPF As String = ""
                Dim _IE As String = ""

                ' The recipient is identified by CNPJ only when no CPF is present. The IE is
                ' passed only when the XML has one, and otherwise stays empty.
                If _Cte.infCte.dest.CPF Is Nothing Then
                    _CNPJ = _Cte.infCte.dest.CNPJ
                Else
                    _CPF = _Cte.infCte.dest.CPF
                End If
                If _Cte.infCte.dest.IE IsNot Nothing Then
                    _IE = _Cte.infCte.dest.IE
                End If

                ' RelacaoPessoa is expected to fill dtDestinatario. Row 0's CClifor is read later,
                ' so an empty table makes that read fail and the import stops in the Catch.
                RelacaoPessoa(dtDestinatario, 0, "", _CPF, _CNPJ, _IE)

                ' The three document variables are cleared before the sender is read, so values
                ' from the recipient cannot leak into the sender lookup.
                _CNPJ = ""
                _CPF = ""
                _IE = ""

                If _Cte.infCte.[rem].CPF Is Nothing Then
                    _CNPJ = _Cte.infCte.[rem].CNPJ
                Else
                    _CPF = _Cte.infCte.[rem].CPF
                End If
                If _Cte.infCte.[rem].IE IsNot Nothing Then
                    _IE = _Cte.infCte.[rem].IE
                End If
                ' The CT-e number from the XML becomes the document number that AdicionarCTeBo
                ' stores and that the log and number release read.
                txtDoc.Text = _Cte.infCte.ide.nCT

                RelacaoPessoa(dtRemetente, 0, "", _CPF, _CNPJ, _IE)


                _AdicionarCTeBo = New AdicionarCTeBo
                'Por politica da SEFAZ o processo da NF-e tem um nome padrao que é ProcNfe.XML
                'Quando baixamos o XML junto com o protocolo do servidor da SEFAZ ao fazermos uma copia para a pasta de enviados nós precisamos dar um nome para ele Exemplo
                'AboraOproximoPrrotocolo_ProcNfe.xml 
                'Se o arquivo ao selecionar estiver com o nome ProcNFe.xml nós renomeamos para vincular com o nome do arquivo no enviado e se for um arquivo que baixamos
                'ja estar no padrao nós não alteramos o nome

                If _ArquivoProcesso.Trim <> "procCTe.xml" Then
                    ' The comparison above is case-sensitive, and so is this Replace. For example,
                    ' "123.xml" becomes "123-ProcCte.xml", while a name already ending in
                    ' "procCTe.xml" keeps its name.
                    Dim _NewName = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarArquivodeumCaminho_FILE(xmlPath)
                    _NomeArquivo = _NewName.Replace(".xml", "-ProcCte.xml")
                End If

                Dim dt As String = ""
                dt = FormatDateTime(_dataEmissao, DateFormat.ShortDate)
                ' Builds the month folder name as a two-digit month followed by a four-digit year
                ' (MMYYYY). For example, month 7 gives "07" followed by the year.
                dt = ZeroFill(Month(CDate(dt)).ToString, 2) & ZeroFill(Year(CDate(dt)).ToString, 4)

                ' The monthly folder under Autorizados is created on demand, so the copy after a
                ' successful insert has a destination.
                If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dt) Then
                    Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString() & "\Autorizados\" & dt)
                End If

                Dim _CaminhoCompletoXML As String = dt_uninfeEmpresaSelecionada.Rows(0)("PastaXmlEnviado").ToString & "\Autorizados\" & dt & "\" & _NomeArquivo
                ' The emission date is passed for both date parameters. The partner codes come
                ' from row 0 of the tables that RelacaoPessoa filled, and the total comes from
                ' vTPrest.
                retorno = _AdicionarCTeBo.AdicionarCTe(txtDoc.Text.Trim, "Autorizado o uso da CT-e", CDate(FormatDateTime(_dataEmissao, DateFormat.ShortDate)), CDate(FormatDateTime(_dataEmissao, DateFormat.ShortDate)), _ProtocoloRetorno, cteProc.protCTe.infProt.chCTe.Trim, xmlPath, "", _FormaEmissao, DadosEmpresaLogada.CEmpr,
                                                            CInt(dtDestinatario.Rows(0)("CClifor").ToString()), CInt(dtRemetente.Rows(0)("CClifor").ToString()), isNumero(_Cte.infCte.vPrest.vTPrest.ToString), "")

                ' When the insert reports False, the message shown comes from
                ' _FiscalCte.erroRetorno rather than from AdicionarCTeBo. In that case nothing is
                ' logged, released or copied.
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Leia o Retorno.", _FiscalCte.erroRetorno.Trim, 2)
                    frmModalGlobal.ShowDialog()
                Else
                    _log = New KeyLog
                    ' The log file name combines the user's code, the user's name and today's
                    ' short date after PreparaStringNFe processes it.
                    Dim caminho As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Incluiu Novo CT-e :  " & txtDoc.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, caminho)
                    _log = Nothing
                    GC.Collect()

                    ' blUsouNumero must be True before the call below, because
                    ' ExcluirUltimoNumeroUsadoCTe does nothing while this flag is False.
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoCTe()

                    ' An existing file at the destination is left untouched, so importing the same
                    ' XML again does not overwrite the archived copy.
                    If Not File.Exists(_CaminhoCompletoXML) Then
                        File.Copy(xmlPath, _CaminhoCompletoXML)
                    End If

                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "XML do CT-e importado com Sucesso.", 0)
                    frmModalGlobal.ShowDialog()
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Não conseguimos importar o XML para o sistema.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarCTeBo = Nothing
            _Cte = Nothing
        End Try
        Return _func
    End Function

    ''' <summary>
    ''' Returns True when the number in txtDoc is already in use, after warning the user. If the
    ''' check itself throws before it returns, retorno stays False and a generic error is shown.
    ''' </summary>
    Public Function VerificaSeoCTEjanaoFoiUsado() As Boolean
        retorno = False
        Try
            _VerificaSeoCTEjanaoFoiUsado = New VerificoSeEsteNumeroCTE_EstaUSadoBO

            retorno = _VerificaSeoCTEjanaoFoiUsado.VerificoSeEsteNumeroEstaUSado(txtDoc.Text.Trim)

            If retorno = True Then
                ' A number already in use is signalled by throwing, so that it reaches the
                ' dedicated Catch below and shows its own warning. retorno keeps True for the
                ' caller.
                Throw New ObterUltimoNFSeExceptions("Este CTE já foi utilizado" & ControlChars.NewLine & "Vamos te ajudar na escolha de um que ainda não foi utilizado.")
            End If
        Catch ex As ObterUltimoNFSeExceptions
            frmModalGlobal = New MetroMessageBox("Você não quer fazer isso !!!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _VerificaSeoCTEjanaoFoiUsado = Nothing
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Releases the number held in ultimaCTe only when three things are true: txtDoc is filled,
    ''' ultimaCTe is positive and blUsouNumero is set. Only ObterUltimaNFeExceptions is handled
    ''' here, so any other exception passes to the caller.
    ''' </summary>
    Public Overloads Sub ExcluirUltimoNumeroUsadoCTe()
        Try
            If txtDoc.Text.Trim <> "" Then
                If ultimaCTe > 0 Then
                    If blUsouNumero = True Then
                        _ExcluirNumeradorUsadoCTe = New ExcluirUltimoNumeroUsadoCTeBo

                        _ExcluirNumeradorUsadoCTe.ExcluirUltimoNumeroUsadoCTe(ultimaCTe)
                    End If
                End If
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimaCTe, ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoCTe = Nothing
            GC.Collect()
        End Try
    End Sub 'ExcluirUltimoNumeroUsadoCTe

    Public Overloads Sub TodasCST()
        Try
            ' The CST list is loaded only while the view is empty. If the query returns no rows,
            ' the next call queries again.
            If dvTodasCST.Count = 0 Then
                _ObterRelacaoCST = New ObterRelacaoCSTBo
                dvTodasCST = ConvertDataTableParaDataView(_ObterRelacaoCST.ObterRelacaoCST("", ""))
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado .", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' CFOP counterpart of TodasCST. The Count test sees any RowFilter that DadosDoCFOP left on the
    ''' view, so a filtered view that still has rows is not reloaded.
    ''' </summary>
    Public Overloads Sub TodasCFOP()
        Try
            If dvTodasCFOP.Count = 0 Then
                _ObterRelacaoCFOP = New ObterRelacaoCFOPBo
                dvTodasCFOP = ConvertDataTableParaDataView(_ObterRelacaoCFOP.ObterRelacaoCFOP("", "", ""))
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado .", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCFOP = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Overloads Sub DadosDoCFOP(ByVal CCFOP As String, Optional mostrarMensagem As Boolean = True)
        Try
            ' The code is padded by ZeroFill to four characters before filtering, for example
            ' "102" becomes "CCFOP = 0102". The filter stays on the shared view after this method
            ' returns.
            Dim filtro As String = "CCFOP = " & ZeroFill(CCFOP, 4)
            dvTodasCFOP.RowFilter = filtro
            ' dtCFOP is replaced only when a row matches. With no match it keeps whatever it held
            ' from an earlier call, and it is Nothing only if it was never filled, which raises
            ' the CFOP exception.
            If dvTodasCFOP.Count > 0 Then
                dtCFOP = dvTodasCFOP.ToTable
            End If

            If dtCFOP Is Nothing Then
                Throw New ObterRelacaoCFOPExceptions
            ElseIf dtCFOP.Rows.Count = 0 Then

                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & CCFOP)
            Else
                'preencher os dados
                txtCFOP.Text = dtCFOP.Rows(0)("CCFOP").ToString & " - " & dtCFOP.Rows(0)("NCFOP").ToString
            End If
        Catch ex As ObterRelacaoCFOPExceptions
            ' When mostrarMensagem is False, a failed lookup is swallowed silently and txtCFOP
            ' keeps its previous text.
            If mostrarMensagem Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & ControlChars.CrLf & "Informe o problema ao Suporte.", 2)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            If mostrarMensagem Then
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End If
        Finally
            _ObterRelacaoCFOP = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Overloads Sub DadosDoCST(ByVal CST As String, Optional mostrarMSG As Boolean = True)
        Try
            ' Same lookup as DadosDoCFOP, with the CST padded to three characters, for example "0"
            ' becomes "CST = 000". The filter is left on dvTodasCST.
            Dim filtro As String = "CST = " & ZeroFill(CST, 3)
            dvTodasCST.RowFilter = filtro
            If dvTodasCST.Count > 0 Then
                dtCST = dvTodasCST.ToTable

            End If

            If dtCST Is Nothing Then
                Throw New ObterRelacaoCSTExceptions
            ElseIf dtCST.Rows.Count = 0 Then

                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & CST)
            Else
                txtCST.Text = ZeroFill(dtCST.Rows(0)("CST").ToString.Trim, 3) & " - " & dtCST.Rows(0)("NST").ToString.Trim

                ' The observation columns are named after the logged company's state, for example
                ' "SP_Obs1" and "SP_Obs2". A state without those columns throws and lands in the
                ' generic Catch.
                obsSt1 = dtCST.Rows(0)("" & DadosEmpresaLogada.UF.Trim & "_Obs1").ToString()
                obsSt2 = dtCST.Rows(0)("" & DadosEmpresaLogada.UF.Trim & "_Obs2").ToString()
            End If

        Catch ex As ObterRelacaoCSTExceptions
            If mostrarMSG Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & ControlChars.CrLf & "Informe o problema ao Suporte.", 2)
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            If mostrarMSG Then
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End If
        Finally
            _ObterRelacaoCST = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the CST search form and copies the chosen code, description and state observations
    ''' into this form.
    ''' </summary>
    Sub ChamaFormPesquisaCST()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCST = New Cadastros.frmConsultaCST
            oFormCST.dtConfigGeral = dtConfigGeral
            oFormCST.usuario = usuario
            oFormCST.DadosEmpresaLogada = DadosEmpresaLogada
            ' The search form exchanges its state and its result through shared members. CST and
            ' NST are cleared before showing it, so a selection from an earlier search is not read
            ' as a new one.
            Cadastros.frmConsultaCST._UF = DadosEmpresaLogada.UF.Trim()
            Cadastros.frmConsultaCST.CST = ""
            Cadastros.frmConsultaCST.NST = ""
            ' The wait screen is closed before the modal dialog so it does not stay over the
            ' search form. The Finally block closes it again to cover an exception raised before
            ' this line.
            Wait.BLL.Wait.Close()
            oFormCST.ShowDialog()

            ' Val returns 0 for an empty or non-numeric CST, so closing the search without a
            ' choice leaves txtCST and the observations unchanged.
            If Val(Cadastros.frmConsultaCST.CST) > 0 Then
                txtCST.Text = ZeroFill(Cadastros.frmConsultaCST.CST.ToString.Trim, 3) & " - " & Cadastros.frmConsultaCST.NST.ToString.Trim
                obsSt1 = Cadastros.frmConsultaCST._obsSt1.ToString
                obsSt2 = Cadastros.frmConsultaCST._obsSt2.ToString
            End If
            txtCFOP.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
End Class
