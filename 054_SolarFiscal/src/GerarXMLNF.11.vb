' Declares the XML-serializable code lists used when filling electronic fiscal documents, and
' builds the issuer ("emit") block of an NF-e from the logged-in company record. Each enum member
' carries an XmlEnum attribute, so the serializer writes the numeric code string instead of the
' member name. GetEmitente settles the tax regime from DadosEmpresaLogada.PrefixoNFe, asking the
' user and saving the answer when the stored value is invalid. It stores the result in the shared
' field _CRT and then calls GetEnderecoEmitente for the address. CarregaDadosIBGE looks a city up
' and leaves the lookup object in the shared field DadosIBGE.
Imports System.Threading.Thread
Imports Key.BLL
Imports Vendas.BLL
Imports Cadastro.BLL
Imports NFe.Classes
Imports DFe.Classes.Flags
Imports DFe.Utils

Partial Public Class GerarXMLNF

#Region "Propiedaddes"


#End Region

#Region "DadosEmpresaLogada"

#End Region


    'Enumarações
    Public Enum UsarQuem
        ''' <summary>
        ''' These members have no XmlEnum attribute, so an XmlSerializer would write them by member
        ''' name ("Uninfe", "Zeus") rather than by 0 or 1.
        ''' </summary>
        Uninfe = 0
        Zeus = 1
    End Enum


#Region "Modelos"
    ''' <summary>
    ''' XmlEnum makes NFCe serialize as "65" and NFe as "55"; the integer values match those
    ''' strings, so a cast to Integer gives the same code.
    ''' </summary>
    Public Enum ModeloDocumento
        <System.Xml.Serialization.XmlEnum("55")>
        NFe = 55
        <System.Xml.Serialization.XmlEnum("58")>
        MDFe = 58
        <System.Xml.Serialization.XmlEnum("65")>
        NFCe = 65
        <System.Xml.Serialization.XmlEnum("57")>
        CTe = 57
        <System.Xml.Serialization.XmlEnum("67")>
        CTeOS = 67
    End Enum

#End Region

#Region "Dados Gerais"

    Public Enum FinalidadeNFe
        <System.Xml.Serialization.XmlEnum("1")>
        fnNormal = 1
        <System.Xml.Serialization.XmlEnum("2")>
        fnComplementar = 2
        <System.Xml.Serialization.XmlEnum("3")>
        fnAjuste = 3
        <System.Xml.Serialization.XmlEnum("4")>
        fnDevolucao = 4
    End Enum

    ''' <summary>
    ''' There is no member with value 8, so a code of 8 has no named member. The Description
    ''' attribute holds a readable label separate from the XML code.
    ''' </summary>
    Public Enum TipoEmissao
        <System.Xml.Serialization.XmlEnum("1"), System.ComponentModel.Description("Normal")>
        teNormal = 1
        <System.Xml.Serialization.XmlEnum("2"), System.ComponentModel.Description("Contingência FS-IA")>
        teFSIA = 2
        <System.Xml.Serialization.XmlEnum("3"), System.ComponentModel.Description("Contingência SCAN")>
        teSCAN = 3
        <System.Xml.Serialization.XmlEnum("4"), System.ComponentModel.Description("Contingência DPEC")>
        teEPEC = 4
        <System.Xml.Serialization.XmlEnum("5"), System.ComponentModel.Description("Contingência FS-DA")>
        teFSDA = 5
        <System.Xml.Serialization.XmlEnum("6"), System.ComponentModel.Description("Contingência SVC-AN")>
        teSVCAN = 6
        <System.Xml.Serialization.XmlEnum("7"), System.ComponentModel.Description("Contingência SVC-RS")>
        teSVCRS = 7
        <System.Xml.Serialization.XmlEnum("9"), System.ComponentModel.Description("Contingência off-line")>
        teOffLine = 9
    End Enum

    Public Enum TipoNFe
        <System.Xml.Serialization.XmlEnum("0")>
        tnEntrada = 0
        <System.Xml.Serialization.XmlEnum("1")>
        tnSaida = 1
    End Enum


    Public Enum TipoImpressao
        <System.Xml.Serialization.XmlEnum("0")>
        tiSemGeracao = 0
        <System.Xml.Serialization.XmlEnum("1")>
        tiRetrato = 1
        <System.Xml.Serialization.XmlEnum("2")>
        tiPaisagem = 2
        <System.Xml.Serialization.XmlEnum("3")>
        tiSimplificado = 3
        <System.Xml.Serialization.XmlEnum("4")>
        tiNFCe = 4
        <System.Xml.Serialization.XmlEnum("5")>
        tiMsgEletronica = 5
    End Enum
