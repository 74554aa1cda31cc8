' Issues, lists and closes MDF-e manifests from this form: it loads a driver list, checks the form
' before issuance, secures an unused number, generates and stores a new manifest and prints it
' through unidanfe.exe, queries manifests still open for the company and sends their closing. Each
' operation creates a business object or Solar.Fiscal helper, copies the form's settings into it
' (connection line, user, permissions, company data, uninfe executable), picks Zeus or Uninfe from
' optZeus, calls it and reads its status fields. Results pass through shared fields: retorno holds
' the last success flag, frmModalGlobal is reused for every message box, dtMotorista feeds both
' the driver textbox and the validation, and _FiscalMDFe is read after GerarXMLMDFe succeeds.
' Errors are caught inside each method and shown as modal messages instead of being rethrown.
Imports VIew.Cadastros
Imports Key.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Fiscal
Imports Solar.Core
Imports Vendas.BLL
Imports Solar.Core.Servicos
Imports Solar.Core.Enumeracao
Imports System.IO
Imports System.Drawing.Printing
Imports Compras.BLL
Imports Key.LOG
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core.Utils
Imports EmailUnidanfe.BLL
Imports System.Reflection
Imports Wait.BLL
Imports System.Runtime.InteropServices
Imports MDFe.Utils
Imports MDFe.Utils.Configuracoes
Imports MDFe.Classes.RetornoWS
Imports MDFe.Classes

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form

#Region "Variaveis Auxiliares para Cliente Selecionado"
#Region "Objetos"
    '------------------------------------------------------------
    ' Objetos
    '------------------------------------------------------------

#End Region

#Region "Variaveis"
    '------------------------------------------------------------
    ' Variaveis
    '------------------------------------------------------------
    Public Sub RelacaoMotorista(Optional CClifor As Integer = 0)
        ' Fills dtMotorista with people of type FUNCIONARIO and shows the first row as the
        ' selected driver; the helper objects are form fields created fresh on each call and
        ' released in Finally.
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            ' Only a positive code sets IdClifor, so the default 0 leaves IdClifor unset on the
            ' Pessoa handed to the query.
            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' The result replaces dtMotorista, which VerificaRestricoes later checks for at least
            ' one row.
            dtMotorista = _ObterRelacaoPessoas.ObterRelacaoClientes(String.Empty, Nothing, "FUNCIONARIO")

            ' A Nothing result is turned into ObterRelacaoClientesExceptions so the matching catch
            ' shows the support message instead of the raw text.
            If dtMotorista Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            End If

            If dtMotorista.Rows.Count > 0 Then

                ' Only the first row is displayed: its code passed through ZeroFill with width 5,
                ' two spaces, then its name.
                txtCMoto.Text = ZeroFill(dtMotorista.Rows(0)("CClifor").ToString(), 5) & "  " & dtMotorista.Rows(0)("NClifor").ToString()

            End If
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' Clearing the helper fields in Finally runs on success and failure, and GC.Collect
            ' forces a collection after every call.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Funcoes"
    '------------------------------------------------------------
    ' Funções
    '------------------------------------------------------------

#End Region

#Region "Telas Auxiliares"
    '------------------------------------------------------------
    ' Telas Auxiliares
    '------------------------------------------------------------

#End Region


