' Builds an electronic invoice's access key by passing its parts to
' DFe.Utils.ChaveFiscal.ObterChave. The overload taking an NFe object reads the parts from infNFe
' and pads cNF in place. It then writes the resulting Id and check digit back, so the caller's
' object is changed. The other overload converts loose string and date values to the numeric types
' ObterChave takes and returns only the key.
Imports Extencoes_Solar.Solar.Extencao
Imports Microsoft.VisualBasic
Imports NFe.Classes

Public Module ObterChaveNFe
    Public Function ChaveNFe(ByVal nfe As NFe.Classes.NFe) As String

        Dim chave = ""
     
        With nfe

            If nfe Is Nothing Then
                Throw New ArgumentNullException("nfe")
            End If

            Dim numeroCaracteres As Integer = 9
            ' versao is parsed with the invariant culture, so "4.00" reads as 4 on any machine.
            ' From version 2, cNF is padded to 8 digits, and below that to 9: "123" → "00000123".
            If Decimal.Parse(.infNFe.versao, System.Globalization.CultureInfo.InvariantCulture) >= 2 Then
                numeroCaracteres = 8
            End If
            ' Converting through Int32 drops any existing padding before re-padding; non-numeric
            ' text throws.
            .infNFe.ide.cNF = Convert.ToInt32(.infNFe.ide.cNF).ToString().PadLeft(numeroCaracteres, "0"c)

            Dim mod_ = .infNFe.ide.mod
            Dim tpEmis As Integer = .infNFe.ide.tpEmis
            Dim cnf = Integer.Parse(.infNFe.ide.cNF)
            Dim cUF = .infNFe.ide.cUF
            Dim dataEHoraEmissao = .infNFe.ide.dhEmi
            Dim nro = .infNFe.ide.nNF
            Dim serie = .infNFe.ide.serie
            Dim stringCnpjCpf As String = ""
            stringCnpjCpf = .infNFe.emit.CNPJ
            ' Without a CNPJ, the CPF is prefixed with "000", turning 11 digits into 14
            ' characters.
            If stringCnpjCpf Is Nothing Then
                stringCnpjCpf = "000" + .infNFe.emit.CPF
            End If

            Dim retorno = DFe.Utils.ChaveFiscal.ObterChave(cUF, dataEHoraEmissao.DateTime, stringCnpjCpf, mod_, serie, nro, tpEmis, cnf)

            ' The document's Id becomes "NFe" plus the key, and cDV receives the key's check
            ' digit.
            .infNFe.Id = "NFe" & retorno.Chave
            .infNFe.ide.cDV = Convert.ToInt16(retorno.DigitoVerificador)

            chave = retorno.Chave
        End With

      
        Return chave

    End Function

    Public Function ChaveNFe(ByVal _versao As String, _
                             ByVal _cNF As String, _
                             ByVal _modelo As String, _
                             ByVal _tpEmis As Integer, _
                             ByVal _cUF As String, _
                             ByVal _dataEHoraEmissao As Date, _
                             ByVal _CNPJ As String, _
                             ByVal _serie As String) As String

        Dim chave = ""

        _cNF = PegaNUmerodeumaString(_cNF)

        Dim numeroCaracteres As Integer = 9
        If Decimal.Parse(_versao, System.Globalization.CultureInfo.InvariantCulture) >= 2 Then
            numeroCaracteres = 8
        End If
        ' Same padding rule as the other overload; text that is not an Int32 number throws.
        _cNF = Convert.ToInt32(_cNF).ToString().PadLeft(numeroCaracteres, "0"c)


        Dim mod_ = _modelo
        Dim tpEmis = _tpEmis
        Dim cnf = Integer.Parse(_cNF)
        Dim cUF = meuCUF(_cUF)
        Dim dataEHoraEmissao = _dataEHoraEmissao
        Dim nro = _CNPJ
        Dim serie = cnf
        Dim stringCnpjCpf As String = _serie

        Dim retorno = DFe.Utils.ChaveFiscal.ObterChave(CInt(cUF), dataEHoraEmissao, nro, CInt(mod_), CInt(stringCnpjCpf), CLng(serie), tpEmis, cnf)

        chave = retorno.Chave


        Return chave

    End Function
End Module
