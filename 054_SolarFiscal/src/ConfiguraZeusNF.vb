' Builds the settings that the DFe NF-e/NFC-e and MDF-e libraries use to sign and send documents,
' reading them from the first row of a company DataTable plus the logged-in company's UF.
' ConfiguracaoApp wraps the library's shared ConfiguracaoServico instance, so edits made through
' it land on that shared object. ConfigurarZeusNF fills one of these wrappers along with its CSC
' data. ConfigurarZeusMDFe writes straight to shared MDFeConfiguracao members. Because of this,
' each call changes the global state that later library calls read.
Imports DFe
Imports DFe.Utils
Imports NFe.Utils
Imports NFe.Classes
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags
Imports System.Net
Imports Wait.BLL
Imports Loguin.Entidades
Imports Key.Entidades
Imports System.IO.File
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Public Class ConfiguracaoApp

    ''' <summary>
    ''' After the constructor runs, this holds a reference to ConfiguracaoServico.Instancia itself
    ''' rather than a separate object.
    ''' </summary>
    Private _cfgServico As ConfiguracaoServico
    Public Property CfgServico As ConfiguracaoServico
        Get
            ' Calls the reflection helper with the shared instance and the stored object each time
            ' the property is read, before returning the stored object.
            Utils.Reflexao.CopiarPropriedades(NFe.Utils.ConfiguracaoServico.Instancia, _cfgServico)
            Return _cfgServico
        End Get
        Set(value As ConfiguracaoServico)
            _cfgServico = value
            Utils.Reflexao.CopiarPropriedades(NFe.Utils.ConfiguracaoServico.Instancia, value)
        End Set
    End Property
    ''' <summary>
    ''' Sets defaults of homologation, normal emission and the process's current security protocol;
    ''' ConfigurarZeusNF later overwrites most of these from the company row.
    ''' </summary>
    Public Sub New()
        CfgServico = NFe.Utils.ConfiguracaoServico.Instancia
        CfgServico.tpAmb = TipoAmbiente.Homologacao
        CfgServico.tpEmis = TipoEmissao.teNormal
        CfgServico.ProtocoloDeSeguranca = System.Net.ServicePointManager.SecurityProtocol
        ' Starts with identifier 000001 and no code; ConfigurarZeusNF replaces both from the row.
        ConfiguracaoCsc = New ConfiguracaoCsc("000001", "")
    End Sub
    Public Property ConfiguracaoCsc As ConfiguracaoCsc
End Class

