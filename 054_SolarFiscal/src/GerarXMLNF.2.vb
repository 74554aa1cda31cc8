' Builds or receives an electronic invoice document, checks that each section serializes, signs
' it, and then either only saves it locally or sends it to the tax authority web service and
' stores the authorized result. Every output path comes from row 0 of dt_uninfeEmpresaSelecionada
' and is named after the access key, and authorized files are grouped in a month-year folder.
' Results are left in shared members (cStat, xMotivo, nProt, chNFe, CaminProt, erroRetorno) for
' the caller to read. Failures are reported by throwing an exception whose message is erroRetorno,
' and some rejections restart the whole method from the Reinicio label.
Option Explicit On

Imports System.Collections.Generic
Imports NFe.Classes
Imports System.Drawing
Imports System
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Key.BLL
Imports System.Data
Imports System.Data.OleDb
Imports System.Reflection
Imports Solar.Fiscal.Buceta.NFe.Utils.Validacao

Imports Solar.Fiscal.Buceta
Imports System.Security
Imports System.Collections
Imports System.Math
Imports System.Windows.Forms

Imports Solar.Fiscal.Buceta.Distribuicao
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Informacoes.Observacoes
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Transporte
Imports DFe.Classes.Flags
Imports DFe.Classes



' <summary>
' Classe que gera um documento e depois da validação pode ser assinado e gravado aonde for necessário
' </summary>
Partial Public Class GerarXMLNF