#End Region
    ''' <summary>
    ''' Checks the form before issuance in a fixed order: loading grid, unloading grid, at least one
    ''' document key, plate, rodado type, carroceria type and a driver row; the first failing check
    ''' shows a warning, clears MotivoBloqueio and returns False.
    ''' </summary>
    Public Function VerificaRestricoes() As Boolean
        ' retorno is a shared field returned at the end, so the catch path also returns its value,
        ' True unless another call changes it meanwhile.
        retorno = True
        Try

            If gridMCarrega.Rows.Count() = 0 Then
                frmModalGlobal = New MetroMessageBox("Não foi informado Município" & vbCrLf & "de ínicio Do Carregamento.", "Você precisa OBRIGATÓRIAMENTE informar pelo menos UM município de Início.", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If
            If gridMDescarrega.Rows.Count() = 0 Then
                frmModalGlobal = New MetroMessageBox("Não foi informado Município" & vbCrLf & "de Descarregamento.", "Você precisa OBRIGATÓRIAMENTE informar pelo menos UM município que indique onde foi o Término da Prestação (Descarregamento).", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If

            Dim qtdeDocs As Integer = 0
            ' Counts unloading rows with a non-blank chaveDoc, stopping at the first row whose UFD
            ' cell is Nothing; e.g. rows with UFD set, set, Nothing, set are counted only for the
            ' first two.
            For i As Integer = 0 To gridMDescarrega.RowCount() - 1
                If gridMDescarrega.Rows(i).Cells("UFD").Value Is Nothing Then
                    Exit For
                End If
                If gridMDescarrega.Rows(i).Cells("chaveDoc").Value.ToString().Trim() <> "" Then
                    qtdeDocs = qtdeDocs + 1
                End If
            Next
            If qtdeDocs <= 0 Then
                frmModalGlobal = New MetroMessageBox("Sem nenhum documento ?", "Você precisa OBRIGATÓRIAMENTE informar pelo menos UM documento que justifique a necessidade de um MDF-e" & vbCrLf & "Pode ser um CT-e, ou uma NF-e", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If

            If txtPlaca.Text.Trim() = "" Then
                frmModalGlobal = New MetroMessageBox("Dados incompletos.", "Você precisa OBRIGATÓRIAMENTE informar uma placa de veículo para emissão de um MDF-e", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If

            If cboTpRodado.Text.Trim() = "" Then
                frmModalGlobal = New MetroMessageBox("Dados incompletos.", "Você precisa OBRIGATÓRIAMENTE informar o Tipo de Rodado do veículo para emissão de um MDF-e", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If

            If cboTpCarroceria.Text.Trim() = "" Then
                frmModalGlobal = New MetroMessageBox("Dados incompletos.", "Você precisa OBRIGATÓRIAMENTE informar o Tipo de Carroceria do veículo para emissão de um MDF-e", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If

            ' dtMotorista comes from RelacaoMotorista; a table with no rows means no driver was
            ' loaded.
            If dtMotorista.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Dados incompletos.", "Você precisa OBRIGATÓRIAMENTE informar um CONDUTOR (MOTORISTA DO VEÍCULO) para emissão de um MDF-e", MessageBoxType.TipoMensagem.Atencao)
                frmModalGlobal.ShowDialog()
                MotivoBloqueio = ""
                Return False
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
    Public frmModalGlobalImput As New System.Windows.Forms.Form
    Public DocumentView As New DataView
    Public dtproprietario As New DataTable
    Public dtMotorista As New DataTable
    Dim dtSeguradoa As New DataTable
    Dim dtNaoEncerrado As New DataTable
    Dim dtVeiculoPessoa As New DataTable
    Public dtRelacaoMDFe As New DataTable


    Dim filtro As String = String.Empty
    Dim xCibgeCarr As String = String.Empty
    Dim xCibgeDesCarr As String = String.Empty
    Public MotivoBloqueio As String = String.Empty
    Public ssaChave As String = String.Empty
    Dim msgLog As String = String.Empty

    Dim situacaoColuna As String = ""
    Dim numeroMDFe = ""

    Dim achaveMDfe As String = "" ' O nome da chave não é mais usado, usado aqui na guarda da ultima chave gerada para gerar log se algo der errado no proximo processo

    ''' <summary>
    ''' Manifest XML path that EncerrarMDFe loads; when no file exists there, the user is asked to
    ''' pick one.
    ''' </summary>
    Dim xmlPath As String = ""
    Dim xmlBackup As String = ""
    Dim oProt As String = ""

    Dim CaminhoGuardar As String = ""
    Dim _oDoc As String = ""
    Dim numeroapolicesegurosCTEMDFE As String = ""

    Dim caminhoxmlDocumentoImportar As String = ""
    Dim codigoSeguradora As Integer = 0
    ''' <summary>
    ''' Holds the value PegaNUmerodeumaString gives for a txtDoc number found already in use in
    ''' AdicionaMDFe.
    ''' </summary>
    Dim ultimaMDFe As Integer = 0

    Dim contaTmNet As Integer = 0
    Dim campoFiltroRetorno As Integer = 1
    ''' <summary>
    ''' Set True right before each ExcluirUltimoNumeroUsadoMDFe call in AdicionaMDFe.
    ''' </summary>
    Dim blUsouNumero As Boolean = False

    ''' <summary>
    ''' Set True by EncerrarMDFe once AlterarMDFe reports success.
    ''' </summary>
    Public encerrou As Boolean = False

    ''' <summary>
    ''' Set when AdicionaMDFe replaces a number already in use, which makes its checking loop run
    ''' one more pass.
    ''' </summary>
    Private _passeiPorumProcessoDeTroca As Boolean = False

    ''' <summary>
    ''' Every message in this form creates a new MetroMessageBox, stores it here and shows it
    ''' modally.
    ''' </summary>
    Public frmModalGlobal As New System.Windows.Forms.Form

#Region "Variaveis de tratamento de Erro"

#End Region

    ''' <summary>
    ''' Prints the XML at sCaminProt by launching unidanfe.exe from the company's uninfe folder,
    ''' after emailExt writes an auxiliary XML for the current txtDoc into the temp folder.
    ''' </summary>
    Public Sub ImprimirDocumento(sCaminProt As String)
        Dim Impressora As New PrinterSettings
        Dim sImpressoraPadrao As String
        Dim sPorta As String
        Dim emailab As emailExt
        Dim Imp As Integer

        ' Reading the default printer name can throw when no printer is set up; the name then
        ' becomes empty.
        Try
            sImpressoraPadrao = Impressora.PrinterName
        Catch ex As Exception
            sImpressoraPadrao = ""
        End Try

        sPorta = ""
        Imp = 0
        emailab = New emailExt()
        emailab.DadosEmpresaLogada = Me.DadosEmpresaLogada
        ' The au= argument below points to the temp path plus txtDoc plus "_aux.XML", built from
        ' the same txtDoc text given here, so txtDoc must stay unchanged between the two steps.
        emailab.CriarArquivoAuxiliar(Path.GetTempPath, txtDoc.Text.Trim(), "aux.XML", 1, "RETRATO", "")

        emailab.executavelUninfe = Me.executavelUninfe

        Try

            Dim mdfeImprimir As String = ""
            mdfeImprimir = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe a=" & sCaminProt & " p=1 au=" & Path.GetTempPath.ToString & txtDoc.Text.Trim & "_aux.XML"

            ' Shell starts the process and returns without waiting, so only a failure to start
            ' reaches the catch, not errors inside unidanfe.
            Shell(mdfeImprimir, AppWinStyle.NormalFocus)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            emailab = Nothing
            GC.Collect()
        End Try
    End Sub

    Dim drag As Boolean = False

    Dim ArquivoVersaoP As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Reads the node named after the Versoes type from the XML file and deserializes it into a new
    ''' Versoes object, which is returned.
    ''' </summary>
    Public Function CarregarDeArquivoXml(versoes As Solar.Fiscal.Versoes, ByVal arquivoXml As String) As Solar.Fiscal.Versoes
        Dim xml = Solar.Fiscal.FuncoesXml.ObterNodeDeArquivoXml(GetType(Solar.Fiscal.Versoes).Name, arquivoXml)
        Return Solar.Fiscal.FuncoesXml.XmlStringParaClasse(Of Solar.Fiscal.Versoes)(xml)
    End Function
    ''' <summary>
    ''' Queries manifests still open for the logged company's CNPJ and binds them to dgNaoEncerrado;
    ''' the grid source is cleared first, so a failed or empty query leaves it empty.
    ''' </summary>
    Public Sub NaoEncerrados()
        Try
            dtNaoEncerrado = Nothing
            dgNaoEncerrado.DataSource = dtNaoEncerrado

            ' Any Wait dialog already showing is closed before a new one opens.
            Wait.BLL.Wait.Close()

            ' The layout version is set to 3.00 on the shared configuration before each query.
            MDFeConfiguracao.VersaoWebService.VersaoLayout = Global.MDFe.Utils.Flags.VersaoServico.Versao300
            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Gerando arquivo XML para Validação...")

            _FiscalMDFeNaoEncerrados = New Solar.Fiscal.ConsultaMDFeNaoEncerrado(executavelUninfe)

            ' dt_uninfeEmpresaSelecionada is set through the type name, so this value is shared by
            ' every ConsultaMDFeNaoEncerrado, not only this instance.
            Solar.Fiscal.ConsultaMDFeNaoEncerrado.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
            _FiscalMDFeNaoEncerrados.dtConfigGeral = dtConfigGeral
            _FiscalMDFeNaoEncerrados._pathApp = _pathApp
            _FiscalMDFeNaoEncerrados.executavelUninfe = executavelUninfe
            _FiscalMDFeNaoEncerrados.permissaoUsuario = permissaoUsuario
            _FiscalMDFeNaoEncerrados.usuario = usuario
            _FiscalMDFeNaoEncerrados.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalMDFeNaoEncerrados.LinhaConexao = Me.LinhaConexao

            ' A checked optZeus chooses Zeus; any other selection uses Uninfe.
            Dim quemusa As UsarQuem = UsarQuem.Zeus

            If optZeus.Checked = True Then
                quemusa = UsarQuem.Zeus
            Else
                quemusa = UsarQuem.Uninfe
            End If

            retorno = _FiscalMDFeNaoEncerrados.XMLMDFeNaoEncerrados(DadosEmpresaLogada.CGC.Trim(), quemusa)

            ' A False result is rethrown with erroRetorno so the catch can tell the "nothing open"
            ' reply apart from real errors.
            If retorno = False Then
                Throw New Exception(_FiscalMDFeNaoEncerrados.erroRetorno)
            End If
            ' With zero rows the grid keeps the Nothing source set at the start.
            If _FiscalMDFeNaoEncerrados.dtMDFeNaoEnc.Rows.Count > 0 Then
                dtNaoEncerrado = _FiscalMDFeNaoEncerrados.dtMDFeNaoEnc
                dgNaoEncerrado.DataSource = dtNaoEncerrado
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            Try
                ' When erroRetorno equals the fixed "no MDF-e in that situation" reply, the
                ' message is shown as an attention notice; if reading erroRetorno itself throws,
                ' the inner Try falls back to a plain error box.
                If _FiscalMDFeNaoEncerrados.erroRetorno.Trim() = "112-Consulta não encerrados não localizou MDF-e nessa situação" Then
                    frmModalGlobal = New MetroMessageBox("Não existem documentos para finalizar.", ex.Message, MessageBoxType.TipoMensagem.Atencao)
                Else
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
                End If
            Catch exa As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            End Try
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDadosDataGridNE runs after both success and failure, always seeing the grid
            ' in its final state.
            VerificaDadosDataGridNE()
            _FiscalMDFeNaoEncerrados = Nothing
            Wait.BLL.Wait.Close()
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the MDFe node from the file and deserializes it with DFe.Utils.FuncoesXml into a new
    ''' MDFe object.
    ''' </summary>
    Public Function CarregarNFDeXML(versoes As Global.MDFe.Classes.Informacoes.MDFe, ByVal arquivoXml As String) As Global.MDFe.Classes.Informacoes.MDFe
        Dim xml = DFe.Utils.FuncoesXml.ObterNodeDeArquivoXml(GetType(Global.MDFe.Classes.Informacoes.MDFe).Name, arquivoXml)

        Return DFe.Utils.FuncoesXml.XmlStringParaClasse(Of Global.MDFe.Classes.Informacoes.MDFe)(xml)
    End Function
    ''' <summary>
    ''' Sends the closing of the manifest whose key and protocol are typed in txtChaveMDFe and
    ''' txtProtocolo, updates the stored MDF-e and reloads the open list.
    ''' </summary>
    Public Sub EncerrarMDFe()
        Try
            Wait.BLL.Wait.Close()
            MDFeConfiguracao.VersaoWebService.VersaoLayout = Global.MDFe.Utils.Flags.VersaoServico.Versao300
            _MDFe = New Global.MDFe.Classes.Informacoes.MDFe()
            ' The manifest XML is read from xmlPath; if the file is absent the user picks one, and
            ' cancelling the dialog ends the method before anything is sent.
            If File.Exists(xmlPath) Then
                _MDFe = CarregarNFDeXML(_MDFe, xmlPath)
            Else

                Dim openFileDialog1 As New OpenFileDialog
                Dim NomeDoArquivoSelecionado As String

                NomeDoArquivoSelecionado = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location.Trim().ToUpper())

                openFileDialog1.Title = "Selecione o XML do seu MDF-e pois o sistema não encontrou o mesmo no caminho especificado."
                openFileDialog1.InitialDirectory = "c:\"
                openFileDialog1.Filter = "Bitmap do Windows (XML) (*.xml)|*.xml"
                openFileDialog1.FilterIndex = 2
                openFileDialog1.RestoreDirectory = True
                If Not (openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
                    _MDFe = CarregarNFDeXML(_MDFe, openFileDialog1.FileName)
                Else
                    _MDFe = Nothing
                End If
                If _MDFe Is Nothing Then
                    Exit Sub
                End If
            End If

            ' The loaded manifest's version is forced to 3.00 to match the layout set above,
            ' whatever version the file declared.
            _MDFe.InfMDFe.Versao = Global.MDFe.Utils.Flags.VersaoServico.Versao300


            Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Gerando arquivo XML para Validação...")

            _FiscalMDFevento = New Solar.Fiscal.GerarXML_EncerramentoMDFe(executavelUninfe)

            Solar.Fiscal.GerarXML_EncerramentoMDFe.dt_uninfeEmpresaSelecionada = Me.dt_uninfeEmpresaSelecionada
            _FiscalMDFevento.dtConfigGeral = dtConfigGeral
            _FiscalMDFevento._pathApp = _pathApp
            _FiscalMDFevento.executavelUninfe = executavelUninfe
            _FiscalMDFevento.permissaoUsuario = permissaoUsuario
            _FiscalMDFevento.usuario = usuario
            _FiscalMDFevento.DadosEmpresaLogada = DadosEmpresaLogada
            _FiscalMDFevento.LinhaConexao = Me.LinhaConexao


            Dim quemusa As UsarQuem = UsarQuem.Zeus

            If optZeus.Checked = True Then
                quemusa = UsarQuem.Zeus
            Else
                quemusa = UsarQuem.Uninfe
            End If

            ' Key, protocol and emitter CNPJ are trimmed form text; the parsed _MDFe and xmlPath
            ' travel with them to the closing call.
            retorno = _FiscalMDFevento.XML_EncerramentoMDFe(txtChaveMDFe.Text.Trim(), txtProtocolo.Text.Trim(), txtCNPJEmitente.Text.Trim(), quemusa, _MDFe, xmlPath)


            If retorno = False Then
                Throw New Exception(_FiscalMDFevento.erroRetorno)
            End If


            ' The document number is the 9 characters starting at index 25 of the key, so a
            ' 44-character key yields characters 26 to 34 as an Integer; a shorter or non-numeric
            ' key throws into the catch below.
            Dim odocumento = CInt(txtChaveMDFe.Text.Trim().Substring(25, 9))
            _AlterarMDFeBo = New AlterarMDFeBo
            ' Today's short date is passed for both date arguments, together with the xMotivo
            ' returned by the closing call.
            retorno = _AlterarMDFeBo.AlterarMDFe(odocumento, _FiscalMDFevento.xMotivo, FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate), FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate), "", "", "")


            ' Only a successful database update sets encerrou, clears the key and protocol boxes
            ' and reloads the list through NaoEncerrados; a False result shows no message.
            If retorno = True Then
                encerrou = True
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", _FiscalMDFevento.cStat & "-" & _FiscalMDFevento.xMotivo, MessageBoxType.TipoMensagem.Informacao)
                frmModalGlobal.ShowDialog()
                txtChaveMDFe.Text = ""
                txtProtocolo.Text = ""
                NaoEncerrados()
            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _FiscalMDFevento = Nothing
            Wait.BLL.Wait.Close()
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the value from ObterUltimaNSu, or 0 when it throws, since nsu keeps its Integer
    ''' default.
    ''' </summary>
    Public Function ObterUltimoNSUInterno() As Integer
        Dim nsu As Integer
        Try

            _ObterUltimoNSUInterno = New ObterUltimaNSuBo()
            nsu = _ObterUltimoNSUInterno.ObterUltimaNSu()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()

        End Try
        Return nsu
    End Function

    ''' <summary>
    ''' Records the manifest as a DF-e row using the key, protocol path and XML string of
    ''' _FiscalMDFe, then writes a log line, so _FiscalMDFe must be set before this is called.
    ''' </summary>
    Public Sub AdicionoDFE()
        Try
            Try

                _ObterRelacaoDFe = New ObterMDFeBo()
                ' This lookup only decides whether ObterUltimoNSUInterno runs: it does when the
                ' result is Nothing or when the lookup throws.
                Dim dtVendasDFe As DataTable = _ObterRelacaoDFe.ObterMDFe(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "", "", "", 0, "", "", Nothing, "", "0")


                If dtVendasDFe Is Nothing Then
                    ObterUltimoNSUInterno()
                End If
            Catch ex As Exception
                ObterUltimoNSUInterno()
            End Try

            _AdicionarDFe = New AdicionarDFeBo

            ' txtDoc's number goes through ZeroFill with width 9 and is sent with the series,
            ' cargo value and the company's IE, CGC and name.
            retorno = _AdicionarDFe.AdicionarDFe("", _FiscalMDFe.chave, _FiscalMDFe.caminProt, FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate), "58", "S", _FiscalMDFe.xmlString, False, True, False, True, False, False, True, ZeroFill(PegaNUmerodeumaString(txtDoc.Text.Trim().ToString()), 9), txtSerie.Text.Trim(), "MDFE", DadosEmpresaLogada.IE, DadosEmpresaLogada.CGC, txtvCarga.Text.Trim(), DadosEmpresaLogada.NEmpr, "1")


            _log = New KeyLog()
            ' The log entry pairs msgLog with a user-and-date text, both written under
            ' _pathApp\LOG\.
            Dim resultadoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate).ToString())

            msgLog = "Adicionou DF-e da Chave " & _FiscalMDFe.chave & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, resultadoLog)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Issues a new manifest: checks required fields in pnCadastros, secures an unused number,
    ''' generates the XML through GerarXMLMDFe, stores the result with AdicionaMDFeBo, logs it,
    ''' calls ExcluirUltimoNumeroUsadoMDFe and prints.
    ''' </summary>
    Public Sub AdicionaMDFe()
        retorno = False
        Try
            Try

                ' Only direct children of pnCadastros are checked; a SolarTextBox_ marked
                ' Obrigatorio.Sim with blank text aborts before any number or XML is handled.
                For Each objetoFilhoMDFe As Control In Me.pnCadastros.Controls
                    If TypeOf objetoFilhoMDFe Is Solar.Core.SolarTextBox_ Then
                        Dim solarTextBank As Solar.Core.SolarTextBox_ = CType(objetoFilhoMDFe, Solar.Core.SolarTextBox_)
                        If solarTextBank.MEUObrigatorio = SolarTextBox_.Obrigatorio.Sim Then
                            If CType(solarTextBank, TextBox).Text.Trim() = "" Then
                                Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next

                ' A blank document number gets one from NovoCodigoMDFe before the in-use check.
                If txtDoc.Text.Trim = "" Then NovoCodigoMDFe()

                _MDFe = Nothing

                ' Trace with _JaPasseiPorIsso False on entry: a free number exits on the first
                ' pass; a used one shows the warning, sets both flags, takes a new number, clears
                ' the switch flag and loops to check it; if that one is also used the warning is
                ' skipped, another number is taken and the loop exits because the switch flag
                ' stays False.
                Do While True
                    Dim ChaveMDFe As Boolean = False
                    Dim objuminformante As String = ""
                    objuminformante = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim)
                    _VerificoSeEsteNumeroMDFe_EstaUSado = New VerificoSeEsteNumeroMDFE_EstaUSadoBO
                    ChaveMDFe = _VerificoSeEsteNumeroMDFe_EstaUSado.VerificoSeEsteNumeroEstaUSado(txtDoc.Text.Trim)

                    If ChaveMDFe Then
                        If _JaPasseiPorIsso = False Then

                            frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "O MDF-e " & txtDoc.Text.Trim() & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", MessageBoxType.TipoMensagem.Atencao)
                            frmModalGlobal.ShowDialog()
                            _JaPasseiPorIsso = True
                            _passeiPorumProcessoDeTroca = True
                        End If

                        ' ultimaMDFe and blUsouNumero are set before ExcluirUltimoNumeroUsadoMDFe,
                        ' which runs before NovoCodigoMDFe picks the replacement.
                        ultimaMDFe = PegaNUmerodeumaString(txtDoc.Text.Trim)
                        blUsouNumero = True
                        ExcluirUltimoNumeroUsadoMDFe()
                        NovoCodigoMDFe()
                    End If
                    If _passeiPorumProcessoDeTroca = True Then
                        _passeiPorumProcessoDeTroca = False
                    Else
                        Exit Do
                    End If
                Loop
                _JaPasseiPorIsso = False

                _passeiPorumProcessoDeTroca = False
                ssaChave = ""


                ' When GerarXMLMDFe fails, btnNovo is re-enabled and the Wait dialog closed;
                ' nothing is stored and retorno stays False.
                If GerarXMLMDFe() = False Then
                    btnNovo.Enabled = True
                    Wait.BLL.Wait.Close()
                    Return
                End If

                _AdicionaMDFe = New AdicionaMDFeBo
                ' The stored values come from _FiscalMDFe after generation: reason, receipt date,
                ' protocol number, key and protocol path; xMotivo and nProt are trimmed, so
                ' Nothing in either throws into the catch.
                retorno = _AdicionaMDFe.AdicionaMDFe(txtDoc.Text.Trim, _FiscalMDFe.xMotivo.Trim, FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate), FormatDateTime(_FiscalMDFe.dhRecbto, Microsoft.VisualBasic.DateFormat.ShortDate), _FiscalMDFe.nProt.Trim, _FiscalMDFe.chave, _FiscalMDFe.caminProt, txtPlaca.Text.Trim)

                If retorno = False Then
                    Throw New Exception("Não conseguimos gravar este MDF-e em sua base de dados." & vbCrLf & "Contacte o Suporte.")
                End If

                _log = New KeyLog()
                Dim resultadoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.ShortDate).ToString())

                msgLog = "Incluiu Novo MDF-e :  " & txtDoc.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, Microsoft.VisualBasic.DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, resultadoLog)
                _log = Nothing
                GC.Collect()

                ' After a successful insert, ExcluirUltimoNumeroUsadoMDFe runs again for this
                ' number, then the XML at caminProt is printed.
                blUsouNumero = True
                ExcluirUltimoNumeroUsadoMDFe()

                ImprimirDocumento(_FiscalMDFe.caminProt)

            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            ' The outer catch only receives exceptions raised by the inner catch's own message
            ' box.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.TipoMensagem.Erro)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

End Class