#End Region

#Region "Dados do Recebedor"

    Public Enum PresencaComprador
        <System.Xml.Serialization.XmlEnum("0")>
        pcNao = 0
        <System.Xml.Serialization.XmlEnum("1")>
        pcPresencial = 1
        <System.Xml.Serialization.XmlEnum("2")>
        pcInternet = 2
        <System.Xml.Serialization.XmlEnum("3")>
        pcTeleatendimento = 3
        <System.Xml.Serialization.XmlEnum("4")>
        pcEntregaDomicilio = 4
        <System.Xml.Serialization.XmlEnum("9")>
        pcOutros = 9
    End Enum

#End Region


#Region "Dados do Emitente"

    Public Enum CRT
        <System.Xml.Serialization.XmlEnum("1")>
        SimplesNacional = 1
        <System.Xml.Serialization.XmlEnum("2")>
        SimplesNacionalExcessoSublimite = 2
        <System.Xml.Serialization.XmlEnum("3")>
        RegimeNormal = 3
    End Enum



#End Region


#Region "Configurações"


    Public Enum DestinoOperacao
        <System.Xml.Serialization.XmlEnum("1")>
        doInterna = 1
        <System.Xml.Serialization.XmlEnum("2")>
        doInterestadual = 2
        <System.Xml.Serialization.XmlEnum("3")>
        doExterior = 3
    End Enum
    ''' <summary>
    ''' Carries a display Description as well as the XmlEnum code, so the label ("Consumidor final")
    ''' and the serialized value ("1") come from different attributes.
    ''' </summary>
    Public Enum ConsumidorFinal
        <System.ComponentModel.Description("Normal")>
        <System.Xml.Serialization.XmlEnum("0")>
        cfNao = 0
        <System.ComponentModel.Description("Consumidor final")>
        <System.Xml.Serialization.XmlEnum("1")>
        cfConsumidorFinal = 1
    End Enum

    Public Enum IndicadorPagamento
        <System.Xml.Serialization.XmlEnum("0")>
        ipVista = 0
        <System.Xml.Serialization.XmlEnum("1")>
        ipPrazo = 1
        <System.Xml.Serialization.XmlEnum("2")>
        ipOutras = 2
    End Enum

#End Region