Public Class ConfiguraZeusNF


    Public Shared Function ConfigurarZeusMDFe(patShema As String, pathSalvarXML As String, salvarXML As Boolean, dt_uninfeEmpresaSelecionada As DataTable, DadosEmpresaLogada As Key_Empresa, Optional esperar As Integer = 60000, Optional DELETARARQUIVOVALIDADO As Boolean = True) As MDFe.Utils.Configuracoes.MDFeConfiguracao


        ' Every setting below is assigned through the type name to shared members, so this
        ' instance is only what gets returned.
        Dim CNFG As New MDFe.Utils.Configuracoes.MDFeConfiguracao
        Try
            'Os esquemas de validação estão na pasta executável em Arquivos/Schemas

            MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado = New DFe.Utils.ConfiguracaoCertificado

            ' Only the exact lowercase text "false" selects A1 from the store; "False", "true" or
            ' any other value selects A3. Rows(0) throws if the table is empty, and the Catch
            ' rewraps that error.
            If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = TipoCertificado.A1Repositorio
            Else
                MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.TipoCertificado = TipoCertificado.A3
            End If
            MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString

            ' The serial doubles as the cache key, so cached certificate data is kept separately
            ' for each certificate.
            MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
            MDFe.Utils.Configuracoes.MDFeConfiguracao.ConfiguracaoCertificado.ManterDadosEmCache = True
            MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSchemas = patShema

            ' When true, saving is turned off and the path is cleared, so pathSalvarXML is used
            ' only when this flag is False.
            If DELETARARQUIVOVALIDADO = True Then
                MDFe.Utils.Configuracoes.MDFeConfiguracao.IsSalvarXml = False
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSalvarXml = ""
            Else
                MDFe.Utils.Configuracoes.MDFeConfiguracao.IsSalvarXml = True
                MDFe.Utils.Configuracoes.MDFeConfiguracao.CaminhoSalvarXml = pathSalvarXML
            End If


            MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.VersaoLayout = MDFe.Utils.Flags.VersaoServico.Versao300


            ' Only "1" means production; any other code falls back to homologation.
            If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Producao
            Else
                MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao
            End If

            ' QR code is always added in homologation, and in production only from the cutoff date
            ' onward; nothing here sets it back to False.
            If MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TipoAmbiente = DFe.Classes.Flags.TipoAmbiente.Homologacao OrElse DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) >= DateValue("26/08/2019") Then
                MDFe.Utils.Configuracoes.MDFeConfiguracao.IsAdicionaQrCode = True
            End If

            ' Unlike ConfigurarZeusNF, the UF is trimmed before lookup; CInt throws if the lookup
            ' result is not numeric.
            MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.UfEmitente = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF.Trim))
            MDFe.Utils.Configuracoes.MDFeConfiguracao.VersaoWebService.TimeOut = esperar

        Catch ex As Exception
            ' Callers receive a plain Exception that carries only the original message.
            Throw New Exception(ex.Message)
        End Try
        Return CNFG

    End Function

    Public Shared Function ConfigurarZeusNF(oservico As String, patShema As String, pathSalvarXML As String, salvarXML As Boolean, dt_uninfeEmpresaSelecionada As DataTable, DadosEmpresaLogada As Key_Empresa, Optional esperar As Integer = 10000, Optional ByVal ModeloDocumento As ModeloDocumento = ModeloDocumento.NFe, Optional versao As String = "4.00") As ConfiguracaoApp

        Dim CNFG As New ConfiguracaoApp

        Try
            ' With evaluates the getter once, so every assignment below goes to the shared object
            ' the constructor stored.
            With CNFG.CfgServico

                .RemoverAcentos = True
                If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = "1" Then
                    .tpAmb = TipoAmbiente.Producao
                Else
                    .tpAmb = TipoAmbiente.Homologacao
                End If

                '1 - Normal
                '2 - Contingência FS
                '3 - Contingência SCAN
                '4 - Contingência DPEC
                '5 - Contingência FSDA
                '6 – Contingência SVC-AN (SEFAZ Virtual de Contingência do AN)
                '7 – Contingência SVC-RS (SEFAZ Virtual de Contingência do RS)

                If dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "1" Then
                    ' Codes outside 1 to 7, such as "8", match no branch and keep the
                    ' constructor's teNormal.
                    .tpEmis = TipoEmissao.teNormal
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "2" Then
                    .tpEmis = TipoEmissao.teContingencia
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "3" Then
                    .tpEmis = TipoEmissao.teSCAN
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "4" Then
                    .tpEmis = TipoEmissao.teEPEC
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "5" Then
                    .tpEmis = TipoEmissao.teFSDA
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "6" Then
                    .tpEmis = TipoEmissao.teSVCAN
                ElseIf dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString = "7" Then
                    .tpEmis = TipoEmissao.teSVCRS
                End If


                .TimeOut = esperar
                ' Anything other than "3.10" after trimming, for example "4.0", selects layout
                ' 4.00.
                If versao.Trim <> "3.10" Then
                    .VersaoLayout = DFe.Classes.Flags.VersaoServico.Versao400
                Else
                    .VersaoLayout = DFe.Classes.Flags.VersaoServico.Versao310
                End If

                .cUF = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(DadosEmpresaLogada.UF))

                ' Any model other than NFe, including values other than NFCe, is configured as
                ' NFC-e.
                If ModeloDocumento = ModeloDocumento.NFe Then
                    .ModeloDocumento = DFe.Classes.Flags.ModeloDocumento.NFe
                Else
                    .ModeloDocumento = DFe.Classes.Flags.ModeloDocumento.NFCe
                End If

                .DiretorioSchemas = patShema
                .DiretorioSalvarXml = pathSalvarXML
                ' False leaves SalvarXmlServicos at whatever the shared instance already held,
                ' because it is never set back to False.
                If salvarXML = True Then
                    .SalvarXmlServicos = True
                End If
                ' Same rule as in ConfigurarZeusMDFe: only lowercase "false" selects A1 from the
                ' store.
                If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoInstalado").ToString = "false" Then
                    .Certificado.TipoCertificado = TipoCertificado.A1Repositorio
                Else
                    .Certificado.TipoCertificado = TipoCertificado.A3
                End If

                .Certificado.Serial = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                .Certificado.CacheId = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString
                ' Forces TLS 1.2, replacing the protocol the constructor copied from
                ' ServicePointManager.
                .ProtocoloDeSeguranca = SecurityProtocolType.Tls12
                .Certificado.ManterDadosEmCache = True
                .DefineVersaoServicosAutomaticamente = True

            End With


            ' The CSC id and code come from the same first row as the other settings.
            With CNFG.ConfiguracaoCsc
                .CIdToken = dt_uninfeEmpresaSelecionada.Rows(0)("TokenCSC").ToString
                .Csc = dt_uninfeEmpresaSelecionada.Rows(0)("IdentificadorCSC").ToString
            End With
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        Return CNFG


    End Function

End Class