#Region "GERAR XML 3.10"
    ''' <summary>
    ''' Returns True in two cases: when the document was only saved (APENASVALIDAR, or after a
    ''' serialization, signing or validation error the user chose to keep), or when an authorization
    ''' protocol was obtained or found. Rejections and communication failures throw instead. A
    ''' supplied _FiscalNFXml replaces the document GetNf would build from NumeroDoc, and a mod of
    ''' 65 in it forces the NFC-e model. VersaoProcesso selects the layout and is also passed to the
    ''' service configuration. Emissao both reaches GetNf and picks the month folder.
    ''' cnaePrincipalDaEmpresa, ReferenciaNaDescricao, valorTroco and OBSERVACAO are only forwarded
    ''' to GetNf.
    ''' </summary>
    Public Function XMLNFeZeus(Optional ByVal APENASVALIDAR As Boolean = False, Optional ByVal _FiscalNFXml As NFe.Classes.NFe = Nothing, Optional ByVal DELETARARQUIVOVALIDADO As Boolean = True, Optional ByVal Emissao As Date? = Nothing, Optional ByVal OBSERVACAO As Boolean = False, Optional ByVal VersaoProcesso As String = "4.00", Optional ByVal cnaePrincipalDaEmpresa As String = "", Optional ByVal ReferenciaNaDescricao As Boolean = True, Optional ByVal valorTroco As Decimal = 0, Optional ByVal aPicCPF As String = "", Optional omitirFaturasNFe As Boolean = False, Optional manterXML As Boolean = False, Optional ByVal picIE As String = "") As Boolean
' Target of the GoTo jumps taken after a beneficiary-code rejection. Everything below runs again:
' path calculation, file cleanup, serialization checks, signing and sending. Local variables start
' over, while class members such as cBenefX, _nfe and the result fields keep the values the failed
' attempt gave them.
Reinicio:
        ' A blank argument leaves _aPicCPF and _picIE as they were, so a value set by an earlier
        ' call stays in effect. _omitirFaturasNFe, by contrast, is overwritten on every call,
        ' including restarts.
        If aPicCPF.Trim <> "" Then
            _aPicCPF = aPicCPF
        End If
        If picIE.Trim <> "" Then
            _picIE = picIE
        End If

        _omitirFaturasNFe = omitirFaturasNFe
        Dim auxiliar As String = ""
        Dim AauxiliarDetalhe As String = ""
        Dim AauxiliarImpostos As String = ""

        Dim impx As Object = Nothing
        ' Reads configuration key 606 from dtConfigGeral. Its Dados value is multiplied by 1000
        ' and passed to ConfigurarZeusNF, so a stored 30 becomes 30000. When the row is missing,
        ' the default of 20000 is used. A Dados value that is not an integer makes CType throw
        ' before any file is touched.
        Dim wherex As String = "CHAVE = 606"

        Dim dvx As New DataView(dtConfigGeral)
        dvx.RowFilter = wherex

        Dim salvartxt As Integer = 20000
        If dvx.Count > 0 Then
            salvartxt = CType(dvx.Item(0).Row.Item("Dados").ToString().ToString(), Integer) * 1000
        End If
        Dim lote As String = ""
        Dim autorizada As Boolean = False

        ' emailExt receives the logged company data here but is only used at the very end, to
        ' create the auxiliary file next to the authorized documents.
        Dim emailExt As New EmailUnidanfe.BLL.emailExt
        Me.erroRetorno = ""
        emailExt.DadosEmpresaLogada = Me.DadosEmpresaLogada


        Dim complemento As String = "-nfe.xml"

        Dim modeloTexto As String = ""
        Dim serieTexto As String = ""
        Dim MODELO As String = "NF"
        ' The model is NFC-e when NumeroDoc starts with "NC" or when the supplied document has mod
        ' 65; in every other case it is NF-e. _modelo later chooses "55" or "65" for the service
        ' configuration.
        If Not _FiscalNFXml Is Nothing Then
            If _FiscalNFXml.infNFe.ide.mod = CType(65, DFe.Classes.Flags.ModeloDocumento) Then
                MODELO = "NC"
            End If
        End If

        If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Me.NumeroDoc.Trim, 2) = "NC" OrElse MODELO = "NC" Then
            Me._modelo = GerarXMLNF.ModeloDocumento.NFCe
        Else
            Me._modelo = GerarXMLNF.ModeloDocumento.NFe
        End If

        ' _oNumeroDoc is the result of PegaNUmerodeumaString on NumeroDoc. It is converted to
        ' Integer for GetNf, so it must hold a valid integer whenever no document is supplied.
        Me._oNumeroDoc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Me.NumeroDoc)

        ' Only the exact string "3.10" selects VersaoP1. Any other value, including the default
        ' "4.00" and an empty string, selects VersaoP4.
        If VersaoProcesso = "3.10" Then
            Me._versao = versoes.VersaoP1
        Else
            Me._versao = versoes.VersaoP4
        End If

        If _FiscalNFXml Is Nothing Then
            Me._nfe = Me.GetNf(CType(Me._oNumeroDoc, Integer), Emissao, OBSERVACAO, VersaoProcesso, cnaePrincipalDaEmpresa, ReferenciaNaDescricao, valorTroco)
        Else
            Me._nfe = _FiscalNFXml
        End If

        ' The access key is computed once here and names every file below. It may be replaced
        ' later from rejection texts (539, 562) before a protocol query, which changes the file
        ' names used from that point on.
        Dim chave = ObterChaveNFe.ChaveNFe(Me._nfe)

        Dim dataParaPesquisa As String = ""
        Dim ano As String = ""


        Dim dataParaPasta As String = ""
        ' dataParaPasta becomes the zero-filled month followed by the four-digit year; for
        ' example, month 3 gives "03" plus the year. It names the Autorizados subfolder. The round
        ' trip through FormatDateTime and CType relies on the current culture's short date format
        ' in both directions.
        If Emissao Is Nothing Then
            dataParaPasta = FormatDateTime(Date.Now, DateFormat.ShortDate)
        Else
            dataParaPasta = FormatDateTime(Emissao, DateFormat.ShortDate)
        End If

        dataParaPasta = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Month(CType(dataParaPasta, Date)).ToString, 2) & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(Year(CType(dataParaPasta, Date)).ToString, 4)
        Dim arquivoNome As String = chave & "-nfe.xml"

        ' Every path joins a folder column of the company row with the key-based name.
        ' PastaValidar holds the draft in Temp and the saved copy in Validado. PastaXmlRetorno
        ' holds the .err, -nfe-ret and -num-lot files. PastaXmlEnviado\Autorizados\<month-year>
        ' holds the authorized results. Row 0 must exist or these lines throw.
        Dim arquivo As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString() & "\Temp\" & arquivoNome
        Dim padraoNFe As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString() & "\" & arquivoNome
        Dim arquivoEnvio As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnvio").ToString() & "\" & arquivoNome

        Dim arquivoErro As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString() & "\" & arquivoNome.ToString().Replace(".xml", ".err")
        Dim arquivoRetorno As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString() & "\" & arquivoNome

        Dim arquivoOriginal As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaValidar").ToString() & "\Validado\" & arquivoNome.ToString()
        Dim arquivoProtocolo As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString() & "\" & arquivoNome.ToString().Replace("-nfe.xml", "-nfe-ret.xml")
        Dim RecibodeLote As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString() & "\" & arquivoNome.ToString().Replace("-nfe.xml", "-num-lot.xml")
        Dim autorizadoProcesso As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & arquivoNome.ToString().Replace("-nfe.xml", "-procNFe.xml")
        Dim autorizado As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & arquivoNome

        ' The Validado folder and this month's Autorizados folder are created up front, because
        ' later writes to arquivoOriginal and to the -procNfe.xml paths assume both exist.
        If Not Directory.Exists(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoOriginal.ToString())) = True Then
            Directory.CreateDirectory(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(arquivoOriginal.ToString()))
        End If

        If Not Directory.Exists(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta) = True Then
            Directory.CreateDirectory(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta)
        End If
        'apaga qualquer arquivo já existente
        If File.Exists(arquivo) = True Then
            File.Delete(arquivo)
        End If
        If File.Exists(padraoNFe) = True Then
            File.Delete(padraoNFe)
        End If
        If File.Exists(arquivoErro) = True Then
            File.Delete(arquivoErro)
        End If
        If File.Exists(arquivoRetorno) = True Then
            File.Delete(arquivoRetorno)
        End If
        ' Files for this key left by an earlier attempt are removed so an old response can't be
        ' read as a new one. The Validado copy is removed only when the document is generated
        ' here; it is kept when the caller supplies one.
        If _FiscalNFXml Is Nothing Then
            If File.Exists(arquivoOriginal) = True Then
                File.Delete(arquivoOriginal)
            End If
        End If
        If File.Exists(arquivoProtocolo) = True Then
            File.Delete(arquivoProtocolo)
        End If

        If File.Exists(RecibodeLote) = True Then
            File.Delete(RecibodeLote)
        End If


        '-pro-rec-nfe.xml

        For Each arquivoreRec As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlErro").ToString(), "*-pro-rec.xml")
            ' The wildcard loops clear leftovers of every key, not just this one, from
            ' PastaXmlErro and PastaXmlRetorno. A file that can't be deleted is skipped silently,
            ' so cleanup never stops the emission.
            Try
                File.Delete(arquivoreRec)
            Catch ex As Exception
            End Try
        Next

        For Each AnalisearquivoreRec As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlErro").ToString(), "*-copia_analise.xml")
            Try
                File.Delete(AnalisearquivoreRec)
            Catch ex As Exception
            End Try
        Next


        For Each arquivoreErr As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString(), "*.err")
            Try
                File.Delete(arquivoreErr)
            Catch ex As Exception
            End Try
        Next


        For Each arquivoreErr_sitnfe As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString(), "*-nfe.err")
            Try
                File.Delete(arquivoreErr_sitnfe)
            Catch ex As Exception
            End Try
        Next


        For Each arquvoitemRetornoSITnfe As String In Directory.GetFiles(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlRetorno").ToString(), "*-sit.xml")
            Try
                File.Delete(arquvoitemRetornoSITnfe)
            Catch ex As Exception
            End Try
        Next

        ' The service configuration is built for "Autorizacao" and uses the schema folder beside
        ' the running assembly, the company row, the value from key 606, model 55 or 65, and
        ' VersaoProcesso. Its CfgServico drives every web-service call made through servicoNFe,
        ' and c also supplies the CSC data for the QR code.
        Dim c As ConfiguracaoApp = New ConfiguracaoApp()
        c = ConfiguraZeusNF.ConfigurarZeusNF("Autorizacao", System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim.ToUpper) & "\SchemasNFe", "", False, dt_uninfeEmpresaSelecionada, Me.DadosEmpresaLogada, salvartxt, CType(IIf(Me._modelo = GerarXMLNF.ModeloDocumento.NFe, "55", "65"), Flags.ModeloDocumento), VersaoProcesso)
        Dim _CONFIGURACOES As NFe.Utils.ConfiguracaoServico = c.CfgServico

        Dim servicoNFe = New NFe.Servicos.ServicosNFe(_CONFIGURACOES, Nothing)

        ' analiseVenda and analiseRetornoVenda sit in PastaXmlErro under the key. Both are deleted
        ' first, so each attempt starts with fresh analysis files.
        Dim analiseVenda As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlErro").ToString() & "\" & ObterChaveNFe.ChaveNFe(Me._nfe) & "-copia_analise.xml"
        If File.Exists(analiseVenda) = True Then
            File.Delete(analiseVenda)
        End If

        Dim analiseRetornoVenda As String = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlErro").ToString() & "\" & ObterChaveNFe.ChaveNFe(Me._nfe) & "-retorno_analise.xml"
        If File.Exists(analiseRetornoVenda) = True Then
            File.Delete(analiseRetornoVenda)
        End If


        ' The analysis copy is written before the responsible-technician block is added and before
        ' signing, so it shows the document exactly as generated or supplied.
        FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.NFe)(Me._nfe, analiseVenda)

        Dim idr = New [Shared].NFe.Classes.Informacoes.InfRespTec.infRespTec()

        ' Emitters whose UF is PR get a fixed infRespTec block with CNPJ, e-mail, phone and
        ' contact. For other states, infRespTec is left as the document already had it.
        If Me.DadosEmpresaLogada.UF = "PR" Then

            'Responsável Técnico;

            'efetuar cadastro em https://nfe.fazenda.pr.gov.br/nfe/CadastroRT

            idr.CNPJ = "00000000000000"
            idr.email = "contato@empresa.example"
            idr.fone = "0000000000"
            idr.xContato = "EMPRESA RESPONSAVEL"

            Me._nfe.infNFe.infRespTec = idr
        End If

        Dim xmlPegar As String = String.Empty

        ' Each section is serialized on its own only to learn which one fails; the string in
        ' xmlPegar is discarded. The order is references, ide, emit, dest, det, total, transp,
        ' infAdic, pag and finally the whole infNFe. The first failure sets auxiliar to that
        ' section's label.
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of System.Collections.Generic.List(Of NFe.Classes.Informacoes.Identificacao.NFref))(Me._nfe.infNFe.ide.NFref)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR NOTAS REFERENCIADAS"
            ' On a serialization error the user chooses what happens. Yes sets APENASVALIDAR and
            ' jumps to GravarValidado, which writes the still unsigned document to Validado for
            ' manual correction and returns True. Any other answer throws with the section label
            ' as the message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Identificacao.ide)(Me._nfe.infNFe.ide)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR IDE"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Emitente.emit)(Me._nfe.infNFe.emit)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR EMITENTE"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Destinatario.dest)(Me._nfe.infNFe.dest)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR DESTINATÁRIO"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of System.Collections.Generic.List(Of det))(Me._nfe.infNFe.det)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR PRODUTO(S)"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Total.total)(Me._nfe.infNFe.total)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR TOTAL"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Transporte.transp)(Me._nfe.infNFe.transp)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR TRANSPORTE"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try
        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.Observacoes.infAdic)(Me._nfe.infNFe.infAdic)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR OBSERVAÇÕES"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        Try
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of System.Collections.Generic.List(Of pag))(Me._nfe.infNFe.pag)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR PAGAMENTOS"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        Try
            ' The full infNFe is checked last, so this step catches problems outside the sections
            ' checked one by one above, such as infRespTec.
            xmlPegar = FuncoesXml.ClasseParaXmlString(Of NFe.Classes.Informacoes.infNFe)(Me._nfe.infNFe)
        Catch ex As Exception

            auxiliar = "ERRO AO SERIALIZAR TODO"
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        ' Without temassinatura, a supplied document is treated as unsigned and goes through
        ' signing like a generated one. With temassinatura, a supplied document skips the whole
        ' signing block and is sent as given.
        If Not Me.temassinatura Then
            _FiscalNFXml = Nothing
        End If

        Try
            If _FiscalNFXml Is Nothing Then
                ' For model 65 with authorization version 400, infNFeSupl is created and its
                ' urlChave is filled before signing, using tpAmb and cUF from the configuration.
                If Me._nfe.infNFe.ide.Mod = 65 Then
                    If c.CfgServico.VersaoNFeAutorizacao = 400 Then
                        Me._nfe.infNFeSupl = New NFe.Classes.infNFeSupl()
                        Me._nfe.infNFeSupl.urlChave = NFe.Utils.InformacoesSuplementares.ExtinfNFeSupl.ObterUrl(Me._nfe.infNFeSupl, c.CfgServico.tpAmb, c.CfgServico.cUF, CType(1, NFe.Utils.TipoUrlConsultaPublica), 400, 2)
                    End If
                End If
                ' Assina replaces _nfe with the signed document. The NFC-e QR code is computed
                ' afterwards from that document, using QR version 2 and the CSC token and code of
                ' the configuration. If infNFeSupl was not created above, as happens with other
                ' authorization versions, a new one holding only qrCode is attached.
                Me._nfe = NFe.Utils.NFe.ExtNFe.Assina(Me._nfe, Nothing)
                If Me._nfe.infNFe.ide.Mod = 65 Then
                    If Me._nfe.infNFeSupl Is Nothing Then
                        Me._nfe.infNFeSupl = New NFe.Classes.infNFeSupl() With {.qrCode = NFe.Utils.InformacoesSuplementares.ExtinfNFeSupl.ObterUrlQrCode(Me._nfe.infNFeSupl, Me._nfe, CType(2, NFe.Utils.VersaoQrCode), c.ConfiguracaoCsc.CIdToken, c.ConfiguracaoCsc.Csc)}
                    Else
                        Me._nfe.infNFeSupl.qrCode = NFe.Utils.InformacoesSuplementares.ExtinfNFeSupl.ObterUrlQrCode(Me._nfe.infNFeSupl, Me._nfe, CType(2, NFe.Utils.VersaoQrCode), c.ConfiguracaoCsc.CIdToken, c.ConfiguracaoCsc.Csc)
                    End If
                End If
            End If

        Catch ex As Exception
            ' A signing or QR-code failure offers the same choice as a serialization error.
            ' Answering Yes saves the document to Validado as it stands at that moment, which may
            ' be unsigned or only partly prepared.
            auxiliar = "ERRO AO ASSINAR..." & vbCrLf & ex.Message
            frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Dim myDi As DialogResult = frmModalGlobal.DialogResult
            If myDi = DialogResult.Yes Then
                APENASVALIDAR = True
                GoTo GravarValidado
            Else
                Throw New Exception(auxiliar)
            End If

        End Try

        ' Validation-only mode: the signed document is checked with Valida and saved to Validado
        ' without contacting the authorization service. Even when validation throws, the user can
        ' still save the document by answering Yes.
        If APENASVALIDAR = True Then
            Try
                Me._nfe = NFe.Utils.NFe.ExtNFe.Valida(Me._nfe, Nothing)
            Catch ex As Exception
                auxiliar = "ERRO AO VALIDAR..." & vbCrLf & ex.Message
                frmModalGlobal = New Solar.Core.MetroMessageBox("Você está com ERROS de Serialização do Arquivo", "Sobre o Erro : " & vbCrLf & auxiliar & "Deseja Gravar a NOTA sem Transmitir para procurar o Erro no XML e tentar corrigir o erro DENTRO DO ARQUIVO e transmitir posteriormente ?", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim myDi As DialogResult = frmModalGlobal.DialogResult
                If myDi = DialogResult.Yes Then
                    APENASVALIDAR = True
                Else
                    Throw New Exception(auxiliar)
                End If
            End Try

' Shared end point for validation-only runs and for the save choice after an error. It writes _nfe
' to Validado, exposes that path in CaminProt and the key in chNFe, and returns True without any
' protocol.
GravarValidado:
            If Not Me._nfe Is Nothing Then
                Dim nomeDoArquivoXMLNFe As String = String.Empty
                If Not Me._nfe Is Nothing Then
                    nomeDoArquivoXMLNFe = arquivoOriginal
                    FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.NFe)(Me._nfe, nomeDoArquivoXMLNFe)
                End If

                Me.CaminProt = arquivoOriginal
                Me.chNFe = chave
                Return True
            End If
            Return False
        End If

        Try
            ' A service status query comes before transmission. Any answer other than 107, the
            ' code for a running service, raises an exception that the Catch below absorbs.
            ' Transmission therefore goes ahead whatever the status query returns or throws; only
            ' the wait message differs.
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde... Consultando Situação do Serviço online...")
            Dim retornoNFeStatus As NFe.Servicos.Retorno.RetornoNfeStatusServico = servicoNFe.NfeStatusServico()
            cStat = retornoNFeStatus.Retorno.cStat.ToString().Trim()
            xMotivo = retornoNFeStatus.Retorno.xMotivo.ToString().Trim()
            Me.erroRetorno = cStat & "-" & xMotivo
            xMotivo = Me.erroRetorno
            If cStat.Trim() <> "107" Then
                Wait.BLL.Wait.Close()
                Throw New Exception(Me.erroRetorno)
            End If

            ' After a 107 answer the result members are cleared, so nothing from an earlier
            ' document is read back for this one. On the Catch path they keep their earlier
            ' values, and that includes nProt, which the asynchronous branch tests for emptiness.
            cStat = ""
            xMotivo = ""
            Me.erroRetorno = ""

            xMotivo = ""
            nProt = ""
            chNFe = ""
            Me.CaminProt = ""
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde... Iniciando Transmissão de sua Nota Fiscal.....")
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde... Iniciando Transmissão de sua Nota Fiscal.....")
        End Try


        ' IndSinc in the company row selects how the document is sent. True uses synchronous
        ' sending in this block, which always ends by returning or throwing. False uses
        ' asynchronous sending with receipt polling in the block below.
        If CBool(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("IndSinc")) Then
            Try

                ' Sends a one-document batch numbered 1 in synchronous mode, with the last
                ' argument True. The response's cStat and xMotivo become the provisional result,
                ' and erroRetorno is built as code, line break, reason.
                Dim retornoEnvioLoteAssincrono As NFe.Servicos.Retorno.RetornoNfeAutorizacao = servicoNFe.NFeAutorizacao(Convert.ToInt32(1), NFe.Classes.Servicos.Tipos.IndicadorSincronizacao.Sincrono, New List(Of NFe.Classes.NFe)({Me._nfe}), True)
                NRemNFe = retornoEnvioLoteAssincrono.Retorno.xMotivo
                cStat = CType(retornoEnvioLoteAssincrono.Retorno.cStat, String)

                erroRetorno = retornoEnvioLoteAssincrono.Retorno.cStat & vbNewLine & retornoEnvioLoteAssincrono.Retorno.xMotivo
                xMotivo = retornoEnvioLoteAssincrono.Retorno.xMotivo

                'Caso realmente seja assincrono coloque aqui para salvar os dados do recibo e do lote para fazer a consulta posteriormente conforme sua preferencia
                If CType(cStat, Integer) = 104 Then
                    ' Code 104 means the batch was processed, so the real outcome is in the
                    ' document's own protocol. Its cStat and xMotivo replace the batch values for
                    ' every decision below.
                    cStat = retornoEnvioLoteAssincrono.Retorno.protNFe.infProt.cStat
                    xMotivo = retornoEnvioLoteAssincrono.Retorno.protNFe.infProt.xMotivo
                    NRemNFe = retornoEnvioLoteAssincrono.Retorno.protNFe.infProt.xMotivo
                    erroRetorno = cStat & vbNewLine & xMotivo
                End If

                ' Rejections 928, 930 and 931 concern the beneficiary code. After two dialogs the
                ' user may type a code; the box suggests PR830004. The typed code is trimmed,
                ' upper-cased, passed through PreparaStringNFe and kept in cBenefX.
                Select Case CType(cStat, Integer)
                    'Informado de valor para CST que necessita informar o Cód. de Beneficiário.
                    Case 928, 930, 931

                        frmModalGlobal = New Solar.Core.MetroMessageBox("Rejeição " & cStat & " relacionada ao Código do beneficiário", xMotivo & vbNewLine & "Você está vendo esta mensagem por que está utilizando uma CST que que necessita que para ela seja informado um código de Beneficiário." & vbNewLine & "Caso tenha esse código em mãos, informe no proximo campo que aparecerá, ou caso não tenha solicite a seu contador este código para informar na janela que se abrira em seguida." & vbNewLine & "Em alguns casos utilizar a CST 090 já resolve o este problema.", 5, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Ja tem o código ?", "Se ja pegou o código com seu contador ou tem o código em mãos, quier informar este código manualmente agora ?" & vbNewLine & "Lembre-se que este código deve ser parecido com isto PR829999", 5, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Dim myDi As DialogResult = frmModalGlobal.DialogResult
                        If myDi = DialogResult.Yes Then

                            frmModalGlobalImput = New Solar.Core.MetroImputBox("Código do Beneficiário ", " Informe um valor", "", "PR830004")
                            frmModalGlobalImput.ShowDialog()

                            If frmModalGlobalImput.Text.Trim() <> "" Then
                                cBenefX = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(frmModalGlobalImput.Text.Trim().ToUpper(), True, True)
                            Else
                                cBenefX = ""
                            End If
                        End If
                        ' The restart depends on cBenefX alone, not on the dialog answer, so a
                        ' code left from an earlier pass also sends control back to Reinicio.
                        ' There the document is regenerated whenever no document was supplied.
                        If cBenefX <> "" Then
                            GoTo Reinicio
                        End If

                End Select

                ' With manterXML, the raw response text is stored in analiseRetornoVenda. Every
                ' later response in this method goes to that same file.
                If manterXML = True Then
                    FuncoesXml.StringpagaXML(CType(retornoEnvioLoteAssincrono.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                End If
                ' impx holds the response as Object, so Retorno.protNFe and Retorno.versao in case
                ' 100 are resolved late-bound at run time.
                impx = CType(retornoEnvioLoteAssincrono, Object)

                Dim ArquivoAutorizadoProcesso As String

                ' Val reads the cStat text as a number. 100 returns at once. 204 and 539 try to
                ' recover an earlier authorization. 704, and the 204/539 paths that find nothing,
                ' leave the Select and continue at ConsultaProtocolo. 504 and every other code
                ' throw erroRetorno.
                Select Case Val(cStat)
                    Case 704

                    Case 100 'NOTA AUTORIZADA NA HORA (Processo Sincrono)
                        Dim pROTOLOCO As String = String.Empty
                        Dim nfeProc1 As NFe.Classes.nfeProc = New NFe.Classes.nfeProc()

                        ' For 100, the signed document and the returned protocol are joined into
                        ' an nfeProc. It is saved in the month folder as <protocol
                        ' chNFe>-procNfe.xml, and that path becomes CaminProt.
                        nfeProc1.NFe = Me._nfe
                        nfeProc1.protNFe = impx.Retorno.protNFe
                        nfeProc1.versao = CType(impx.Retorno.versao, String)

                        If Not nfeProc1.protNFe Is Nothing Then

                            pROTOLOCO = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeProc1.protNFe.infProt.chNFe & "-procNfe.xml"

                            FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeProc1, pROTOLOCO)
                        End If

                        nProt = nfeProc1.protNFe.infProt.nProt
                        cStat = "100"
                        xMotivo = "Autorizado o uso da NF-e"
                        Me.CaminProt = pROTOLOCO
                        Me.chNFe = chave

                        autorizada = True
                        Wait.BLL.Wait.Close()
                        Return True

                    Case 204, 539


                        ' Duplicate-document rejections: xMotivo is cut apart to get the access
                        ' key of the document already on file and a batch receipt number. These
                        ' are then used to fetch that document's protocol instead of failing.
                        Dim isnumero As Boolean = False
                        Dim recibonumseraNum As Object
                        If xMotivo.Trim.ToUpper.Contains("COM DIFERENCA NA CHAVE") Then
                            isnumero = True
                            ' For the key-difference text, the receipt comes from the last 19
                            ' characters. The key comes from the last 68 characters with brackets
                            ' and the receipt removed. If that gives an empty key, the protocol's
                            ' chNFe is used. If the key is still not numeric, the last 46
                            ' characters without brackets and colons are tried.
                            recibonumseraNum = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(xMotivo.Trim(), 19)
                            recibonumseraNum = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(recibonumseraNum.ToString())
                            Try
                                chave = ""
                                chave = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(xMotivo.Trim(), 68).Replace("[", "").Replace("]", "").Replace(recibonumseraNum.ToString().Trim(), "").Trim()


                            Catch ex As Exception

                            End Try

                            If chave = "" Then
                                If Not retornoEnvioLoteAssincrono.Retorno.protNFe Is Nothing Then
                                    chave = retornoEnvioLoteAssincrono.Retorno.protNFe.infProt.chNFe.ToString().Trim()
                                End If
                            End If
                            If Not IsNumeric(chave) Then

                                chave = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(xMotivo.Trim(), 46).Replace("[", "").Replace("]", "").Replace(xMotivo.ToString().Trim(), "").Trim()

                                chave = chave.Replace(":", "")
                            End If
                            ' A numeric key is copied to the clipboard for the manual lookup
                            ' described in the comment further down.
                            If IsNumeric(chave) Then
                                Clipboard.SetText(chave.ToString())
                            End If
                        Else
                            ' 204: Duplicidade de NF-e [nRec:999999999999999]
                            Dim seplit As String() = Split(xMotivo.Trim(), "[nRec:", -1)
                            ' Traced with the sample in the comment above: splitting on "[nRec:"
                            ' leaves "999999999999999]" in seplit(1). That is shorter than 17
                            ' characters, so it goes whole to PegaNUmerodeumaString. When the
                            ' marker is missing, Split returns one element, seplit(1) throws, and
                            ' the whole trimmed text is used instead.
                            Try
                                recibonumseraNum = seplit(1)
                                recibonumseraNum = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(recibonumseraNum.ToString().Trim(), 17))
                            Catch ex As Exception

                                recibonumseraNum = seplit(0)
                                recibonumseraNum = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(recibonumseraNum.ToString().Trim(), 17))

                            End Try

                        End If
                        Dim cr As ConsultaReciboNFe = New ConsultaReciboNFe()


                        'Caso ela ja esteja gravada bsuca ela em arquivo
                        ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & chave & "-procNfe.xml"
                        ' If the authorized file for the recovered key is already in this month's
                        ' folder, its stored protocol is reused and True is returned without a
                        ' web-service call. A different vNF triggers a warning. Whatever the
                        ' answer, the method still returns True with the stored protocol;
                        ' answering No only changes erroRetorno first.
                        If File.Exists(ArquivoAutorizadoProcesso) = True Then

                            Dim lido As Boolean = False
                            Try
                                Dim Busca As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.nfeProc).Name, ArquivoAutorizadoProcesso)
                                Dim nfeprocAuto As NFe.Classes.nfeProc = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.nfeProc)(Busca)
                                If nfeprocAuto.NFe.infNFe.total.ICMSTot.vNF = Me._nfe.infNFe.total.ICMSTot.vNF Then

                                Else
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Preste Atenção ?", "Isto pode ser um problema !!!" & vbCrLf & "Percebemos que o Documento que você está tentando Transmitir para: " & vbCrLf & If(Not Me._nfe.infNFe.dest Is Nothing, Me._nfe.infNFe.dest.xNome, " CONSUMIDOR NÃO IDENTIFICADO") & ", não coincide com o arquivo encontrado na pasta : " & vbCrLf & ArquivoAutorizadoProcesso & vbCrLf & "pois verificamos que o TOTAL do documento que está tentando transmitir não é o mesmo do que o que encontramos na pasta." & vbCrLf & "A melhor alternativa para o momento é PARAR de emitir notas e entrar em contato com o suporte ou prosseguir por sua conta e risto." & vbCrLf & "Deseja prosseguir mesmo assim !!!", 5, 0, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()
                                    Dim myDi As DialogResult = frmModalGlobal.DialogResult
                                    If myDi = DialogResult.No Then

                                        erroRetorno = cStat & vbNewLine & xMotivo
                                        autorizada = False

                                    Else

                                    End If

                                End If
                                Wait.BLL.Wait.Close()
                                nProt = nfeprocAuto.protNFe.infProt.nProt
                                cStat = "100"
                                xMotivo = "Autorizado o uso da NF-e"
                                Me.CaminProt = ArquivoAutorizadoProcesso
                                Me.chNFe = chave
                                autorizada = True

                                Return True
                            Catch ex As Exception
                                lido = False
                            End Try

                            ' When reading the stored file fails, the protocol is queried online
                            ' by key. It is joined with the document read from that same file,
                            ' then saved again under the protocol's key. If the query returns
                            ' Nothing, the Exit Try below ends the block and Exit Function
                            ' follows, so the method returns False.
                            If lido = False Then


                                Dim RetornoBuscaOnline As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo = servicoNFe.NfeConsultaProtocolo(chave)

                                If Not RetornoBuscaOnline Is Nothing Then
                                    Dim Busca As NFe.Classes.NFe = FuncoesXml.ArquivoXmlParaClasse(Of NFe.Classes.NFe)(ArquivoAutorizadoProcesso)


                                    If Busca.infNFe.total.ICMSTot.vNF = Me._nfe.infNFe.total.ICMSTot.vNF Then

                                    Else
                                        frmModalGlobal = New Solar.Core.MetroMessageBox("Preste Atenção ?", "Isto pode ser um problema !!!" & vbCrLf & "Percebemos que o Documento que você está tentando Transmitir para: " & vbCrLf & Me._nfe.infNFe.dest.xNome & ", não coincide com o arquivo encontrado na pasta : " & vbCrLf & ArquivoAutorizadoProcesso & vbCrLf & "pois verificamos que o TOTAL do documento que está tentando transmitir não é o mesmo do que o que encontramos na pasta." & vbCrLf & "A melhor alternativa para o momento é PARAR de emitir notas e entrar em contato com o suporte ou prosseguir por sua conta e risto." & vbCrLf & "Deseja prosseguir mesmo assim !!!", 5, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        Dim myDi As DialogResult = frmModalGlobal.DialogResult
                                        If myDi = DialogResult.No Then

                                            erroRetorno = cStat & vbNewLine & xMotivo
                                            autorizada = False

                                        Else

                                        End If

                                    End If

                                    Dim nfeproce As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {
                                        .NFe = Busca,
                                        .protNFe = RetornoBuscaOnline.Retorno.protNFe,
                                        .versao = RetornoBuscaOnline.Retorno.versao
                                    }

                                    If Not nfeproce.protNFe Is Nothing Then

                                        ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeproce.protNFe.infProt.chNFe & "-procNfe.xml"

                                        FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeproce, ArquivoAutorizadoProcesso)

                                    End If
                                    chNFe = nfeproce.protNFe.infProt.chNFe
                                    nProt = nfeproce.protNFe.infProt.nProt
                                    cStat = "100"
                                    xMotivo = "Autorizado o uso da NF-e"
                                    Me.CaminProt = ArquivoAutorizadoProcesso

                                    autorizada = True
                                    Wait.BLL.Wait.Close()
                                    Return True



                                End If


                            End If
                            'Verifique se o número é numerico e depois Jogue o número da CHAVE na área de tranferencia
                            'Abre a borda inclui a NOTA PREENCHE A PROCURA COM O ERRO DA CHAVE e faça o processo manual
                            Exit Try


                        Else


                            ' Reached when no stored file exists. With a numeric receipt, the
                            ' batch result is queried by receipt. If that query throws, the
                            ' protocol is fetched by key and joined to the current document
                            ' instead.
                            If recibonumseraNum.ToString().Trim() <> "" Then


                                If IsNumeric(recibonumseraNum.ToString().Trim()) Then
                                    Dim retorno As NFe.Servicos.Retorno.RetornoNFeRetAutorizacao
                                    Try


                                        retorno = servicoNFe.NFeRetAutorizacao(recibonumseraNum)
                                        If manterXML = True Then
                                            FuncoesXml.StringpagaXML(CType(retorno.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                                        End If
                                    Catch ex As Exception
                                        Dim RetornoBuscaOnline As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo = servicoNFe.NfeConsultaProtocolo(chave)
                                        If Not RetornoBuscaOnline Is Nothing Then


                                            Dim nfeproce As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {
                                               .NFe = Me._nfe,
                                               .protNFe = RetornoBuscaOnline.Retorno.protNFe,
                                               .versao = RetornoBuscaOnline.Retorno.versao
                                           }

                                            If Not nfeproce.protNFe Is Nothing Then

                                                ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeproce.protNFe.infProt.chNFe & "-procNfe.xml"

                                                FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeproce, ArquivoAutorizadoProcesso)

                                            End If
                                            chNFe = nfeproce.protNFe.infProt.chNFe
                                            nProt = nfeproce.protNFe.infProt.nProt
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da NF-e"
                                            Me.CaminProt = ArquivoAutorizadoProcesso

                                            autorizada = True
                                            Wait.BLL.Wait.Close()
                                            Return True

                                        End If
                                    End Try
                                    ' A non-empty protocol list gives the authorization from its
                                    ' first entry. An empty list leaves the Select, and control
                                    ' continues at ConsultaProtocolo with the current key. A
                                    ' missing response or Retorno throws erroRetorno.
                                    If Not retorno Is Nothing Then
                                        If Not retorno.Retorno Is Nothing Then


                                            If Not retorno.Retorno.protNFe Is Nothing Then

                                                If retorno.Retorno.protNFe.Count = 0 Then


                                                Else


                                                    Dim nfeproce As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {
                                             .NFe = Me._nfe,
                                             .protNFe = retorno.Retorno.protNFe(0),
                                             .versao = retorno.Retorno.versao
                                         }

                                                    If Not nfeproce.protNFe Is Nothing Then

                                                        ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeproce.protNFe.infProt.chNFe & "-procNfe.xml"

                                                        FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeproce, ArquivoAutorizadoProcesso)

                                                    End If
                                                    chNFe = nfeproce.protNFe.infProt.chNFe
                                                    nProt = nfeproce.protNFe.infProt.nProt
                                                    cStat = "100"
                                                    xMotivo = "Autorizado o uso da NF-e"
                                                    Me.CaminProt = ArquivoAutorizadoProcesso

                                                    autorizada = True
                                                    Wait.BLL.Wait.Close()


                                                    Return True

                                                End If


                                            Else

                                                Wait.BLL.Wait.Close()
                                                autorizada = False

                                                cStat = retorno.Retorno.protNFe(0).infProt.cStat
                                                xMotivo = retorno.Retorno.protNFe(0).infProt.xMotivo

                                                Me.erroRetorno = cStat & "-" & xMotivo

                                                Throw New Exception(Me.erroRetorno)
                                            End If
                                        Else

                                            Wait.BLL.Wait.Close()
                                            autorizada = False
                                            Throw New Exception(Me.erroRetorno)
                                        End If
                                    Else

                                        Wait.BLL.Wait.Close()
                                        autorizada = False
                                        Throw New Exception(Me.erroRetorno)
                                    End If


                                End If

                            End If


                        End If

                    ' Code 504, and every code not handled above, end with the batch-level
                    ' erroRetorno built right after sending.
                    Case 504
                        Wait.BLL.Wait.Close()
                        autorizada = False
                        Throw New Exception(Me.erroRetorno)
                    Case Else


                        Wait.BLL.Wait.Close()
                        autorizada = False
                        Throw New Exception(Me.erroRetorno)
                End Select

