' Builds two groups of an NF-e or NFC-e document object, transport (transp) and identification
' (ide), from class state rather than from parameters: data tables such as dtTransporte,
' dtVolumes, dtNotasReferenciadas, dtPessoa, dtLocalCliente and dtConfigGeral, plus fields like
' _modelo, fretePorConta and Placa. GetIdentificacao does more than read this state. It sets
' _destinoOperacao, may set _ConsumidorFinal, and writes values back into rows of dtPessoa,
' dtLocalCliente and dtNotasReferenciadas. GetTransporte takes a destination code through idDest,
' where 2 drops the vehicle for layout 4.00. Failures are rethrown as a new Exception whose
' Portuguese prefix is placed before the inner message.
Imports Key.Entidades
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Cobranca
Imports NFe.Classes.Informacoes.Identificacao
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Transporte
Imports DFe.Classes.Entidades
Imports DFe.Classes.Flags
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports NFe.Utils
Partial Public Class GerarXMLNF

    ''' <summary>
    ''' Only documents whose _modelo is NFe get a carrier, vehicle and volumes. Every other model
    ''' returns a transp with only mfSemFrete set.
    ''' </summary>
    Protected Overridable Function GetTransporte(Optional idDest As Integer = 0, Optional VersaoProcesso As String = "4.00") As transp
        Dim transp As New transp
        Try
            If _modelo = ModeloDocumento.NFe Then
                ' fretePorConta maps 0 to emitter, 1 to recipient and 2 to third party. Any other
                ' value, such as 9, becomes mfSemFrete.
                If fretePorConta = 1 Then
                    transp.modFrete = ModalidadeFrete.mfContaDestinatario
                ElseIf fretePorConta = 0 Then
                    transp.modFrete = ModalidadeFrete.mfContaEmitenteOumfContaRemetente
                ElseIf fretePorConta = 2 Then
                    transp.modFrete = ModalidadeFrete.mfContaTerceiros
                Else
                    transp.modFrete = ModalidadeFrete.mfSemFrete
                End If
                ' With no transport table, an empty volume table ends the method here, and a
                ' non-empty one jumps straight to AdicionarVolumes. The carrier and vehicle
                ' sections are skipped in both cases.
                If dtTransporte Is Nothing Then
                    If dtVolumes IsNot Nothing AndAlso dtVolumes.Rows.Count <= 0 Then
                        Return transp
                    ElseIf dtVolumes.Rows.Count > 0 Then
                        GoTo AdicionarVolumes
                    End If
                End If
                Try
                    If dtTransporte Is Nothing Then
                        GoTo AdicionarVolumes
                    End If
                    If dtTransporte.Rows.Count > 0 Then
                        ' A carrier is added only when the first row's CClifor is numerically
                        ' above zero. Only row 0 of dtTransporte is ever read.
                        If Val(dtTransporte.Rows(0)("CClifor")) > 0 Then
                            Dim transporta As New transporta
                            transporta.xNome = dtTransporte.Rows(0)("NClifor")
                            Dim CPF_CNPJ = PreparaStringNFe(dtTransporte.Rows(0)("CPF_CNPJ").ToString, True, True)
                            If CPF_CNPJ.Trim = "" Then
                                CPF_CNPJ = PreparaStringNFe(dtTransporte.Rows(0)("CPF_CNPJ").ToString, True, True)
                            End If
                            ' The document number is classified by digit count. 11 digits make a
                            ' CPF and 14 make a CNPJ. Any other length leaves both unset.
                            If CPF_CNPJ.Trim.Length = 11 Then
                                transporta.CPF = CPF_CNPJ.Trim
                            ElseIf CPF_CNPJ.Trim.Length = 14 Then
                                transporta.CNPJ = CPF_CNPJ.Trim
                            End If
                            ' IE is set only when it is non-blank after PreparaStringNFe.
                            Dim IE = PreparaStringNFe(dtTransporte.Rows(0)("IE").ToString, True, True)
                            If IE.Trim <> "" Then
                                transporta.IE = IE.Trim
                            End If
                            ' The city, UF and street are filled only when CID is non-blank, so a
                            ' carrier without a city carries no address at all.
                            If dtTransporte.Rows(0)("CID").ToString.Trim <> "" Then
                                transporta.xMun = PreparaStringNFe(dtTransporte.Rows(0)("CID").ToString, False, False)
                                transporta.UF = PreparaStringNFe(dtTransporte.Rows(0)("UF").ToString, False, False)
                                transporta.xEnder = PreparaStringNFe(dtTransporte.Rows(0)("End").ToString, False, False)
                            End If

                            transp.transporta = transporta
                        End If
                    End If
                    ' The plate is used only when it is exactly 7 characters after trimming. For
                    ' example, "ABC1234" qualifies and "ABC-1234" does not.
                    If Placa IsNot Nothing Then
                        If Placa.Trim <> "" Then
                            If Placa.Trim.Length = 7 Then
                                ' Under layout 4.00 the vehicle is left out when idDest is 2.
                                ' Other layout versions always include a valid plate.
                                If VersaoProcesso.Trim = "4.00" Then
                                    If idDest <> 2 Then
                                        Dim veicTransp As New veicTransp
                                        veicTransp.placa = PreparaStringNFe(Placa.Trim, False, True)
                                        veicTransp.UF = PreparaStringNFe(UFPlaca.Trim, False, True)
                                        transp.veicTransp = veicTransp
                                    End If
                                Else
                                    Dim veicTransp As New veicTransp
                                    veicTransp.placa = PreparaStringNFe(Placa.Trim, False, True)
                                    veicTransp.UF = PreparaStringNFe(UFPlaca.Trim, False, True)
                                    transp.veicTransp = veicTransp
                                End If
                            End If
                        End If
                    End If
                    ' This repeats the freight mapping from the top of the method with the same
                    ' result.
                    If fretePorConta = 1 Then
                        transp.modFrete = ModalidadeFrete.mfContaDestinatario
                    ElseIf fretePorConta = 0 Then
                        transp.modFrete = ModalidadeFrete.mfContaEmitenteOumfContaRemetente
                    ElseIf fretePorConta = 2 Then
                        transp.modFrete = ModalidadeFrete.mfContaTerceiros
                    Else
                        transp.modFrete = ModalidadeFrete.mfSemFrete
                    End If
                Catch ex As Exception
                    ' Errors in the carrier section are wrapped here. The outer Catch wraps them
                    ' again, so the final message carries both prefixes.
                    Throw New Exception("Problemas em Adicionar Transportador(a)." & vbCrLf & ex.Message)
                End Try