#Region "Cidades IBGE"

    ''' <summary>
    ''' Returns the trimmed CCid of the matched city, or an empty string when nothing is found or an
    ''' error was caught. ocultarMensagem only suppresses the dialogs and does not change the return
    ''' value.
    ''' </summary>
    Private Function CarregaDadosIBGE(ByVal strUF As String, ByVal strCidade As String, Optional ByVal ocultarMensagem As Boolean = False) As String
        Dim DescCid As String = ""
        Try
            If strUF.Trim = "" OrElse strCidade.Trim = "" Then
                ' Exit Function returns the function's implicit return variable, Nothing, not
                ' DescCid. So a blank UF or city yields Nothing while a failed lookup yields "". A
                ' Nothing argument makes .Trim throw, and the outer Catch handles it.
                Exit Function
            End If
            Try
                ' A new business object is created on every call. The result stays in DadosIBGE,
                ' so other code reading that field sees the last city looked up.
                _ObterDadosCidadesIBGE = New ObterCodigoIBGEBo
                DadosIBGE = _ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim, strCidade.Trim, "")
                If Not DadosIBGE Is Nothing Then
                    DescCid = DadosIBGE.CCid.Trim
                End If
            Catch ex As ObterCodigoIBGEExceprions
                If Not ocultarMensagem Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", Solar.Core.MetroMessageBox.Type.OK, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End Try
        Catch ex As Exception
            If Not ocultarMensagem Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Dados IBGE", ex.Message, Solar.Core.MetroMessageBox.Type.OK, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
        Return DescCid
    End Function

#End Region

#Region "Emitente"

    ''' <summary>
    ''' Fills CNPJ or CPF, names, IE, optional CNAE and CRT from DadosEmpresaLogada, and sets _CRT
    ''' as a side effect. This can show modal dialogs, and it can write to the company table.
    ''' </summary>
    Protected Overridable Function GetEmitente(Optional ByVal cnaePrincipalDaEmpresa As String = "") As NFe.Classes.Informacoes.Emitente.emit


' Jump target for the retry loop. Each pass reads PrefixoNFe again, so a rejected typed value is
' discarded and the warning shows again.
Tell:
        Dim simplesNacional As String = DadosEmpresaLogada.PrefixoNFe

        ' Only 1, 2 and 3 pass. Val turns text with no leading digits into 0, so "", "X" or "0"
        ' all trigger the prompt.
        If Val(simplesNacional) <> 1 AndAlso Val(simplesNacional) <> 3 AndAlso Val(simplesNacional) <> 2 Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Não definido o Regime de tributação no campo PrefixoNFe da Tabela KEY_EMPRESA !", _
                                           "Os Valores permitidos neste campo são 1-no caso da empresa ser optante pelo simples nacional ou 3-no caso de regime normal.", Solar.Core.MetroMessageBox.Type.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


            Dim ImputResultado As Integer = 0


            frmModalGlobalImput = New Solar.Core.MetroImputBox("Informe o Códido do Regime de Tributação.  ", " 1 - PARA SIMPLES NACIONAL    e    3 - PARA OUTTRO.", "", "")
            frmModalGlobalImput.ShowDialog()

            ' An empty answer leaves ImputResultado at 0, which fails the check below and restarts
            ' at Tell.
            If Not frmModalGlobalImput.Text.Trim = "" Then
                ImputResultado = Val(frmModalGlobalImput.Text.Trim)
            End If
            ' The Integer is implicitly converted to String. For example, typing "3abc" gives Val
            ' = 3, so simplesNacional becomes "3".
            simplesNacional = ImputResultado


            If Val(simplesNacional) <> 1 AndAlso Val(simplesNacional) <> 3 AndAlso Val(simplesNacional) <> 2 Then
                GoTo Tell
            End If

            _IncluirKey_Empresa = New IncluirKey_EmpresaBo
            Dim Retorno As Boolean = False
            ' Saves the chosen code through IncluirKey_Empresa with the other arguments fixed. A
            ' False return raises IncluirKey_EmpresaExceptions, which this method does not catch.
            Retorno = _IncluirKey_Empresa.IncluirKey_Empresa("", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  True, _
                                                                  simplesNacional, _
                                                                  "", _
                                                                  1)
            If Retorno = False Then
                Throw New IncluirKey_EmpresaExceptions
            Else
                'Atualiza parametro local
                DadosEmpresaLogada.PrefixoNFe = simplesNacional
                frmModalGlobal = New Solar.Core.MetroMessageBox("Alterações Concluídas.", _
                                                                "Recomendamos assim que terminar a emissão desta nota que FECHE o SISTEMA e o abra novamente para que as novas configurações se tornem definitivas.", Solar.Core.MetroMessageBox.Type.OK, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                'Fechar conexção e liberar memoria
                _IncluirKey_Empresa = Nothing
                GC.Collect()
            End If


        End If


        ' These are exact string comparisons. A stored PrefixoNFe such as "01" or " 1" passes the
        ' Val check above but matches no branch, so _CRT keeps whatever value it already had.
        If simplesNacional = "1" Then
            _CRT = CRT.SimplesNacional
        ElseIf simplesNacional = "3" Then
            _CRT = CRT.RegimeNormal
        ElseIf simplesNacional = "2" Then
            _CRT = CRT.SimplesNacionalExcessoSublimite
        End If


        Dim emitente As New NFe.Classes.Informacoes.Emitente.emit

        Dim cnpj As String


        cnpj = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC, True, True)


        With emitente
            ' A prepared document of exactly 14 characters goes to CNPJ; any other length, for
            ' example 11 digits, is written as CPF.
            If cnpj.Trim.Length = 14 Then
                .CNPJ = cnpj
            Else
                .CPF = cnpj
            End If
            ' The name and trade name are cut to at most 60 characters after preparation.
            .xNome = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.NEmpr.ToString, True, False), 60)
            .xFant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.Fant.ToString, True, False), 60)
            .IE = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.IE.ToString, True, True)
            ' CNAE is set only when a non-blank value was passed; otherwise the element is left
            ' unset.
            If Not cnaePrincipalDaEmpresa.Trim = "" Then
                .CNAE = cnaePrincipalDaEmpresa.Trim
            End If

            .CRT = _CRT
        End With


        ' The address comes from an overridable method, so a derived class can supply a different
        ' issuer address without changing this method.
        emitente.enderEmit = GetEnderecoEmitente()

        Return emitente
    End Function

    ''' <summary>
    ''' Builds the issuer address from DadosEmpresaLogada. The number defaults to "SN" and the
    ''' complement is always blank.
    ''' </summary>
    Protected Overridable Function GetEnderecoEmitente() As NFe.Classes.Informacoes.Emitente.enderEmit

        Dim logradouro As String = String.Empty
        Dim numero As String = "SN"
        Dim complemento As String = ""
        Dim bairro As String = String.Empty
        Dim codCidade As String = String.Empty
        Dim nomeCidade As String = String.Empty
        Dim uf As String = String.Empty
        Dim cep As String = String.Empty
        Dim fone As String = String.Empty

        logradouro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.End.ToString, True, False)
        bairro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.Bair.ToString, True, True)
        codCidade = DadosEmpresaLogada.CCid.ToString
        nomeCidade = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.Cid.ToString, True, False)
        uf = DadosEmpresaLogada.UF.ToString
        cep = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.Cep.ToString, True, True)
        fone = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.Fone.ToString, True, True)


        ' The empty Then branch means the phone is kept only when it has at least 8 characters and
        ' a positive Val. For example, "1234567" or "00000000" is cleared, and then no fone is set
        ' below.
        If fone.Trim <> "" AndAlso fone.Trim.Length >= 8 AndAlso Not Val(fone) <= 0 Then
        Else
            fone = ""
        End If

        ' A piece of the street text is taken at the comma and used as the number only when
        ' IsNumeric accepts it; otherwise "SN" remains. The full street text stays in xLgr either
        ' way.
        Dim numeroBacana As String = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegarParteDeUmaString(logradouro, ",").Trim()
        If IsNumeric(numeroBacana) Then
            numero = numeroBacana
        End If

        Dim enderEmi As New NFe.Classes.Informacoes.Emitente.enderEmit

        With enderEmi
            .xLgr = logradouro
            .nro = numero
            .xCpl = complemento
            .xBairro = bairro
            .cMun = codCidade
            .xMun = nomeCidade

            ' The state abbreviation is converted by meuCUF into the type the UF property expects.
            .UF = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.meuCUF(uf)
            .CEP = cep
            If Not fone = "" Then
                .fone = fone
            End If
            ' The country code is fixed and paired with the name "BRASIL", so every issuer address
            ' is written as domestic.
            .cPais = 1058
            .xPais = "BRASIL"

        End With


        Return enderEmi
    End Function

#End Region


#Region "Key_Empresa"

    ''' <summary>
    ''' Plain holder for a postal code, a municipality code and a locality name. It has no behavior
    ''' of its own.
    ''' </summary>
    Public Class retornoviacep
        Public Property cep As String
        Public Property cMuni As String
        Public Property localidade As String

    End Class

#End Region

End Class