ConsultaProtocolo:
                ' Protocol query by key, reached after 704 or after a duplicate that could not be
                ' resolved. A 562 answer makes the whole bracket-free xMotivo the new key, and the
                ' query repeats for as long as 562 comes back. A 100 answer saves the nfeProc the
                ' same way as a direct authorization. Any other code throws with cStat-xMotivo.
                Dim retornoConsulta As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo = servicoNFe.NfeConsultaProtocolo(chave)
                If Not retornoConsulta.Retorno Is Nothing Then
                    If manterXML = True Then
                        FuncoesXml.StringpagaXML(CType(retornoConsulta.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                    End If
                    If Not retornoConsulta.Retorno Is Nothing Then
                        If retornoConsulta.Retorno.cStat = 562 Then
                            chave = retornoConsulta.Retorno.xMotivo.Replace("]", "").Replace("[", "")
                            GoTo ConsultaProtocolo
                        End If

                        If retornoConsulta.Retorno.cStat = 100 Then
                            Dim nfeProcConsulta As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {
                                .NFe = Me._nfe,
                                .protNFe = retornoConsulta.Retorno.protNFe,
                                .versao = retornoConsulta.Retorno.versao
                            }

                            If Not nfeProcConsulta.protNFe Is Nothing Then

                                ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeProcConsulta.protNFe.infProt.chNFe & "-procNfe.xml"

                                FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeProcConsulta, ArquivoAutorizadoProcesso)

                            End If
                            chNFe = nfeProcConsulta.protNFe.infProt.chNFe
                            nProt = nfeProcConsulta.protNFe.infProt.nProt
                            cStat = "100"
                            xMotivo = "Autorizado o uso da NF-e"
                            Me.CaminProt = ArquivoAutorizadoProcesso
                            Wait.BLL.Wait.Close()
                            autorizada = True
                            Return True
                        End If

                        Wait.BLL.Wait.Close()
                        cStat = CType(retornoConsulta.Retorno.cStat, String)
                        xMotivo = retornoConsulta.Retorno.xMotivo
                        Me.erroRetorno = cStat & "-" & xMotivo
                        autorizada = False
                        Throw New Exception(Me.erroRetorno)
                    Else
                        Wait.BLL.Wait.Close()
                        cStat = CType(retornoConsulta.Retorno.cStat, String)
                        xMotivo = retornoConsulta.Retorno.xMotivo
                        Me.erroRetorno = cStat & "-" & xMotivo
                        autorizada = False
                        Throw New Exception(Me.erroRetorno)
                    End If
                Else
                    Wait.BLL.Wait.Close()
                    autorizada = False
                    Throw New Exception(Me.erroRetorno)
                End If
            Catch ex As Exception
                ' Every failure inside the synchronous block ends here, including the deliberate
                ' throws above. The message is kept in erroRetorno and rethrown in a new
                ' exception, so callers see only the message text.
                Wait.BLL.Wait.Close()
                autorizada = False
                Me.erroRetorno = ex.Message
                Throw New Exception(Me.erroRetorno)
            Finally
                Wait.BLL.Wait.Close()
            End Try

            Wait.BLL.Wait.Close()

            ' Only the Exit Try in the 204/539 branch arrives here. The function then returns its
            ' default value, False.
            Exit Function
        End If

        If Not CBool(dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("IndSinc")) Then

            Try
                ' Sends batch 1 in asynchronous mode, with the last argument False. The answer
                ' carries only a receipt, so the result has to be polled afterwards.
                Dim retornoEnvioLoteAssincrono As NFe.Servicos.Retorno.RetornoNfeAutorizacao = servicoNFe.NFeAutorizacao(Convert.ToInt32(1), NFe.Classes.Servicos.Tipos.IndicadorSincronizacao.Assincrono, New List(Of NFe.Classes.NFe)({Me._nfe}), False)

                NRemNFe = retornoEnvioLoteAssincrono.Retorno.xMotivo
                cStat = CType(retornoEnvioLoteAssincrono.Retorno.cStat, String)

                erroRetorno = retornoEnvioLoteAssincrono.Retorno.cStat & vbNewLine & retornoEnvioLoteAssincrono.Retorno.xMotivo
                xMotivo = retornoEnvioLoteAssincrono.Retorno.xMotivo

                'Caso realmente seja assincrono coloque aqui para salvar os dados do recibo e do lote para fazer a consulta posteriormente conforme sua preferencia
                If CType(cStat, Integer) = 103 Then

                    ' Code 103 means the batch was received. The receipt number is stored in
                    ' nProt, which then serves as the polling key, and the code waits one second
                    ' before the first query.
                    nProt = retornoEnvioLoteAssincrono.Retorno.infRec.nRec

                    Threading.Thread.Sleep(1000)

                End If

                If manterXML = True Then
                    FuncoesXml.StringpagaXML(CType(retornoEnvioLoteAssincrono.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                End If
                ' Without a receipt in nProt the method stops here. The test is on nProt rather
                ' than on the batch code.
                If nProt.Trim() = "" Then


                    Throw New Exception("Não encontramos o Recibo do Protocolo de Envio.")

                Else

                    Dim ArquivoAutorizadoProcesso As String

                    ' oo counts polling rounds for the Re loop. It starts at 1 and is only set
                    ' back to 1 by a restart from Reinicio.
                    Dim oo As Integer = 1
' Each round rebuilds the expected authorized path for the current key, which may have changed
' after a 539. It then queries the batch result by receipt.
Re:                 ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & chave & "-procNfe.xml"
                    Dim retornoLoteAssincrono As NFe.Servicos.Retorno.RetornoNFeRetAutorizacao = servicoNFe.NFeRetAutorizacao(nProt)


                    Dim ArquivoAutorizadoProcessoINloop As String
                    Dim lido As Boolean = False
                    If Not retornoLoteAssincrono Is Nothing Then


                        If Not retornoLoteAssincrono.Retorno Is Nothing Then

                            If manterXML = True Then
                                FuncoesXml.StringpagaXML(CType(retornoLoteAssincrono.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                            End If
                            ' A protocol list means the batch is finished. An authorized file
                            ' already on disk for the key takes precedence: its stored protocol is
                            ' returned. The vNF warning here behaves as in the synchronous branch
                            ' and does not prevent the return.
                            If Not retornoLoteAssincrono.Retorno.protNFe Is Nothing Then
                                If retornoLoteAssincrono.Retorno.protNFe.Count > 0 Then

                                    'Caso ela ja esteja gravada bsuca ela em arquivo
                                    If File.Exists(ArquivoAutorizadoProcesso) = True Then

                                        Try
                                            ArquivoAutorizadoProcessoINloop = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.nfeProc).Name, ArquivoAutorizadoProcesso)
                                            Dim nfeprocAuto As NFe.Classes.nfeProc = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.nfeProc)(ArquivoAutorizadoProcessoINloop)
                                            If nfeprocAuto.NFe.infNFe.total.ICMSTot.vNF = Me._nfe.infNFe.total.ICMSTot.vNF Then

                                            Else
                                                frmModalGlobal = New Solar.Core.MetroMessageBox("Preste Atenção ?", "Isto pode ser um problema !!!" & vbCrLf & "Percebemos que o Documento que você está tentando Transmitir para: " & vbCrLf & Me._nfe.infNFe.dest.xNome & ", não coincide com o arquivo encontrado na pasta : " & vbCrLf & ArquivoAutorizadoProcesso & vbCrLf & "pois verificamos que o TOTAL do documento que está tentando transmitir não é o mesmo do que o que encontramos na pasta." & vbCrLf & "A melhor alternativa para o momento é PARAR de emitir notas e entrar em contato com o suporte ou prosseguir por sua conta e risto." & vbCrLf & "Deseja prosseguir mesmo assim !!!", 5, 0, "", "", False, False, "")
                                                frmModalGlobal.ShowDialog()
                                                Dim myDi As DialogResult = frmModalGlobal.DialogResult
                                                If myDi = DialogResult.No Then

                                                    erroRetorno = cStat & vbNewLine & xMotivo
                                                    autorizada = False

                                                Else

                                                End If

                                            End If
                                            chNFe = nfeprocAuto.protNFe.infProt.chNFe
                                            nProt = nfeprocAuto.protNFe.infProt.nProt
                                            cStat = "100"
                                            xMotivo = "Autorizado o uso da NF-e"
                                            Me.CaminProt = ArquivoAutorizadoProcesso
                                            Me.chNFe = chave

                                            autorizada = True

                                            Return True
                                        Catch ex As Exception
                                            lido = False
                                        End Try

                                        'Caso ela não esteja localizada na pasta ou esteja com erro de leitura busca ela online
                                        If lido = False Then

' Protocol lookup by key, entered after a failed file read or from the 539 handling below. The
' document compared and saved with the protocol is the file on disk if it exists, otherwise the
' current _nfe. A query returning Nothing falls through to the code checks below.
ConsultaOnline:
                                            Dim RetornoBuscaOnline As NFe.Servicos.Retorno.RetornoNfeConsultaProtocolo = servicoNFe.NfeConsultaProtocolo(chave)

                                            If Not RetornoBuscaOnline Is Nothing Then
                                                If manterXML = True Then
                                                    FuncoesXml.StringpagaXML(CType(RetornoBuscaOnline.RetornoCompletoStr.ToString(), String), analiseRetornoVenda)
                                                End If
                                                Dim Busca As Object
                                                If File.Exists(ArquivoAutorizadoProcesso) = True Then
                                                    Busca = FuncoesXml.ArquivoXmlParaClasse(Of NFe.Classes.NFe)(ArquivoAutorizadoProcesso)

                                                Else
                                                    Busca = Me._nfe

                                                End If
                                                If Busca.infNFe.total.ICMSTot.vNF <> Me._nfe.infNFe.total.ICMSTot.vNF Then

                                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Preste Atenção ?", "Isto pode ser um problema !!!" & vbCrLf & "Percebemos que o Documento que você está tentando Transmitir para: " & vbCrLf & Me._nfe.infNFe.dest.xNome & ", não coincide com o arquivo encontrado na pasta : " & vbCrLf & ArquivoAutorizadoProcesso & vbCrLf & "pois verificamos que o TOTAL do documento que está tentando transmitir não é o mesmo do que o que encontramos na pasta." & vbCrLf & "A melhor alternativa para o momento é PARAR de emitir notas e entrar em contato com o suporte ou prosseguir por sua conta e risto." & vbCrLf & "Deseja prosseguir mesmo assim !!!", 5, 0, "", "", False, False, "")
                                                    frmModalGlobal.ShowDialog()
                                                    Dim myDi As DialogResult = frmModalGlobal.DialogResult
                                                    If myDi = DialogResult.No Then

                                                        erroRetorno = cStat & vbNewLine & xMotivo
                                                        autorizada = False

                                                    Else

                                                    End If

                                                End If

                                                Dim nfeproce As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {
                                                 .NFe = Busca,
                                                 .protNFe = RetornoBuscaOnline.Retorno.protNFe,
                                                 .versao = RetornoBuscaOnline.Retorno.versao
                                             }

                                                If Not nfeproce.protNFe Is Nothing Then

                                                    ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeproce.protNFe.infProt.chNFe & "-procNfe.xml"

                                                    FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeproce, ArquivoAutorizadoProcesso)

                                                End If
                                                chNFe = nfeproce.protNFe.infProt.chNFe
                                                nProt = nfeproce.protNFe.infProt.nProt
                                                cStat = "100"
                                                xMotivo = "Autorizado o uso da NF-e"
                                                Me.CaminProt = ArquivoAutorizadoProcesso

                                                autorizada = True
                                                Return True


                                            End If


                                        End If

                                    End If

                                    ' A 539 says an authorized document exists under a different
                                    ' key. The key is taken from the first 110 characters of
                                    ' xMotivo after removing the fixed rejection prefix. If that
                                    ' is not numeric, the code falls back to the last 44
                                    ' characters, and then to infProt.chNFe. The document Id is
                                    ' set to match, and the protocol is looked up online.
                                    If retornoLoteAssincrono.Retorno.protNFe(0).infProt.cStat = 539 Then


                                        chave = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(retornoLoteAssincrono.Retorno.protNFe(0).infProt.xMotivo.Trim(), 110).Replace("Rejeicao: Duplicidade de NF-e, com diferenca na Chave de Acesso. ", "").Trim()

                                        If Not IsNumeric(chave) Then
                                            chave = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(chave, 44)
                                            Me.chNFe = chave
                                        End If
                                        Me.chNFe = chave
                                        If Not IsNumeric(Me.chNFe) Then

                                            Me.chNFe = retornoLoteAssincrono.Retorno.protNFe(0).infProt.chNFe.Trim()
                                            chave = Me.chNFe

                                        End If
                                        ' nProt becomes the last 20 characters of xMotivo, passed
                                        ' through PegaNUmerodeumaString when they are not numeric.
                                        ' cStat and xMotivo are set to the authorized values
                                        ' before the online lookup has confirmed anything.
                                        nProt = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(retornoLoteAssincrono.Retorno.protNFe(0).infProt.xMotivo.Trim(), 20).Trim()
                                        If Not IsNumeric(nProt) Then
                                            nProt = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(nProt)
                                        End If

                                        cStat = "100"
                                        xMotivo = "Autorizado o uso da NF-e"
                                        Me._nfe.infNFe.Id = "NFe" & chave
                                        GoTo ConsultaOnline


                                    End If


                                    ' Same beneficiary-code handling as in the synchronous branch,
                                    ' with two differences: the input box suggests no value, and
                                    ' the typed code is only trimmed and upper-cased.
                                    Select Case CType(retornoLoteAssincrono.Retorno.protNFe(0).infProt.cStat, Integer)
                                        Case 928, 930, 931

                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Rejeição " & retornoLoteAssincrono.Retorno.protNFe(0).infProt.cStat & " relacionada ao Código do beneficiário", xMotivo & vbNewLine & "Você está vendo esta mensagem por que está utilizando uma CST que que necessita que para ela seja informado um código de Beneficiário." & vbNewLine & "Caso tenha esse código em mãos, informe no proximo campo que aparecerá, ou caso não tenha solicite a seu contador este código para informar na janela que se abrira em seguida." & vbNewLine & "Em alguns casos utilizar a CST 090 já resolve o este problema.", 5, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                            frmModalGlobal = New Solar.Core.MetroMessageBox("Ja tem o código ?", "Se ja pegou o código com seu contador ou tem o código em mãos, quier informar este código manualmente agora ?" & vbNewLine & "Lembre-se que este código deve ser parecido com isto PR829999", 5, 0, "", "", False, False, "")
                                            frmModalGlobal.ShowDialog()
                                            Dim myDi As DialogResult = frmModalGlobal.DialogResult
                                            If myDi = DialogResult.Yes Then

                                                frmModalGlobalImput = New Solar.Core.MetroImputBox("Código do Beneficiário ", " Informe um valor", "", "")
                                                frmModalGlobalImput.ShowDialog()

                                                If frmModalGlobalImput.Text.Trim() <> "" Then
                                                    cBenefX = frmModalGlobalImput.Text.Trim().ToUpper()
                                                Else
                                                    cBenefX = ""
                                                End If
                                            End If
                                            If cBenefX <> "" Then
                                                GoTo Reinicio
                                            End If

                                    End Select
                                    ' Any protocol code other than 100 ends the method, with that
                                    ' code and reason in erroRetorno.
                                    If Not retornoLoteAssincrono.Retorno.protNFe(0).infProt.cStat = 100 Then

                                        cStat = retornoLoteAssincrono.Retorno.protNFe(0).infProt.cStat
                                        xMotivo = retornoLoteAssincrono.Retorno.protNFe(0).infProt.xMotivo

                                        Me.erroRetorno = cStat & "-" & xMotivo

                                        autorizada = False

                                        Throw New Exception(Me.erroRetorno)
                                    End If

                                    ' An authorized protocol is joined to the sent document and
                                    ' saved as <chNFe>-procNfe.xml. nProt switches from the
                                    ' receipt number to the authorization protocol number.
                                    Dim nfeProcAutorizado As NFe.Classes.nfeProc = New NFe.Classes.nfeProc() With {.NFe = Me._nfe,
                                                                                                        .protNFe = retornoLoteAssincrono.Retorno.protNFe(0),
                                                                                                        .versao = retornoLoteAssincrono.Retorno.versao}


                                    If Not nfeProcAutorizado.protNFe Is Nothing Then

                                        ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & nfeProcAutorizado.protNFe.infProt.chNFe & "-procNfe.xml"

                                        FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.nfeProc)(nfeProcAutorizado, ArquivoAutorizadoProcesso)

                                    End If
                                    chNFe = nfeProcAutorizado.protNFe.infProt.chNFe
                                    nProt = nfeProcAutorizado.protNFe.infProt.nProt
                                    cStat = "100"
                                    xMotivo = "Autorizado o uso da NF-e"
                                    Me.CaminProt = ArquivoAutorizadoProcesso

                                    autorizada = True

                                    Return True

                                End If

                                ' No protocol yet, so the batch-level code decides. Code 105
                                ' (batch still processing), or a reason containing PROCESSAMENTO,
                                ' waits one second and polls again. Anything else throws with code
                                ' and reason.
                                cStat = CType(retornoLoteAssincrono.Retorno.cStat, String)
                                xMotivo = CType(retornoLoteAssincrono.Retorno.xMotivo, String)
                                erroRetorno = CType(retornoLoteAssincrono.Retorno.cStat, String) & vbNewLine & retornoLoteAssincrono.Retorno.xMotivo
                                ' AndAlso binds tighter than OrElse, so the oo <= 10 limit applies
                                ' only to the PROCESSAMENTO text. With 105, oo counts up from 1;
                                ' when it reaches 10, after nine one-second waits, the branch
                                ' below runs. With another code and PROCESSAMENTO in the reason,
                                ' polling stops once oo is 11, after ten waits.
                                If CType(cStat, Integer) = 105 OrElse xMotivo.Trim.ToUpper.Contains("PROCESSAMENTO") AndAlso oo <= 10 Then

                                    Threading.Thread.Sleep(1000)
                                    oo += 1

                                    ' On the tenth round with 105, the document without a protocol
                                    ' is saved as <key>-NFe.xml in the month folder. nProt takes
                                    ' the batch receipt, and True is returned with autorizada set,
                                    ' although no protocol has arrived.
                                    If oo = 10 Then
                                        If CType(cStat, Integer) = 105 Then
                                            ArquivoAutorizadoProcesso = dt_uninfeEmpresaSelecionada.Rows.Item(0).Item("PastaXmlEnviado").ToString() & "\Autorizados\" & dataParaPasta & "\" & chave & "-NFe.xml"
                                            FuncoesXml.ClasseParaArquivoXml(Of NFe.Classes.NFe)(Me._nfe, ArquivoAutorizadoProcesso)
                                            Me.chNFe = chave
                                            nProt = retornoEnvioLoteAssincrono.Retorno.infRec.nRec
                                            Me.CaminProt = ArquivoAutorizadoProcesso
                                            Me.chNFe = chave

                                            autorizada = True

                                            Return True
                                        End If
                                    End If

                                    GoTo Re

                                End If

                                ' Any batch code other than 105 and without PROCESSAMENTO throws
                                ' with the batch code and reason.
                                Wait.BLL.Wait.Close()
                                autorizada = False
                                Throw New Exception(Me.erroRetorno)

                            Else
                                Wait.BLL.Wait.Close()
                                autorizada = False
                                Throw New Exception(Me.erroRetorno)

                            End If
                        Else
                            Wait.BLL.Wait.Close()
                            autorizada = False
                            Throw New Exception(Me.erroRetorno)

                        End If
                    Else
                        Wait.BLL.Wait.Close()
                        autorizada = False
                        Throw New Exception(Me.erroRetorno)

                    End If
                End If
            Catch ex As Exception
                ' As in the synchronous block, every failure is rethrown with only its message,
                ' which is also left in erroRetorno.
                Wait.BLL.Wait.Close()
                Me.erroRetorno = ex.Message
                Throw New Exception(Me.erroRetorno)
            Finally
                Wait.BLL.Wait.Close()
            End Try

        End If

        Wait.BLL.Wait.Close()


        ' Creates an auxiliary file named aux-<key>-procNFe.xml in this month's Autorizados folder
        ' through emailExt, with RETRATO among its arguments.
        emailExt.CriarArquivoAuxiliar(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarPastadeumArquivo_PATH(autorizadoProcesso), "aux-" & arquivoNome.Replace("-nfe.xml", "-procNFe.xml"), "", 1, "RETRATO", "")

        Wait.BLL.Wait.Close()

        ' msg starts as "Erro!" and becomes a hint about the OBSERVAÇÃO field when erroRetorno,
        ' auxiliar or AauxiliarDetalhe mention infCpl. It is then thrown together with auxiliar
        ' and AauxiliarDetalhe.
        Dim msg As String = "Erro!"
        If erroRetorno.ToString.Trim.Contains("infCpl") OrElse auxiliar.ToString.Trim.Contains("infCpl") OrElse AauxiliarDetalhe.ToString.Trim.Contains("infCpl") Then
            msg = "O Erro está no campo OBSERVAÇÃO." & vbNewLine & "Remova caracteres especiais desde campo." & vbNewLine & "Evite Erros."
        End If

        If msg.Trim <> "" Then

            Wait.BLL.Wait.Close()
            Throw New Exception(msg & vbNewLine & auxiliar & vbNewLine & AauxiliarDetalhe)
        End If
        Wait.BLL.Wait.Close()
        Return autorizada
    End Function
#End Region
End Class
