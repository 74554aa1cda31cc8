' Loads an X.509 certificate and signs an NF-e object with it. Assina reads the certificate
' settings from the first row of its table and loads the certificate from a file. When no path is
' set, it loads it through ObterDoRepositorio from the current user's personal store instead. The
' certificate is kept in the shared X509Certificado, replacing any earlier one. Assina then pads
' cNF and derives Id and cDV before calling the signer, which receives that Id.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports DFe.Classes.Assinatura
Imports DFe.Utils
Imports NFe.Classes
Imports NFe.Utils
Imports NFe.Utils.Assinatura

Public Module Assinatura

    ''' <summary>
    ''' Assina's parameter of the same name hides this field, so Assina reads only the table passed
    ''' to it.
    ''' </summary>
    Public dt_uninfeEmpresaSelecionada As New DataTable()
    ''' <summary>
    ''' Holds the certificate last loaded by Assina, shared by every caller of the module.
    ''' </summary>
    Private m_X509Certificado As X509Certificate2

    Public Property X509Certificado() As X509Certificate2
        Get
            Return m_X509Certificado
        End Get
        Set(ByVal value As X509Certificate2)
            m_X509Certificado = value
        End Set
    End Property

    ''' <summary>
    ''' Retorna o objeto com os dados do certificado digital
    ''' </summary>
    ''' <param name="numeroSerial">Nº de série do certificado digital</param>
    ''' <param name="senha">Senha para o certificado digital, caso seja A1</param>
    ''' <returns>(Objeto/Classe) do certificado digital</returns>
    Public Function ObterDoRepositorio(ByVal numeroSerial As String, ByVal Optional senha As String = Nothing) As X509Certificate2
        ' A null or empty serial throws before the store is opened.
        If String.IsNullOrEmpty(numeroSerial) Then
            Throw New Exception("O nº de série do certificado não foi informado para a função ObterDoRepositorio!")
        End If

        Dim retorno As X509Certificate2 = Nothing
        'Joga um objeto X509Store na variável store 
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.MaxAllowed)

        ' There is no early exit, so if several certificates match, the last one enumerated wins;
        ' case is ignored, so 0a1f matches 0A1F.
        For Each certificado As X509Certificate2 In store.Certificates
            If certificado.SerialNumber IsNot Nothing AndAlso certificado.SerialNumber.ToUpper().Equals(numeroSerial.ToUpper(),
                                                                                                        StringComparison.InvariantCultureIgnoreCase) Then
                retorno = certificado
            End If
        Next
        If retorno Is Nothing Then
            Throw New Exception(String.Format("Certificado digital nº {0} não encontrado!", numeroSerial.ToUpper()))
        End If
        store.Close()
        ' Without a password the certificate is returned with its private key untouched.
        If String.IsNullOrEmpty(senha) Then
            Return retorno

        End If
        Dim secureSenha As New Security.SecureString()
        Dim senhaAsCharArray As Char() = senha.ToCharArray()
        For Each c As Char In senhaAsCharArray
            secureSenha.AppendChar(c)
        Next
        ' When there is no private key, or the key is of another type, the certificate is returned
        ' unchanged.
        Dim cspAtual = TryCast(retorno.PrivateKey, System.Security.Cryptography.RSACryptoServiceProvider)
        If cspAtual Is Nothing Then
            Return retorno

        End If
        ' A new provider on the same provider type, name and key container, given the password,
        ' replaces PrivateKey so later signing uses it.
        Dim cspNovo = New System.Security.Cryptography.CspParameters(cspAtual.CspKeyContainerInfo.ProviderType, cspAtual.CspKeyContainerInfo.ProviderName, cspAtual.CspKeyContainerInfo.KeyContainerName, Nothing, secureSenha)
        Dim novoCspEmCache = New System.Security.Cryptography.RSACryptoServiceProvider(cspNovo)
        retorno.PrivateKey = novoCspEmCache

        Return retorno

    End Function

    ''' <summary>
    ''' Changes and returns the same instance it receives; Rows(0) is read, so a Nothing or empty
    ''' table fails at the first access.
    ''' </summary>
    Public Function Assina(nfe As NFe.Classes.NFe, Optional ByVal dt_uninfeEmpresaSelecionada As DataTable = Nothing) As NFe.Classes.NFe

        Dim NotaFiscalEletronica = nfe
        If NotaFiscalEletronica Is Nothing Then
            Throw New ArgumentNullException("nfe")
        End If

        '(2) PREPARAR PARA ASSINAR DOCUMENTO ::: USAR O CERTIFICADO :::::::::::::::::
        Dim certificadodigital As New X509Certificate2()
        Dim senha As String = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSenha").ToString()
        Dim nSerie As String = ""
        If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial") IsNot Nothing Then
            If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString() <> "" Then
                nSerie = dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString()
            End If
        End If


        If senha <> "" Then
            senha = Criptografia.descriptografaSenha(senha)
        End If



        ' A non-empty path loads the certificate from that file; otherwise the store lookup passes
        ' the raw password column to descriptografaSenha itself.
        If dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoArquivo").ToString() <> "" Then

            Using stream As New FileStream(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoArquivo").ToString(),
                                           FileMode.Open, FileAccess.Read)
                Dim bytesCertificado As Byte() = New Byte(stream.Length - 1) {}
                stream.Read(bytesCertificado, 0, bytesCertificado.Length)
                X509Certificado = New X509Certificate2(bytesCertificado, senha)
            End Using
        Else
            ' Caso não exista o arquivo, busca o certificado no repositório da maquina.
            X509Certificado = ObterDoRepositorio(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSerial").ToString(),
                                                     Criptografia.descriptografaSenha(dt_uninfeEmpresaSelecionada.Rows(0)("CertificadoSenha").ToString()))
        End If

        '(3) AJUSTAR PARA INTEGRACAO COM O TXT :::::::::::::::::::::::::::::::::::::::
        Dim nf_versao As Integer = 9
        ' versao is parsed with the invariant culture: 4.00 gives 4, so the width is 8 and cNF 123
        ' becomes 00000123; below 2 the width is 9.
        If Decimal.Parse(NotaFiscalEletronica.infNFe.versao, System.Globalization.CultureInfo.InvariantCulture) >= 2 Then
            nf_versao = 8
        End If
        ' Going through Int32 drops existing leading zeros before padding; a non-numeric cNF
        ' throws, and a value longer than the width is kept whole.
        NotaFiscalEletronica.infNFe.ide.cNF = Convert.ToInt32(NotaFiscalEletronica.infNFe.ide.cNF).ToString().PadLeft(nf_versao, "0"c)

        Dim d = NotaFiscalEletronica.infNFe.ide.[mod]
        Dim tpEmis = NotaFiscalEletronica.infNFe.ide.tpEmis
        Dim cNF = Int32.Parse(NotaFiscalEletronica.infNFe.ide.cNF)
        Dim cUF = NotaFiscalEletronica.infNFe.ide.cUF
        Dim dhEmi = NotaFiscalEletronica.infNFe.ide.dhEmi
        Dim cnpjCpf = NotaFiscalEletronica.infNFe.emit.CNPJ
        Dim nNF = NotaFiscalEletronica.infNFe.ide.nNF
        Dim serie = NotaFiscalEletronica.infNFe.ide.serie
        ' Chave, prefixed with NFe, becomes the Id and DigitoVerificador becomes cDV; cNF is
        ' passed as an integer parsed from the padded text.
        Dim dadosChaveFiscal = ChaveFiscal.ObterChave(cUF, dhEmi.DateTime, cnpjCpf, d, serie, nNF, tpEmis, cNF)
        NotaFiscalEletronica.infNFe.Id = "NFe" & dadosChaveFiscal.Chave
        NotaFiscalEletronica.infNFe.ide.cDV = Convert.ToInt16(dadosChaveFiscal.DigitoVerificador)

        ' Signs with the XML-DSig RSA-SHA1 signature and SHA-1 digest URIs, using the Id and the
        ' certificate set above.
        Dim assinaturaDigital = Assinador.ObterAssinatura(Of NFe.Classes.NFe)(NotaFiscalEletronica,
                                                                       NotaFiscalEletronica.infNFe.Id, X509Certificado, False,
                                                                       "http://www.w3.org/2000/09/xmldsig#rsa-sha1",
                                                                       "http://www.w3.org/2000/09/xmldsig#sha1", False)

        NotaFiscalEletronica.Signature = assinaturaDigital
        Return NotaFiscalEletronica
    End Function

End Module