AdicionarVolumes:
                ' Each volume row becomes one vol, and the list replaces transp.vol.
                ' AdicionarVolumes is reached either by falling through from above or by one of
                ' the GoTo jumps.
                If dtVolumes.Rows.Count > 0 Then
                    Dim volList As New List(Of vol)
                    Dim vol As vol
                    For Each rw As DataRow In dtVolumes.Rows
                        vol = New vol
                        ' qVol, pesoB and pesoL go through isNumero before use. The two weights
                        ' are also converted with CDec.
                        vol.qVol = isNumero(rw("qVol").ToString)
                        If rw("marca").ToString <> "" Then
                            vol.marca = PreparaStringNFe(rw("marca").ToString, False, False)
                        End If
                        If rw("esp").ToString <> "" Then
                            vol.esp = PreparaStringNFe(rw("esp").ToString, False, False)
                        End If
                        ' An nVol that is empty, non-numeric or not positive is written as "0".
                        ' For example, "" gives Val 0, so nVol becomes "0".
                        If Val(rw("nVol").ToString) <= 0 Then
                            vol.nVol = "0"
                        Else
                            vol.nVol = PreparaStringNFe(rw("nVol").ToString, False, False)
                        End If
                        vol.pesoB = CDec(isNumero(rw("pesoB").ToString))
                        vol.pesoL = CDec(isNumero(rw("pesol").ToString))
                        volList.Add(vol)
                    Next
                    transp.vol = volList
                End If
            Else
                transp.modFrete = ModalidadeFrete.mfSemFrete
            End If
        Catch ex As Exception
            ' This catches failures anywhere in the method, including ones already wrapped by the
            ' inner Catch, and adds its own prefix.
            Throw New Exception("Problemas em Adicionar Volumes." & vbCrLf & ex.Message)
        End Try

        Return transp
    End Function


    ''' <summary>
    ''' Builds ide in a fixed order: base fields, contingency data, referenced notes, destination,
    ''' dates, the final-consumer flag, and finally the presence indicator. It reads row 0 of
    ''' dt_uninfeEmpresaSelecionada and dtPessoa.
    ''' </summary>
    Protected Overridable Function GetIdentificacao(
            numero As Integer,
            Optional Emissao As Date? = Nothing,
            Optional VersaoProcesso As String = "4.00",
            Optional cnaePrincipalDaEmpresa As String = "") As ide

        ' tpAmb is 1 only when AmbienteCodigo equals 1, and any other code gives 2.
        Dim tpamb As TipoAmbiente
        If dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString = 1 Then
            tpamb = 1
        Else
            tpamb = 2
        End If

        Dim identificacao As New ide
        Try
            With identificacao
                .cUF = meuCUF(DadosEmpresaLogada.UF.ToString)
                .natOp = PreparaStringNFe(NatOP, True, False)
                ' indPag is set only for layout 3.10 and is left unset for 4.00.
                If VersaoProcesso = "3.10" Then
                    .indPag = _IndicadorPagamento
                End If
                .mod = _modelo
                .serie = Convert.ToInt32(Serie)
                .nNF = numero
                .tpNF = _TipoNFe
                .cMunFG = DadosEmpresaLogada.CCid
                .tpEmis = _TipoEmissao
                .tpImp = _TipoImpressao
                ' cNF is the first seven characters of embaralha_numeros applied to twice the note
                ' number. For example, numero 123 passes 246.
                .cNF = Left(embaralha_numeros(Val(numero) * 2, False), 7)
                .tpAmb = tpamb
                .finNFe = _FinalidadeNFe
                .verProc = _versao.ToString
            End With
        Catch ex As Exception
            Throw New Exception("Problemas em IDE da NOTA" & vbCrLf & ex.Message)
        End Try

        ' Any emission type other than normal records the current time as dhCont and copies the
        ' xJust field.
        If identificacao.tpEmis <> TipoEmissao.teNormal Then
            identificacao.dhCont = DateTime.Now
            identificacao.xJust = xJust
        End If
        'Referencia Notas
        If dtNotasReferenciadas.Rows.Count > 0 Then
            ' These first instances are replaced on each loop pass, so every row gets its own
            ' NFref.
            Dim nota As New NFref
            Dim refNFP As New refNFP
            Dim refNFe As New refNF
            Dim refNFs As New List(Of NFref)
            For Each rw As DataRow In dtNotasReferenciadas.Rows
                nota = New NFref
                ' Model "55" rows are referenced only by their access key.
                If rw("modelo").ToString = "55" Then
                    nota.refNFe = rw("Chave").ToString
                    refNFs.Add(nota)
                Else

                    ' A row becomes refNF when its IE is blank or its model is "01", and it also
                    ' needs a 14-character CNPJ. Every other row becomes a producer reference,
                    ' refNFP.
                    If (rw("IE").ToString = "" OrElse rw("modelo").ToString = "01") AndAlso rw("CNPJ").ToString.Trim.Length = 14 Then
                        refNFe = New refNF
                        refNFe.mod = rw("modelo").ToString
                        refNFe.serie = rw("serie").ToString
                        refNFe.AAMM = rw("AAMM").ToString
                        refNFe.CNPJ = rw("CNPJ").ToString
                        refNFe.cUF = rw("cUF").ToString
                        refNFe.nNF = rw("nNF").ToString
                        nota.refNF = refNFe
                        refNFs.Add(nota)
                    Else
                        ' The row itself is rewritten to model "04", so the table keeps the change
                        ' after this method returns.
                        If rw("modelo").ToString <> "04" Then
                            rw("modelo") = "04"
                        End If
                        refNFP = New refNFP
                        refNFP.mod = rw("modelo").ToString
                        refNFP.serie = rw("serie").ToString
                        refNFP.AAMM = rw("AAMM").ToString
                        ' A 14-character value is a CNPJ. Any other length is stored as a CPF.
                        If rw("CNPJ").ToString.Trim.Length = 14 Then
                            refNFP.CNPJ = rw("CNPJ").ToString
                        Else
                            refNFP.CPF = rw("CNPJ").ToString
                        End If

                        refNFP.cUF = rw("cUF").ToString
                        refNFP.nNF = rw("nNF").ToString
                        refNFP.IE = rw("IE").ToString
                        nota.refNFP = refNFP
                        refNFs.Add(nota)
                    End If
                End If
            Next
            identificacao.NFref = refNFs
        End If

        ' NFC-e is always internal. For NF-e the UF being compared comes from the billing address
        ' first, then the client location, then the person's own UF.
        If _modelo = ModeloDocumento.NFCe Then
            _destinoOperacao = DestinoOperacao.doInterna 'NFC-e só é interna desde a versão 3.0
        Else
            ' Here the destination is decided by comparing UFCob with the company's UF.
            If _temEnderecoCobranca Then
                If dtPessoa.Rows(0)("UFCob").ToString.Trim = "" Then 'Usa o da sede se não tiver o da cobrança
                    dtPessoa.Rows(0)("UF") = DadosEmpresaLogada.UF.ToString.Trim
                End If

                If dtPessoa.Rows(0)("UFCob").ToString.Trim <> DadosEmpresaLogada.UF.ToString.Trim Then
                    _destinoOperacao = DestinoOperacao.doInterestadual
                Else
                    _destinoOperacao = DestinoOperacao.doInterna
                End If
            Else

                ' Here the destination is decided by comparing the location's CLI_LOCAL.UF column
                ' with the company's UF.
                If _temLocal Then
                    If dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString.Trim = "" Then
                        dtLocalCliente.Rows(0)("UF") = DadosEmpresaLogada.UF.ToString.Trim
                    End If

                    If dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString.Trim <> DadosEmpresaLogada.UF.ToString.Trim Then
                        _destinoOperacao = DestinoOperacao.doInterestadual
                    Else
                        _destinoOperacao = DestinoOperacao.doInterna
                    End If


                Else
                    ' A blank UF is filled with the company's UF in dtPessoa itself, so it
                    ' compares equal and yields doInterna.
                    If dtPessoa.Rows(0)("UF").ToString.Trim = "" Then
                        dtPessoa.Rows(0)("UF") = DadosEmpresaLogada.UF.ToString.Trim
                    End If

                    If dtPessoa.Rows(0)("UF").ToString.Trim <> DadosEmpresaLogada.UF.ToString.Trim Then
                        _destinoOperacao = DestinoOperacao.doInterestadual
                    Else
                        _destinoOperacao = DestinoOperacao.doInterna
                    End If
                End If
            End If
        End If

        'Será 3 se operação realizada com o comprador no exterior.
        If dtPessoa IsNot Nothing Then
            ' A country code that is non-blank, numeric, above zero and not 1058 forces idDest 3.
            ' For example, "1058", "" and "0" all fall back to _destinoOperacao.
            If dtPessoa.Rows(0)("CPais").ToString.Trim <> "1058" AndAlso dtPessoa.Rows(0)("CPais").ToString.Trim <> "" AndAlso Val(dtPessoa.Rows(0)("CPais").ToString.Trim) > 0 Then
                identificacao.idDest = 3
            Else
                identificacao.idDest = _destinoOperacao
            End If
        Else
            identificacao.idDest = _destinoOperacao
        End If

        ' When Emissao is missing, both dhEmi and dhSaiEnt use DateTime.Now. The two Now calls are
        ' separate, so they can differ slightly.
        If Emissao.HasValue Then
            identificacao.dhEmi = Emissao
        Else
            identificacao.dhEmi = DateTime.Now
        End If


        ' For NF-e, dhSaiEnt is filled unless obultarDHEntSaiNFe is set. For any other model,
        ' tpImp is forced to tiNFCe, replacing the value set in the With block.
        If identificacao.mod = ModeloDocumento.NFe Then
            If Not obultarDHEntSaiNFe Then
                If Emissao.HasValue Then
                    identificacao.dhSaiEnt = Emissao

                Else
                    identificacao.dhSaiEnt = DateTime.Now
                End If
            End If
        Else
            identificacao.tpImp = TipoImpressao.tiNFCe
        End If
        identificacao.procEmi = ProcessoEmissao.peAplicativoContribuinte



        ' Configuration key 640 with Dados 1 lets the person's tTributo decide whether the buyer
        ' is not a final consumer.
        Dim dv As New DataView(dtConfigGeral)
        Dim filter As String
        filter = "CHAVE = 640"
        dv.RowFilter = filter
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                ' The test passes for any non-blank tTributo. When it is blank under key 640,
                ' indFinal is not assigned in this block.
                If dtPessoa.Rows(0)("tTributo").ToString <> "" OrElse dtPessoa.Rows(0)("tTributo").ToString = "0" Then

                    ' Only the first character of tTributo counts. For example, "1..." sets
                    ' _ConsumidorFinal to cfNao, and that field change persists for later code.
                    Select Case Val(Left(dtPessoa.Rows(0)("tTributo").ToString.Trim, 1))
                        Case 1
                            _ConsumidorFinal = ConsumidorFinal.cfNao
                            identificacao.indFinal = _ConsumidorFinal
                        Case Else
                            identificacao.indFinal = _ConsumidorFinal
                    End Select

                End If
            Else
                identificacao.indFinal = _ConsumidorFinal
            End If
        Else
            identificacao.indFinal = _ConsumidorFinal
        End If

        identificacao.indPres = _PresencaComprador

        ' These two lines overwrite indFinal and indPres unconditionally. Whatever the block above
        ' chose is replaced, and only its change to _ConsumidorFinal survives.
        identificacao.indFinal = ConsumidorFinal.cfConsumidorFinal
        identificacao.indPres = PresencaComprador.pcPresencial
        ' Because indPres is always pcPresencial at this point, indIntermed is always set to
        ' iiSemIntermediador.
        Select Case identificacao.indPres
            Case PresencaComprador.pcPresencial, PresencaComprador.pcInternet, PresencaComprador.pcTeleatendimento, PresencaComprador.pcEntregaDomicilio, PresencaComprador.pcOutros
                identificacao.indIntermed = IndicadorIntermediador.iiSemIntermediador
        End Select
        Return identificacao
    End Function
End Class
