' Builds a CT-e document object from the form's text boxes, combo boxes and grids and from the
' party data tables. It serializes the object's infCte to XML and then passes the object to
' Solar.Fiscal.GerarXMLCTe.XMLCTe, which processes it through either Zeus or Uninfe. Each tag
' group is filled in its own Try that rethrows with a Portuguese title naming the group, so the
' outer catch can show where the failure happened. The identification group must run first,
' because the party document numbers it computes are reused by the party groups. The whole run
' sits in a Do loop that repeats only after certain municipality-code errors.
Imports CTe.Classes
Imports CTe.Classes.Informacoes.Tipos
Imports CTe.Classes.Informacoes.Emitente
Imports CTe.Classes.Informacoes.Identificacao
Imports CTe.Classes.Informacoes.Remetente
Imports Solar.Core
Imports CTe.Classes.Informacoes.Destinatario
Imports Solar.Extencao.ExtencaoSolar
Imports Solar.Extencao
Imports CTe.Classes.Informacoes.Recebedor
Imports Vendas.BLL
Imports CTe.Classes.Informacoes.Expedidor
Imports CTe.Classes.Informacoes.Impostos.ICMS
Imports CTe.Classes.Informacoes
Imports DFe.Classes.Flags
Imports Wait.BLL
Imports Compras.BLL
Imports CTe.Classes.Informacoes.infCTeNormal
Imports System.Windows.Forms.ImeMode
Imports Solar.Fiscal
Imports DFe.Classes.Entidades
Imports Cadastro.BLL
Imports Solar.Core.Diversos


Partial Public Class frmCte
    Inherits Form

    ''' <summary>
    ''' Returns the Boolean from XMLCTe when processing succeeds. Any exception leaves the return
    ''' value False, including the one thrown after a False result, and the catch shows it to the
    ''' user.
    ''' </summary>
    Public Function GerarXMLCTe() As Boolean

        ' Result flag for the whole loop. It is reset to False at the top of each pass, and only
        ' the XMLCTe call sets it.
        Dim _lStrErro As Boolean

        ' Normally runs a single pass and leaves through the Exit Do at the bottom. The catch uses
        ' Continue Do to rebuild the whole document after switching the start and end-of-service
        ' options.
        Do
            Dim Tp As Global.CTe.Classes.Informacoes.Tipos.tpCTe
            Dim ServTp As Global.CTe.Classes.Informacoes.Tipos.tpServ
            ' Declared without an initializer inside the loop, so under VB rules it is not cleared
            ' when a new pass starts; on the first pass it is Nothing. While the documents grid is
            ' read, it collects the previous-document keys that belong to one issuer.
            Dim empresaEmite As Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.emiDocAnt
            Dim DataRetorno As Date
            ' Every pass starts as a failure until XMLCTe says otherwise.
            _lStrErro = False

            Try


                ' Starts _Cte as an empty object. The completed novoCte replaces it once every tag
                ' group has been filled.
                _Cte = New Global.CTe.Classes.CTe

                ' The wait window is closed both in the catch and in the Finally, so every exit
                ' path removes it.
                Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Gerando arquivo XML para Validação...")

                ' Created here as well as after serialization. The catch reads its cStat and
                ' xMotivo, so this gives it an instance even when a tag group fails early.
                _FiscalCte = New Solar.Fiscal.GerarXMLCTe(executavelUninfe)

                ' Sets the shared service configuration to layout 3.00 before anything is built.
                ' This matches the versao set on infCte and the modal version set further down.
                Global.CTe.Classes.ConfiguracaoServico.Instancia.VersaoLayout = Global.CTe.Classes.Servicos.Tipos.versao.Versao300

                Dim novoCte As New Global.CTe.Classes.CTe
                ' Inside this block, every member access that starts with a dot targets novoCte.
                With novoCte          'Esta parte é a Cte inteira  

                    'INFCTE
                    Try
                        Dim versao As Global.CTe.Classes.Servicos.Tipos.versao
                        versao = Global.CTe.Classes.Servicos.Tipos.versao.Versao300
                        .infCte = New infCte
                        .infCte.versao = versao


                    Catch ex As Exception
                        ' Puts the original message under a section title. The same pattern
                        ' repeats for each tag group, so the final dialog names the group that
                        ' failed.
                        Throw New Exception("Problemas para iniciar a criação do arquivo de CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    Dim DocumentoRemetente As String
                    Dim DocumentoExpedidor As String
                    Dim DocumentoRecebedor As String
                    Dim DocumentoDestinatario As String

                    'INDE
                    Try
                        ' State code of the logged-in company's UF, converted through meuCUF and
                        ' CInt into the Estado enum. It is reused below for UFEnv.
                        Dim cUF As DFe.Classes.Entidades.Estado = CInt(meuCUF(DadosEmpresaLogada.UF))

                        .infCte.ide = New ide
                        .infCte.ide.cUF = cUF
                        ' cCT and nCT both come from the digits that PegaNUmerodeumaString pulls
                        ' out of the document number box, so they always hold the same value.
                        .infCte.ide.cCT = CInt(PegaNUmerodeumaString(txtDoc.Text.Trim))
                        ' The CFOP box holds the code and the description in one text. The first
                        ' five characters are parsed as the CFOP, and Mid from position 8, up to
                        ' 60 characters, becomes natOp, so positions 6 and 7 are skipped as a
                        ' separator.
                        .infCte.ide.CFOP = CInt(ExtencaoSolar.Left(txtCFOP.Text.Trim, 5))
                        .infCte.ide.natOp = Mid(txtCFOP.Text.Trim, 8, 60)

                        ' The document model is fixed to CTe and does not depend on any control.
                        Dim _mod As DFe.Classes.Flags.ModeloDocumento = DFe.Classes.Flags.ModeloDocumento.CTe
                        Dim modelo As DFe.Classes.Flags.ModeloDocumento = _mod
                        .infCte.ide.[mod] = _mod
                        ' The series uses the same digit extraction as the number and must fit a
                        ' Short. Otherwise CShort throws and the ide group reports the error.
                        .infCte.ide.serie = CShort(PegaNUmerodeumaString(txtSerie.Text.Trim))
                        .infCte.ide.nCT = CInt(PegaNUmerodeumaString(txtDoc.Text.Trim))

                        'formatando hora
                        Dim Hora As String = FormatDateTime(Date.Now, DateFormat.LongTime)
                        Dim dataemissao As String = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
                        dataemissao = dataemissao & " " & Hora
                        Dim _Data As DateTime = FormatDateTime(CDate(dataemissao), DateFormat.GeneralDate)
                        'Fim do formato de data e hora

                        .infCte.ide.dhEmi = _Data

                        .infCte.ide.tpImp = Global.CTe.Classes.Informacoes.Tipos.tpImp.Retrato

                        ' The emission type comes from the first row of the company's Uninfe
                        ' configuration table. A value of 1 gives Normal; anything else gives
                        ' ContingenciaSVCRS, including an empty field, which Val reads as 0.
                        Dim tpEmiss As String = dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis").ToString
                        If Val(tpEmiss) = 1 Then
                            .infCte.ide.tpEmis = Global.CTe.Classes.Informacoes.Tipos.tpEmis.Normal
                        Else
                            .infCte.ide.tpEmis = Global.CTe.Classes.Informacoes.Tipos.tpEmis.ContingenciaSVCRS
                        End If

                        ' Environment code from the same row. The remetente, destinatário,
                        ' expedidor and recebedor groups compare it with TipoAmbiente.Homologacao
                        ' to decide whether the party name becomes razaoSocial.
                        .infCte.ide.tpAmb = CInt(dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo").ToString)


                        '0=normal 1=complemento de valores 2=anulação 3= substituiçao


                        Select Case cbotpCTe.SelectedIndex
                            Case 0
                                Tp = Global.CTe.Classes.Informacoes.Tipos.tpCTe.Normal
                            Case 1
                                Tp = Global.CTe.Classes.Informacoes.Tipos.tpCTe.Complemento
                            Case 2
                                Tp = Global.CTe.Classes.Informacoes.Tipos.tpCTe.Anulacao
                            Case 3
                                Tp = Global.CTe.Classes.Informacoes.Tipos.tpCTe.Substituto
                        End Select


                        .infCte.ide.tpCTe = Tp
                        .infCte.ide.procEmi = Global.CTe.Classes.Informacoes.Tipos.procEmi.AplicativoContribuinte
                        .infCte.ide.verProc = "3.0.0.0"



                        ' The sending municipality is the logged-in company's city: its code
                        ' converted with CLng, its name cut to 60 characters, and the UF taken
                        ' from the same cUF as the header.
                        .infCte.ide.cMunEnv = CLng(DadosEmpresaLogada.CCid.Trim)
                        .infCte.ide.xMunEnv = ExtencaoSolar.Left(DadosEmpresaLogada.Cid.ToString.Trim, 60)
                        .infCte.ide.UFEnv = cUF


                        ' Always road transport, which is why infModal further down is filled with
                        ' a rodo container.
                        .infCte.ide.modal = Global.CTe.Classes.Informacoes.Tipos.modal.Rodoviario

                        '0=normal 1=Subcontratação 2=Redespacho 3=Redespacho Intermediário

                        Select Case cbotpServCte.SelectedIndex
                            Case 0
                                ServTp = Global.CTe.Classes.Informacoes.Tipos.tpServ.Normal
                            Case 1
                                ServTp = Global.CTe.Classes.Informacoes.Tipos.tpServ.SubContratacao
                            Case 2
                                ServTp = Global.CTe.Classes.Informacoes.Tipos.tpServ.Redespacho
                            Case 3
                                ServTp = Global.CTe.Classes.Informacoes.Tipos.tpServ.RedespachoIntermediario
                        End Select

                        .infCte.ide.tpServ = ServTp

                        ' The start of service follows the radio choice. The expedidor is used
                        ' only when its option is on and its table has a row; the remetente when
                        ' its option is on; the outro fields when theirs is. If no branch matches,
                        ' cMunIni, xMunIni and UFIni stay unset.
                        Dim UFi As Estado
                        If optinipS.Checked = True AndAlso dtExpeditor.Rows.Count > 0 Then
                            ' The municipality code comes from the NCID column through CLng, so a
                            ' blank or non-numeric code throws and fails the ide group.
                            .infCte.ide.cMunIni = CLng(dtExpeditor.Rows(0).Item("NCID").ToString.Trim)
                            .infCte.ide.xMunIni = ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("Cid").ToString.Trim, 60)
                            .infCte.ide.UFIni = CInt(meuCUF(dtExpeditor.Rows(0).Item("UF").ToString.Trim))

                        ElseIf optIPRemetente.Checked = True Then
                            .infCte.ide.cMunIni = CLng(dtRemetente.Rows(0).Item("NCID").ToString.Trim)
                            .infCte.ide.xMunIni = ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Cid").ToString.Trim, 60)
                            .infCte.ide.UFIni = CInt(meuCUF(dtRemetente.Rows(0).Item("UF").ToString.Trim))
                        ElseIf optIPOutros.Checked = True Then
                            ' The outro values are form-level fields filled outside this method,
                            ' used here as code, name and UF.
                            .infCte.ide.cMunIni = CLng(outroIBGEIPS.ToString.Trim())
                            .infCte.ide.xMunIni = ExtencaoSolar.Left(outroMunIPS.Trim, 60)
                            .infCte.ide.UFIni = CInt(meuCUF(outroUFIPS.ToString.Trim))
                        End If
                        ' UFi keeps the start UF so that each end-of-service branch can write it
                        ' back next to UFFim.
                        UFi = .infCte.ide.UFIni

                        ' The end of service uses the recebedor when its option is on and it has a
                        ' row, the destinatário when chosen and present, or the outro fields. When
                        ' the destinatário table is empty, the destinatário branch sets nothing.
                        If optinFpS.Checked = True AndAlso dtRecebedor.Rows.Count > 0 Then

                            .infCte.ide.cMunFim = CLng(dtRecebedor.Rows(0).Item("NCID").ToString.Trim)
                            .infCte.ide.xMunFim = ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("Cid").ToString.Trim, 60)
                            Dim UFf As Estado = CInt(meuCUF(dtRecebedor.Rows(0).Item("UF").ToString.Trim))
                            .infCte.ide.UFIni = UFi
                            .infCte.ide.UFFim = UFf

                        ElseIf optTPDestinatario.Checked = True Then
                            If dtDestinatario.Rows.Count > 0 Then
                                .infCte.ide.cMunFim = CLng(dtDestinatario.Rows(0).Item("NCID").ToString.Trim)
                                .infCte.ide.xMunFim = ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("Cid").ToString.Trim, 60)
                                Dim UFf As Estado = CInt(meuCUF(dtDestinatario.Rows(0).Item("UF").ToString.Trim))
                                .infCte.ide.UFIni = UFi
                                .infCte.ide.UFFim = UFf
                            End If
                        ElseIf optFPOutros.Checked = True Then
                            .infCte.ide.cMunFim = CLng(outroIBGEFPS.ToString.Trim())
                            .infCte.ide.xMunFim = ExtencaoSolar.Left(outroMunFPS.Trim, 60)
                            Dim UFf As Estado = CInt(meuCUF(outroUFFPS.ToString.Trim))
                            .infCte.ide.UFIni = UFi
                            .infCte.ide.UFFim = UFf
                        End If


                        ' Withdrawal flag is fixed to Nao.
                        .infCte.ide.retira = Global.CTe.Classes.Informacoes.Tipos.retira.Nao

                        'Deve ser indicada a forma como o tomador do serviço pode estar inscrito em uma UF
                        'Domínio: 
                        '[0]-Isento; 
                        '[1]-Contribuinte ICMS; 
                        '[2]-Não Contribuinte

                        'Info: Regras de Validação..., Versão: 3.00

                        Dim _indIEToma As Global.CTe.Classes.Informacoes.Tipos.indIEToma = Global.CTe.Classes.Informacoes.Tipos.indIEToma.Nao_Contribuinte

                        ' Reads the tomador's tTributo through Val. A value of 1 becomes
                        ' Contribuinte_ICMS, 2 becomes Isento, and any other value, including an
                        ' empty field, becomes Nao_Contribuinte. The enum is chosen by name here,
                        ' not cast from the number.
                        Select Case Val(dtTomador.Rows(0)("tTributo").ToString)
                            Case Is = 1
                                _indIEToma = Global.CTe.Classes.Informacoes.Tipos.indIEToma.Contribuinte_ICMS
                            Case Is = 2
                                _indIEToma = Global.CTe.Classes.Informacoes.Tipos.indIEToma.Isento
                            Case Else
                                _indIEToma = Global.CTe.Classes.Informacoes.Tipos.indIEToma.Nao_Contribuinte
                        End Select

                        .infCte.ide.indIEToma = _indIEToma

                        '------------------------------------------------------
                        Dim _docRemetente As String = ""
                        Dim _docDestinatario As String = ""
                        Dim _docTomador As String = ""
                        Dim _docExpedidor As String = ""
                        Dim _docRecebedor As String = ""

                        ' All five reads share one Try with an empty Catch, in the order
                        ' remetente, destinatário, tomador, expedidor, recebedor. The first
                        ' failing read stops every later one and leaves those IE values as empty
                        ' strings; for example, Rows(0) on an empty expedidor table also leaves
                        ' the recebedor IE empty.
                        Try
                            If Not String.IsNullOrEmpty(dtRemetente.Rows(0).Item("IE").ToString.Trim) Then
                                _docRemetente = PreparaStringNFe(dtRemetente.Rows(0).Item("IE").ToString.Trim, True, True)
                            End If

                            If Not String.IsNullOrEmpty(dtDestinatario.Rows(0).Item("IE").ToString.Trim) Then
                                _docDestinatario = PreparaStringNFe(dtDestinatario.Rows(0).Item("IE").ToString.Trim, True, True)
                            End If

                            If Not String.IsNullOrEmpty(dtTomador.Rows(0).Item("IE").ToString.Trim) Then
                                _docTomador = PreparaStringNFe(dtTomador.Rows(0).Item("IE").ToString.Trim, True, True)
                            End If

                            If Not String.IsNullOrEmpty(dtExpeditor.Rows(0).Item("IE").ToString.Trim) Then
                                _docExpedidor = PreparaStringNFe(dtExpeditor.Rows(0).Item("IE").ToString.Trim, True, True)
                            End If

                            If Not String.IsNullOrEmpty(dtRecebedor.Rows(0).Item("IE").ToString.Trim) Then
                                _docRecebedor = PreparaStringNFe(dtRecebedor.Rows(0).Item("IE").ToString.Trim, True, True)
                            End If

                        Catch ex As Exception

                        End Try

                        '------------------------------------------------------
                        DocumentoRemetente = PreparaStringNFe(dtRemetente.Rows(0).Item("CPF").ToString.Trim(), True, True)
                        If DocumentoRemetente.Length = 11 AndAlso validaCPF(DocumentoRemetente) Then
                            DocumentoRemetente = DocumentoRemetente
                        Else
                            DocumentoRemetente = PreparaStringNFe(dtRemetente.Rows(0).Item("CGC").ToString.Trim(), True, True)
                            If DocumentoRemetente.Length = 14 AndAlso ValidaCNPJ(DocumentoRemetente) Then
                                DocumentoRemetente = DocumentoRemetente
                            End If
                        End If

                        ' Expedidor and recebedor may be absent. With no rows their document stays
                        ' empty, and that empty value later means no exped or receb group is
                        ' created.
                        DocumentoExpedidor = String.Empty
                        If dtExpeditor.Rows.Count > 0 Then
                            DocumentoExpedidor = PreparaStringNFe(dtExpeditor.Rows(0).Item("CPF").ToString.Trim(), True, True)
                            If DocumentoExpedidor.Length = 11 AndAlso validaCPF(DocumentoExpedidor) Then
                                DocumentoExpedidor = DocumentoExpedidor
                            Else
                                DocumentoExpedidor = PreparaStringNFe(dtExpeditor.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                If DocumentoExpedidor.Length = 14 AndAlso ValidaCNPJ(DocumentoExpedidor) Then
                                    DocumentoExpedidor = DocumentoExpedidor
                                End If
                            End If
                        End If

                        DocumentoRecebedor = String.Empty
                        If dtRecebedor.Rows.Count > 0 Then
                            DocumentoRecebedor = PreparaStringNFe(dtRecebedor.Rows(0).Item("CPF").ToString.Trim(), True, True)
                            If DocumentoRecebedor.Length = 11 AndAlso validaCPF(DocumentoRecebedor) Then
                                DocumentoRecebedor = DocumentoRecebedor
                            Else
                                DocumentoRecebedor = PreparaStringNFe(dtRecebedor.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                If DocumentoRecebedor.Length = 14 AndAlso ValidaCNPJ(DocumentoRecebedor) Then
                                    DocumentoRecebedor = DocumentoRecebedor
                                End If
                            End If
                        End If

                        ' The remetente, destinatário and tomador tables are read at Rows(0)
                        ' without a count check. Each of them therefore needs a row, or the ide
                        ' group fails.
                        DocumentoDestinatario = PreparaStringNFe(dtDestinatario.Rows(0).Item("CPF").ToString.Trim(), True, True)
                        If DocumentoDestinatario.Length = 11 AndAlso validaCPF(DocumentoDestinatario) Then
                            DocumentoDestinatario = DocumentoDestinatario
                        Else
                            DocumentoDestinatario = PreparaStringNFe(dtDestinatario.Rows(0).Item("CGC").ToString.Trim(), True, True)
                            If DocumentoDestinatario.Length = 14 AndAlso ValidaCNPJ(DocumentoDestinatario) Then
                                DocumentoDestinatario = DocumentoDestinatario
                            End If
                        End If

                        Dim DocumentoTomador As String = PreparaStringNFe(dtTomador.Rows(0).Item("CPF").ToString.Trim(), True, True)
                        If DocumentoTomador.Length = 11 AndAlso validaCPF(DocumentoTomador) Then
                            DocumentoTomador = DocumentoTomador
                        Else
                            DocumentoTomador = PreparaStringNFe(dtTomador.Rows(0).Item("CGC").ToString.Trim(), True, True)
                            If DocumentoTomador.Length = 14 AndAlso ValidaCNPJ(DocumentoTomador) Then
                                DocumentoTomador = DocumentoTomador
                            End If
                        End If

                        ' The tomador is matched by both document and IE against the remetente,
                        ' expedidor, recebedor and destinatário, in that order, and the first hit
                        ' becomes toma3 with that role. A tomador whose CNPJ and IE equal the
                        ' remetente's gets toma = Remetente even if it also equals the
                        ' destinatário. An absent expedidor has an empty document and IE, so it
                        ' matches only a tomador whose document and IE are both empty.
                        If (DocumentoTomador = DocumentoRemetente) AndAlso _docTomador = _docRemetente Then
                            .infCte.ide.tomaBase3 = New toma3 With
                         {
                            .toma = Global.CTe.Classes.Informacoes.Tipos.toma.Remetente}

                        ElseIf (DocumentoTomador = DocumentoExpedidor) AndAlso _docTomador = _docExpedidor Then
                            .infCte.ide.tomaBase3 = New toma3 With
                         {
                            .toma = Global.CTe.Classes.Informacoes.Tipos.toma.Expedidor}

                        ElseIf (DocumentoTomador = DocumentoRecebedor) AndAlso _docTomador = _docRecebedor Then
                            .infCte.ide.tomaBase3 = New toma3 With
                         {
                            .toma = Global.CTe.Classes.Informacoes.Tipos.toma.Recebedor}

                        ElseIf (DocumentoTomador = DocumentoDestinatario) AndAlso _docTomador = _docDestinatario Then
                            .infCte.ide.tomaBase3 = New toma3 With
                         {
                            .toma = Global.CTe.Classes.Informacoes.Tipos.toma.Destinatario}

                        Else

                            ' No party matched, so the tomador is sent in full as toma4. This
                            ' empty instance is replaced further down by OutroT, which holds the
                            ' filled data.
                            .infCte.ide.toma4 = New toma4 'tomadorOutro

                            Dim OutroT As New toma4

                            Dim ocgc As String = "oooooo"

                            ' Same CPF-then-CNPJ choice as above. When both checks fail, OutroT
                            ' gets neither field.
                            ocgc = PreparaStringNFe(dtTomador.Rows(0).Item("CPF").ToString.Trim(), True, True)
                            If ocgc.Length = 11 AndAlso validaCPF(ocgc) Then
                                ocgc = ocgc
                                OutroT.CPF = ocgc
                            Else
                                ocgc = PreparaStringNFe(dtTomador.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                If ocgc.Length = 14 AndAlso ValidaCNPJ(ocgc) Then
                                    ocgc = ocgc
                                    OutroT.CNPJ = ocgc
                                End If
                            End If

                            Dim IeTomador As String = ""

                            ' Here the IE goes through PreparaStringNFe with only the first flag,
                            ' unlike the two-flag form used for matching. It is set only when
                            ' non-empty.
                            If dtTomador.Rows.Count > 0 Then

                                If dtTomador.Rows(0).Item("IE").ToString.Trim <> "" Then
                                    IeTomador = PreparaStringNFe(dtTomador.Rows(0).Item("IE").ToString.Trim, True)
                                End If
                            End If


                            If IeTomador.Trim <> "" Then
                                OutroT.IE = IeTomador.Trim
                            End If

                            ' The name is cut to 60 characters before normalization.
                            OutroT.xNome = PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                            If dtTomador.Rows(0).Item("Fone1").ToString.Trim <> "" Then
                                ' The phone is cut to 60 characters, normalized with both flags,
                                ' then cut to 14 characters, so at most 14 characters reach the
                                ' XML.
                                OutroT.fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("Fone1").ToString.Trim(), 60), True, True), 14)
                            End If

                            OutroT.enderToma = New enderToma

                            OutroT.enderToma.xLgr = PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("End").ToString.Trim, 60), True)
                            ' No street number column is read, so nro is the literal SN; the
                            ' emitter and every party address below do the same.
                            OutroT.enderToma.nro = "SN"
                            OutroT.enderToma.xBairro = PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("Bair").ToString.Trim, 60), True)
                            ' cMun and CEP are converted with CLng, so a blank or non-numeric city
                            ' code or CEP throws and is reported as an ide-group problem.
                            OutroT.enderToma.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("nCid").ToString.Trim, 60), True))
                            OutroT.enderToma.xMun = PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("Cid").ToString.Trim, 60), True)


                            OutroT.enderToma.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtTomador.Rows(0).Item("Cep").ToString.Trim, 60), True, True))
                            ' The address UF goes through the same meuCUF and CInt conversion as
                            ' the header UF.
                            OutroT.enderToma.UF = CInt(meuCUF(dtTomador.Rows(0).Item("UF").ToString.Trim))

                            .infCte.ide.toma4 = OutroT

                        End If


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados referentes a tag ide do CT-e" & vbNewLine &
                        ex.Message)

                    End Try

                    'INFCTE/COMPL
                    Try

                        ' Approximate tax text: intDOIPadrao is a percentage of the total service
                        ' value. With a total of 1000 and intDOIPadrao 12, ValaRatear is 1000 * 12
                        ' / 100 = 120, and the text ends with 120 formatted to two decimals in the
                        ' current culture. When intDOIPadrao is 0 or less, the text stays empty.
                        Dim ValaRatear As Double = 0
                        Dim vAproxTrib As String = ""

                        If intDOIPadrao > 0 Then
                            Dim compl As Double = isNumero(txtvTPrest.Text.Trim)

                            ValaRatear = compl * intDOIPadrao / 100

                            vAproxTrib = "VALOR APROXIMADO DOS TRIBUTOS " & FormatNumber(ValaRatear,
                                                                       2, ' Casas das decimais
                                                                       TriState.UseDefault, ' Mostra o digito zero a esquerda
                                                                       TriState.UseDefault, ' Usa parenteses para nº negativos
                                                                       TriState.UseDefault)


                        End If


                        ' With an observation, xObs is the normalized text followed by " - " and
                        ' the tax text, or by a period when there is no tax text. Without an
                        ' observation, compl is created only when a tax text exists, and the text
                        ' is then prefixed with OUTRAS INFORMACOES. With neither, compl stays
                        ' Nothing.
                        If txtxObs.Text.Trim <> "" Then

                            ' xEmi is the trimmed name of the current user in both branches.
                            .infCte.compl = New Global.CTe.Classes.Informacoes.Complemento.compl With
                        {
                            .xEmi = usuario.NUsuario.Trim,
                            .xObs = PreparaStringNFe(RTrim(LTrim(txtxObs.Text.Trim())), True) & IIf(vAproxTrib <> "", " - " & vAproxTrib, ".")
                        }

                        Else

                            If vAproxTrib.Trim <> "" Then
                                .infCte.compl = New Global.CTe.Classes.Informacoes.Complemento.compl With
                             {
                             .xEmi = usuario.NUsuario.Trim(),
                              .xObs = "OUTRAS INFORMACOES" & IIf(vAproxTrib <> "", " - " & vAproxTrib, ".")
                             }
                            End If
                        End If

                    Catch ex As Exception
                        Throw New Exception("Problemas com dados da Observação do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'EMITENTE
                    Try
                        ' Emitter data comes from DadosEmpresaLogada. CNPJ and IE go in unchanged,
                        ' while names and address fields are cut to 60 characters and normalized.
                        .infCte.emit = New Global.CTe.Classes.Informacoes.Emitente.emit

                        .infCte.emit.CNPJ = DadosEmpresaLogada.CGC
                        .infCte.emit.IE = DadosEmpresaLogada.IE
                        .infCte.emit.xNome = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.NEmpr.Trim(), 60), True)


                        ' xFant falls back to xNome when the normalized trade name is empty.
                        If PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Fant.Trim(), 60), True) <> "" Then
                            .infCte.emit.xFant = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Fant.Trim(), 60), True)
                        Else
                            .infCte.emit.xFant = .infCte.emit.xNome
                        End If

                        .infCte.emit.enderEmit = New enderEmit
                        .infCte.emit.enderEmit.xLgr = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.[End].Trim(), 60), True)
                        .infCte.emit.enderEmit.nro = "SN"
                        .infCte.emit.enderEmit.xBairro = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Bair.Trim(), 60), True)
                        ' As with the tomador, cMun and CEP are converted with CLng, so
                        ' non-numeric text fails the emitter group.
                        .infCte.emit.enderEmit.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.CCid.Trim(), 60), True, True))
                        .infCte.emit.enderEmit.xMun = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Cid.Trim(), 60), True)
                        .infCte.emit.enderEmit.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Cep.Trim, 60), True, True))
                        .infCte.emit.enderEmit.UF = CInt(meuCUF(DadosEmpresaLogada.UF.Trim()))


                        ' The phone is written only when the company has one, using the same
                        ' 60-then-14 cut as the tomador.
                        If DadosEmpresaLogada.Fone.Trim <> "" Then
                            .infCte.emit.enderEmit.fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Fone.Trim(), 60), True, True), 14)
                        End If


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Emitente do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'REMETENTE/TOMADOR
                    Try
                        .infCte.[rem] = New [rem]
                        ' Reuses the document chosen in the ide group. When it is not a valid CPF,
                        ' the CGC is read again and set only if it passes ValidaCNPJ, so a pair
                        ' that fails both checks leaves CPF and CNPJ empty.
                        If DocumentoRemetente.Length = 11 AndAlso validaCPF(DocumentoRemetente) Then
                            .infCte.[rem].CPF = DocumentoRemetente
                        Else
                            DocumentoRemetente = PreparaStringNFe(dtRemetente.Rows(0).Item("CGC").ToString.Trim(), True, True)
                            If DocumentoRemetente.Length = 14 AndAlso ValidaCNPJ(DocumentoRemetente) Then
                                .infCte.[rem].CNPJ = DocumentoRemetente
                            End If
                        End If

                        Dim _IERemet As String = ""

                        ' Here the IE goes in trimmed, without PreparaStringNFe.
                        If dtRemetente.Rows.Count > 0 Then

                            If dtRemetente.Rows(0).Item("IE").ToString.Trim <> "" Then
                                _IERemet = dtRemetente.Rows(0).Item("IE").ToString.Trim
                            End If
                        End If


                        If _IERemet.Trim <> "" Then
                            .infCte.[rem].IE = _IERemet.Trim()
                        End If

                        ' In homologation, the party name is replaced by razaoSocial.
                        If .infCte.ide.tpAmb = TipoAmbiente.Homologacao Then
                            .infCte.[rem].xNome = razaoSocial
                        Else
                            .infCte.[rem].xNome = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                        End If

                        ' When the normalized trade name is empty, xNome is set again from
                        ' NClifor, and this overrides razaoSocial even in homologation.
                        If PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Fant").ToString.Trim(), 60), True) <> "" Then
                            .infCte.[rem].xFant = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Fant").ToString.Trim(), 60), True)
                        Else
                            .infCte.[rem].xNome = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                        End If

                        If dtRemetente.Rows(0).Item("Fone1").ToString.Trim <> "" Then
                            .infCte.[rem].fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Fone1").ToString.Trim(), 60), True, True), 14)
                        End If


                        ' Address fields follow the tomador's rules: 60-character cuts, SN as the
                        ' number, and CLng for cMun and CEP.
                        .infCte.[rem].enderReme = New enderReme
                        .infCte.[rem].enderReme.xLgr = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("End").ToString.Trim, 60), True)
                        .infCte.[rem].enderReme.nro = "SN"
                        .infCte.[rem].enderReme.xBairro = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Bair").ToString.Trim, 60), True)
                        .infCte.[rem].enderReme.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("nCid").ToString.Trim, 60), True))
                        .infCte.[rem].enderReme.xMun = PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Cid").ToString.Trim, 60), True)

                        .infCte.[rem].enderReme.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtRemetente.Rows(0).Item("Cep").ToString.Trim, 60), True, True))
                        .infCte.[rem].enderReme.UF = CInt(meuCUF(dtRemetente.Rows(0).Item("UF").ToString.Trim))


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Remetente do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'DESTIN/TOMADOR
                    Try
                        ' Same document, IE, name, phone and address rules as the remetente,
                        ' without a trade name.
                        .infCte.dest = New Global.CTe.Classes.Informacoes.Destinatario.dest

                        If DocumentoDestinatario.Length = 11 AndAlso validaCPF(DocumentoDestinatario) Then
                            .infCte.dest.CPF = DocumentoDestinatario
                        Else
                            DocumentoDestinatario = PreparaStringNFe(dtDestinatario.Rows(0).Item("CGC").ToString.Trim(), True, True)
                            If DocumentoDestinatario.Length = 14 AndAlso ValidaCNPJ(DocumentoDestinatario) Then
                                .infCte.dest.CNPJ = DocumentoDestinatario
                            End If
                        End If


                        Dim _dest As String = ""

                        If dtDestinatario.Rows.Count > 0 Then

                            If dtDestinatario.Rows(0).Item("IE").ToString.Trim <> "" Then
                                _dest = dtDestinatario.Rows(0).Item("IE").ToString.Trim
                            End If
                        End If


                        If _dest.Trim <> "" Then
                            .infCte.dest.IE = _dest.Trim()
                        End If

                        ' The same homologation swap to razaoSocial applies to the destinatário.
                        If .infCte.ide.tpAmb = TipoAmbiente.Homologacao Then

                            .infCte.dest.xNome = razaoSocial
                        Else
                            .infCte.dest.xNome = PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                        End If

                        If dtDestinatario.Rows(0).Item("Fone1").ToString.Trim <> "" Then
                            .infCte.dest.fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("Fone1").ToString.Trim(), 60), True, True), 14)
                        End If

                        .infCte.dest.enderDest = New enderDest
                        .infCte.dest.enderDest.xLgr = PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("End").ToString.Trim(), 60), True)
                        .infCte.dest.enderDest.nro = "SN"
                        .infCte.dest.enderDest.xBairro = PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("Bair").ToString.Trim(), 60), True)
                        .infCte.dest.enderDest.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("nCid").ToString.Trim(), 60), True))
                        .infCte.dest.enderDest.xMun = PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("Cid").ToString.Trim(), 60), True)
                        .infCte.dest.enderDest.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtDestinatario.Rows(0).Item("Cep").ToString.Trim(), 60), True, True))

                        .infCte.dest.enderDest.UF = CInt(meuCUF(dtDestinatario.Rows(0).Item("UF").ToString.Trim()))


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Destinatário do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'EXPEDITOR/TOMADOR
                    Try

                        ' The group is created only when the ide step found an expedidor row whose
                        ' CPF or CGC was non-empty after normalization.
                        If DocumentoExpedidor.Trim() <> "" Then
                            .infCte.exped = New Global.CTe.Classes.Informacoes.Expedidor.exped


                            If DocumentoExpedidor.Length = 11 AndAlso validaCPF(DocumentoExpedidor) Then
                                .infCte.exped.CPF = DocumentoExpedidor
                            Else
                                DocumentoExpedidor = PreparaStringNFe(dtExpeditor.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                If DocumentoExpedidor.Length = 14 AndAlso ValidaCNPJ(DocumentoExpedidor) Then
                                    .infCte.exped.CNPJ = DocumentoExpedidor
                                End If
                            End If

                            Dim _Expe As String = ""

                            If dtExpeditor.Rows.Count > 0 Then
                                If dtExpeditor.Rows(0).Item("IE").ToString.Trim <> "" Then
                                    _Expe = dtExpeditor.Rows(0).Item("IE").ToString.Trim
                                End If
                            End If

                            If _Expe.Trim <> "" Then
                                .infCte.exped.IE = _Expe.Trim
                            End If

                            ' The name follows the homologation rule; phone and address then
                            ' follow the remetente pattern.
                            If .infCte.ide.tpAmb = TipoAmbiente.Homologacao Then
                                .infCte.exped.xNome = razaoSocial
                            Else
                                .infCte.exped.xNome = PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                            End If


                            If dtExpeditor.Rows(0).Item("Fone1").ToString.Trim <> "" Then
                                .infCte.exped.fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("Fone1").ToString.Trim(), 60), True, True), 14)
                            End If


                            .infCte.exped.enderExped = New enderExped
                            .infCte.exped.enderExped.xLgr = PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("End").ToString.Trim, 60), True)
                            .infCte.exped.enderExped.nro = "SN"
                            .infCte.exped.enderExped.xBairro = PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("Bair").ToString.Trim, 60), True)
                            .infCte.exped.enderExped.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("nCid").ToString.Trim, 60), True))
                            .infCte.exped.enderExped.xMun = PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("Cid").ToString.Trim, 60), True)


                            .infCte.exped.enderExped.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtExpeditor.Rows(0).Item("Cep").ToString.Trim, 60), True, True))
                            .infCte.exped.enderExped.UF = CInt(meuCUF(dtExpeditor.Rows(0).Item("UF").ToString.Trim))
                        End If

                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Expeditor do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'RECEBEDOR/TOMADOR
                    Try

                        ' Same condition as for the expedidor: a recebedor row with a non-empty
                        ' normalized CPF or CGC.
                        If DocumentoRecebedor.Trim() <> "" Then
                            .infCte.receb = New Global.CTe.Classes.Informacoes.Recebedor.receb

                            If DocumentoRecebedor.Length = 11 AndAlso validaCPF(DocumentoRecebedor) Then
                                .infCte.receb.CPF = DocumentoRecebedor
                            Else
                                DocumentoRecebedor = PreparaStringNFe(dtRecebedor.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                If DocumentoRecebedor.Length = 14 AndAlso ValidaCNPJ(DocumentoRecebedor) Then
                                    .infCte.receb.CNPJ = DocumentoRecebedor
                                End If
                            End If


                            Dim _receb As String = ""

                            If dtRecebedor.Rows.Count > 0 Then

                                If dtRecebedor.Rows(0).Item("IE").ToString.Trim <> "" Then
                                    _receb = dtRecebedor.Rows(0).Item("IE").ToString.Trim
                                End If
                            End If


                            If _receb.Trim <> "" Then
                                .infCte.receb.IE = _receb.Trim
                            End If

                            ' The homologation rule and the address pattern are the same as for
                            ' the other parties.
                            If .infCte.ide.tpAmb = TipoAmbiente.Homologacao Then
                                .infCte.receb.xNome = razaoSocial
                            Else
                                .infCte.receb.xNome = PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("NClifor").ToString.Trim(), 60), True)
                            End If


                            If dtRecebedor.Rows(0).Item("Fone1").ToString.Trim <> "" Then
                                .infCte.receb.fone = ExtencaoSolar.Left(PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("Fone1").ToString.Trim(), 60), True, True), 14)
                            End If


                            .infCte.receb.enderReceb = New enderReceb
                            .infCte.receb.enderReceb.xLgr = PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("End").ToString.Trim, 60), True)
                            .infCte.receb.enderReceb.nro = "SN"
                            .infCte.receb.enderReceb.xBairro = PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("Bair").ToString.Trim, 60), True)
                            .infCte.receb.enderReceb.cMun = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("nCid").ToString.Trim, 60), True))
                            .infCte.receb.enderReceb.xMun = PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("Cid").ToString.Trim, 60), True)

                            .infCte.receb.enderReceb.CEP = CLng(PreparaStringNFe(ExtencaoSolar.Left(dtRecebedor.Rows(0).Item("Cep").ToString.Trim, 60), True, True))
                            .infCte.receb.enderReceb.UF = CInt(meuCUF(dtRecebedor.Rows(0).Item("UF").ToString.Trim))
                        End If


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Recebedor do CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    'VPREST
                    Try
                        ' The total and the receivable value both come from the same box, so vRec
                        ' always equals vTPrest.
                        .infCte.vPrest = New Global.CTe.Classes.Informacoes.Valores.vPrest
                        .infCte.vPrest.vTPrest = CDec(isNumero(txtvTPrest.Text.Trim))
                        .infCte.vPrest.vRec = CDec(isNumero(txtvTPrest.Text.Trim))
                    Catch ex As Exception
                        Throw New Exception("Problemas com dados do Valor da Prestação do Serviço do CT-e" & vbNewLine &
                        ex.Message)
                    End Try


                    'IMPP/IMPOSTO
                    Try
                        .infCte.imp = New Global.CTe.Classes.Informacoes.Impostos.imp
                        .infCte.imp.ICMS = New Global.CTe.Classes.Informacoes.Impostos.Tributacao.ICMS

                        ' Simples Nacional companies (OptantePeloSimplesNacional = 1) and any CST
                        ' above 90 take the ICMSSN group tagged ICMS90. This test runs before the
                        ' numeric CSTs, so a CST of 90 reaches the ICMS90 branch only for other
                        ' companies. Val reads the leading digits of the first five characters, so
                        ' "20 - ..." gives 20, and a CST that is not listed, such as 10, leaves
                        ' TipoICMS unset.
                        If OptantePeloSimplesNacional = 1 OrElse Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) > 90 Then
                            Dim simplesnacional = New ICMSSN
                            .infCte.imp.ICMS.TipoICMS = simplesnacional
                            simplesnacional.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS90

                        ElseIf Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 0 Then
                            ' CST 00 sends base, rate and value straight from the three text
                            ' boxes.
                            Dim cst00 = New ICMS00
                            .infCte.imp.ICMS.TipoICMS = cst00
                            cst00.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS00
                            cst00.vBC = CDec(isNumero(txtvBC.Text.Trim))
                            cst00.pICMS = CDec(isNumero(txtpICMS.Text.Trim))
                            cst00.vICMS = CDec(isNumero(txtvICMS.Text.Trim))

                        ElseIf Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 20 Then
                            Dim cst20 = New ICMS20
                            .infCte.imp.ICMS.TipoICMS = cst20
                            cst20.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS20
                            cst20.vBC = CDec(isNumero(txtvBC.Text.Trim))
                            'aqui gerar redução BC
                            Dim reduz As Double = (isNumero(txtvBC.Text.Trim) / isNumero(txtvTPrest.Text.Trim)) * 100
                            cst20.pRedBC = CDec(reduz)
                            cst20.pICMS = CDec(isNumero(txtpICMS.Text.Trim))
                            cst20.vICMS = CDec(isNumero(txtvICMS.Text.Trim))

                        ElseIf Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 40 _
                            OrElse Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 41 _
                            OrElse _
                            Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 51 Then
                            ' One ICMS45 object covers CST 40, 41 and 51. Inside it, Case Else can
                            ' only be 51, because the outer test lets just these three through.
                            Dim csts = New ICMS45
                            .infCte.imp.ICMS.TipoICMS = csts

                            Select Case Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5))
                                Case 40
                                    csts.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS40
                                Case 41
                                    csts.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS41
                                Case Else
                                    csts.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS51
                            End Select

                        ElseIf Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 60 Then
                            ' For CST 60, the base, rate and value boxes are written into the
                            ' retained ST fields.
                            Dim cst60 = New ICMS60

                            .infCte.imp.ICMS.TipoICMS = cst60
                            cst60.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS60
                            cst60.vBCSTRet = CDec(isNumero(txtvBC.Text.Trim))
                            Dim reduz As Double = (isNumero(txtvBC.Text.Trim) / isNumero(txtvTPrest.Text.Trim)) * 100
                            cst60.pICMSSTRet = CDec(isNumero(txtpICMS.Text.Trim))
                            cst60.vICMSSTRet = CDec(isNumero(txtvICMS.Text.Trim))

                        ElseIf Val(ExtencaoSolar.Left(txtCST.Text.Trim, 5)) = 90 Then
                            ' CST 90 sends base, rate and value from the boxes, with credit and
                            ' reduction fixed at 0.
                            Dim cst90 = New ICMS90

                            .infCte.imp.ICMS.TipoICMS = cst90
                            cst90.CST = Global.CTe.Classes.Informacoes.Tipos.CST.ICMS90
                            cst90.vBC = CDec(isNumero(txtvBC.Text.Trim))
                            cst90.pICMS = CDec(isNumero(txtpICMS.Text.Trim))
                            cst90.vICMS = CDec(isNumero(txtvICMS.Text.Trim))
                            cst90.vCred = 0
                            cst90.pRedBC = 0

                        End If


                    Catch ex As Exception
                        Throw New Exception("Problemas com dados das Informações Tributárias deste CT-e" &
                        vbNewLine & ex.Message)
                    End Try


                    'info CT-E norm
                    Try

                        ' Normal (0) and substitute (3) CT-e get the infCTeNorm group, 1 gets the
                        ' complement group and 2 the annulment group. Any other index builds none
                        ' of them.
                        Select Case cbotpCTe.SelectedIndex

                            Case 0, 3

                                .infCte.infCTeNorm = New infCTeNormal.infCTeNorm

                                'PREENCHER OS DADOS REFENTENTE A TAG infCargas e infQ se existir.

                                .infCte.infCTeNorm.infCarga = New infCTeNormal.infCarga
                                ' Cargo value from the text box and predominant product cut to 60
                                ' characters.
                                .infCte.infCTeNorm.infCarga.vCarga = CDec(isNumero(txtvCarga.Text.Trim))
                                .infCte.infCTeNorm.infCarga.proPred = ExtencaoSolar.Left(txtProdutoP.Text.Trim, 60)


                                .infCte.infCTeNorm.infCarga.infQ = New List(Of infCTeNormal.infCargas.infQ)

                                ' Reads quantity rows until the first row whose unit cell is
                                ' Nothing, such as the grid's empty new row. The first two
                                ' characters of the unit pick the enum: 00 gives M3, 01 and 03
                                ' give KG, 02 TON, 04 LTS, 05 MMBTU; any other code keeps the KG
                                ' default.
                                For r As Integer = 0 To gridInfQ.RowCount - 1
                                    If gridInfQ.Rows(r).Cells("cUnid").Value Is Nothing Then Exit For

                                    Dim Tcunid As Global.CTe.Classes.Informacoes.Tipos.cUnid = Global.CTe.Classes.Informacoes.Tipos.cUnid.KG

                                    Select Case ExtencaoSolar.Left(gridInfQ.Rows(r).Cells("cUnid").Value.ToString.Trim, 2)
                                        Case "00"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.M3
                                        Case "01"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.KG
                                        Case "02"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.TON
                                        Case "03"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.KG
                                        Case "04"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.LTS
                                        Case "05"
                                            Tcunid = Global.CTe.Classes.Informacoes.Tipos.cUnid.MMBTU
                                    End Select

                                    Dim mItem = New infCTeNormal.infCargas.infQ
                                    mItem.cUnid = Tcunid
                                    ' qCarga and tpMed are read with ToString, so a row that has a
                                    ' unit but a Nothing quantity or measure cell throws and fails
                                    ' the documents group.
                                    mItem.qCarga = CDec(isNumero(gridInfQ.Rows(r).Cells("qCarga").Value.ToString.Trim))
                                    mItem.tpMed = gridInfQ.Rows(r).Cells("tpMed").Value.ToString.Trim

                                    .infCte.infCTeNorm.infCarga.infQ.Add(mItem)

                                Next


                                'PREENCHE AS TAGS DE NFe INFNFe e Outros infOutros referentes ao RODOVIARIO - DOC
                                For i As Integer = 0 To dgDocumentos.RowCount - 1

                                    If dgDocumentos.Rows(i).Cells("TpDoc").Value Is Nothing Then Exit For
                                    Dim _doc As String = dgDocumentos.Rows(i).Cells("TpDoc").Value.ToString.Trim

                                    Select Case _doc
                                        Case "NF-e"
                                            'nNFe = "SubStituição" = NÃO TEM "MODELO"
                                            If Not dgDocumentos.Rows(i).Cells("modelo").Value.ToString.Trim = "Substituição" Then
                                                ' infDoc and each list are created on first use, so
                                                ' a grid without NF-e or Outros entries leaves
                                                ' infDoc Nothing.
                                                If .infCte.infCTeNorm.infDoc Is Nothing Then .infCte.infCTeNorm.infDoc = New infCTeNormal.infDoc

                                                If .infCte.infCTeNorm.infDoc.infNFe Is Nothing Then .infCte.infCTeNorm.infDoc.infNFe = New List(Of infCTeNormal.infDocumentos.infNFe) 'Gerar Infnfe
                                                Dim _nfe As New infCTeNormal.infDocumentos.infNFe()

                                                _nfe.chave = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim

                                                'fim dos dados que preenchem a infnfe
                                                .infCte.infCTeNorm.infDoc.infNFe.Add(_nfe)
                                            End If
                                        Case "Outros"
                                            If .infCte.infCTeNorm.infDoc Is Nothing Then .infCte.infCTeNorm.infDoc = New infCTeNormal.infDoc
                                            If .infCte.infCTeNorm.infDoc.infOutros Is Nothing Then .infCte.infCTeNorm.infDoc.infOutros = New List(Of infCTeNormal.infDocumentos.infOutros) 'Gerar Infoutros

                                            Dim _infout As New infCTeNormal.infDocumentos.infOutros()

                                            _infout.tpDoc = Global.CTe.Classes.Informacoes.Tipos.tpDoc.Outros
                                            _infout.descOutros = "DIVERSOS"
                                            'CHAVE
                                            _infout.nDoc = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim

                                            .infCte.infCTeNorm.infDoc.infOutros.Add(_infout)

                                    End Select

                                Next

                                ' Road modal container that carries only the RNTRC text.
                                .infCte.infCTeNorm.infModal = New Global.CTe.Classes.Informacoes.infCTeNormal.infModal
                                .infCte.infCTeNorm.infModal.versaoModal = Global.CTe.Classes.Informacoes.Tipos.versaoModal.Versao300

                                'RNTRC
                                Dim ModalRodoviario As New Global.CTe.Classes.Informacoes.infCTeNormal.infModals.rodo
                                ModalRodoviario.RNTRC = txtRNTRC.Text.Trim
                                .infCte.infCTeNorm.infModal.ContainerModal = ModalRodoviario

                                ' Second pass: a CT-e row marked Substituição sets the key of the
                                ' replaced CT-e. With several such rows, the last one wins.
                                For i As Integer = 0 To dgDocumentos.RowCount - 1

                                    If dgDocumentos.Rows(i).Cells("TpDoc").Value Is Nothing Then Exit For
                                    Dim _docMod As String = dgDocumentos.Rows(i).Cells("TpDoc").Value.ToString.Trim

                                    Select Case _docMod
                                        Case "CT-e"
                                            'GERAR tag "infCTeSub"
                                            'CHAVE DE ACESSO DO CTe que È SUBSTITUIDO

                                            'nNFe = "SubStituição" = NÃO TEM "MODELO"
                                            If dgDocumentos.Rows(i).Cells("modelo").Value.ToString.Trim = "Substituição" Then
                                                If .infCte.infCTeNorm.infCteSub Is Nothing Then .infCte.infCTeNorm.infCteSub = New Global.CTe.Classes.Informacoes.infCTeNormal.infCteSub

                                                .infCte.infCTeNorm.infCteSub.chCte = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim
                                            End If
                                        Case "NF-e"
                                            'GERAR Tag "infCteSub/tomaICMS/refNFe"

                                            'Cadastrar tag "infCteSub/tomaICMS  (SUB)" somente nota de substituição

                                            If cbotpCTe.SelectedIndex = 3 Then 'Se for uma Substituição
                                                If dgDocumentos.Rows(i).Cells("modelo").Value.ToString.Trim = "Substituição" Then
                                                    'Cadastrar caso só exista uma nota
                                                    .infCte.infCTeNorm.infCteSub.tomaICMS = New infCTeNormal.infCteSubs.tomaICMS

                                                    .infCte.infCTeNorm.infCteSub.tomaICMS.refNFe = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim

                                                End If
                                            End If

                                    End Select

                                Next

                                'tag docAnt
                                'itens: Documentos de transporte anteriores: 0-Não se aplica (Observação)
                                'info: Regras de Validação..., Versão: 3.00
                                'freq: 0-1

                                'the Value is:
                                '1-de Subcontratação
                                '2-de transportador redespachante
                                '3-de Transportador Redespachado Intermediário



                                'documentoDesseTomador
                                Dim DocumentoTomadorGrupoDocumentos As String = PreparaStringNFe(dtTomador.Rows(0).Item("CPF").ToString.Trim(), True, True)
                                If DocumentoTomadorGrupoDocumentos.Length = 11 AndAlso validaCPF(DocumentoTomadorGrupoDocumentos) Then
                                    DocumentoTomadorGrupoDocumentos = DocumentoTomadorGrupoDocumentos
                                Else
                                    DocumentoTomadorGrupoDocumentos = PreparaStringNFe(dtTomador.Rows(0).Item("CGC").ToString.Trim(), True, True)
                                    If DocumentoTomadorGrupoDocumentos.Length = 14 AndAlso ValidaCNPJ(DocumentoTomadorGrupoDocumentos) Then
                                        DocumentoTomadorGrupoDocumentos = DocumentoTomadorGrupoDocumentos
                                    End If
                                End If

                                ' Third pass: builds docAnt from CT-e rows whose modelo is
                                ' Subcontratado.
                                For i As Integer = 0 To dgDocumentos.RowCount - 1

                                    If dgDocumentos.Rows(i).Cells("TpDoc").Value Is Nothing Then Exit For
                                    Dim _docMod As String = dgDocumentos.Rows(i).Cells("TpDoc").Value.ToString.Trim

                                    Select Case _docMod
                                        Case "CT-e"
                                            'GERAR tag "infCTeSub"
                                            'CHAVE DE ACESSO DO CTe que É SUBSTITUIDO

                                            'nNFe = "SubStituição" = NÃO TEM "MODELO"
                                            If dgDocumentos.Rows(i).Cells("modelo").Value.ToString.Trim = "Subcontratado" Then
                                                If .infCte.infCTeNorm.docAnt Is Nothing Then .infCte.infCTeNorm.docAnt = New Global.CTe.Classes.Informacoes.infCTeNormal.docAnt

                                                ' Takes the 14 characters starting at position 7 of
                                                ' the access key. In the CT-e key layout these hold
                                                ' the issuer's CNPJ.
                                                Dim _cgc As String = Mid(dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim, 7, 14)

                                                ' Replaces the form-level _Pessoa, _Cliente,
                                                ' _Funcionario and _Fornecedor with new entities,
                                                ' sets only the client's Cgc to the extracted value,
                                                ' and runs the client relation lookup with them.
                                                Dim obterClientes As New ObterRelacaoClientesBo
                                                _Pessoa = New Key.Entidades.Pessoa
                                                _Cliente = New Key.Entidades.Cliente
                                                _Funcionario = New Key.Entidades.Funcionario
                                                _Fornecedor = New Key.Entidades.Fornecedor
                                                _Cliente.Cgc = _cgc.Trim
                                                obterClientes._Pessoa = _Pessoa
                                                obterClientes._Cliente = _Cliente
                                                obterClientes._Funcionario = _Funcionario
                                                obterClientes._Fornecedor = _Fornecedor
                                                Dim dtRelacao As DataTable = obterClientes.ObterRelacaoClientes("", Nothing, "")

                                                ' A tomador row is required. Without one, the row's
                                                ' key is reported as needing its issuing participant
                                                ' registered.
                                                If dtTomador.Rows.Count > 0 Then

                                                    ' contem tells whether empresaEmite already belongs
                                                    ' to this issuer. It checks CNPJ or CPF according to
                                                    ' the tomador document length and stays False while
                                                    ' empresaEmite is Nothing.
                                                    Dim contem As Boolean = False

                                                    If empresaEmite Is Nothing Then

                                                    Else
                                                        If DocumentoTomadorGrupoDocumentos.Length = 14 Then
                                                            If empresaEmite.CNPJ.Contains(_cgc) Then
                                                                contem = True
                                                            End If
                                                        Else
                                                            If empresaEmite.CPF.Contains(_cgc) Then
                                                                contem = True
                                                            End If
                                                        End If
                                                    End If

                                                    ' A new issuer starts a fresh emiDocAnt and also
                                                    ' gives docAnt a new, empty emiDocAnt list. The
                                                    ' issuer's IE, UF and name come from the tomador
                                                    ' row, and it gets its own empty idDocAnt list.
                                                    If Not contem Then
                                                        empresaEmite = New Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.emiDocAnt

                                                        .infCte.infCTeNorm.docAnt.emiDocAnt = New List(Of Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.emiDocAnt)

                                                        If DocumentoTomadorGrupoDocumentos.Length = 14 Then

                                                            empresaEmite.CNPJ = _cgc
                                                        Else
                                                            empresaEmite.CPF = _cgc
                                                        End If

                                                        empresaEmite.IE = PreparaStringNFe(dtTomador.Rows(0).Item("IE").ToString.Trim, True)
                                                        empresaEmite.UF = CInt(meuCUF(dtTomador.Rows(0).Item("UF").ToString.Trim()))
                                                        empresaEmite.xNome = ExtencaoSolar.Left(PreparaStringNFe(dtTomador.Rows(0).Item("NClifor").ToString.Trim(), True), 60)


                                                        empresaEmite.idDocAnt = New List(Of Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.idDocAnt)
                                                    End If

                                                    ' Each Subcontratado row adds one idDocAnt holding a
                                                    ' single element whose chCTe is the full key. Two
                                                    ' consecutive rows from the same issuer therefore
                                                    ' end up in one emiDocAnt with two idDocAnt entries.
                                                    Dim IdentdocAnt As New Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.idDocAnt
                                                    Dim idDeDocAntEle As New Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.idDocAntEle

                                                    IdentdocAnt.idDocAntEle = New List(Of Global.CTe.Classes.Informacoes.infCTeNormal.docAnteriores.idDocAntEle)
                                                    idDeDocAntEle.chCTe = dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim

                                                    IdentdocAnt.idDocAntEle.Add(idDeDocAntEle)

                                                    empresaEmite.idDocAnt.Add(IdentdocAnt)

                                                Else
                                                    Throw New Exception("Você precisa cadastrar o Participante Emissor do CT-e : " & dgDocumentos.Rows(i).Cells("documento").Value.ToString.Trim)
                                                End If

                                            End If

                                    End Select

                                Next

                                ' Only the issuer held in empresaEmite after the loop is added,
                                ' and only when it has collected at least one key.
                                If empresaEmite IsNot Nothing Then
                                    If empresaEmite.idDocAnt.Count > 0 Then
                                        .infCte.infCTeNorm.docAnt.emiDocAnt.Add(empresaEmite)
                                    End If
                                End If


                                'GERAR Tag "infCteSub/chCte"
                                'Cadastrar tag "infCteSub (SUB)" SÓ PARA Complementação Fiscal
                                '<infCteSub>
                                'Tag: chCte, Versão: 3.00

                            Case 1  'Complemento

                                ' A complement refers to the key in the first documents-grid row
                                ' only. The grid needs that row with a value, or the group fails.
                                .infCte.infCteComp = New infCteComp.infCteComp
                                .infCte.infCteComp.chCTe = dgDocumentos.Rows(0).Cells("documento").Value.ToString.Trim

                            Case 2  'Anulação

                                ' An annulment takes the key from the first grid row. It then asks
                                ' the user for the emission date of the annulled CT-e, prefilled
                                ' with today.
                                .infCte.infCteAnu = New infCteAnu.infCteAnu

                                .infCte.infCteAnu.chCte = dgDocumentos.Rows(0).Cells("documento").Value.ToString.Trim


                                Do

                                    frmModalGlobalImput = New Solar.Core.MetroImputBox("Emissão ", "do CT-e anulado.", "",
                                                                                    FormatDateTime(Date.Now, DateFormat.ShortDate))
                                    frmModalGlobalImput.ShowDialog()
                                    ' A non-empty answer is parsed with CDate, so unparseable text
                                    ' throws and fails the documents group; an empty answer leaves
                                    ' DataRetorno as it was. Because DataRetorno is already a
                                    ' Date, IsDate is True whenever parsing succeeded, so the loop
                                    ' ends after one prompt.
                                    If frmModalGlobalImput.Text.Trim <> "" Then

                                        DataRetorno = FormatDateTime(CDate(frmModalGlobalImput.Text.Trim), DateFormat.ShortDate)

                                        If IsDate(DataRetorno) = False Then
                                            Continue Do
                                        End If
                                    End If
                                    Exit Do
                                Loop

                                ' dEmi receives the date part kept from the answer.
                                .infCte.infCteAnu.dEmi = DataRetorno

                        End Select

                    Catch ex As Exception
                        Throw New Exception("Problemas com dados referentes aos documentos Vinculados ao CT-e" & vbNewLine &
                        ex.Message)
                    End Try

                    ' Publishes the completed object; everything after the With block works on
                    ' _Cte.
                    _Cte = novoCte

                End With


                ' Criar class influenciador para o XML

                Try
                    ' Serializes infCte to an XML string here, so a serialization problem is
                    ' reported with its own message before the fiscal component is set up.
                    Dim infCte As New Global.CTe.Classes.Informacoes.infCte
                    infCte = _Cte.infCte

                    Dim _Xml As String = FuncoesXml.ClasseParaXmlString(Of Global.CTe.Classes.Informacoes.infCte)(infCte)
                Catch ex As Exception
                    Throw New Exception("Não conseguimos Serializar" & vbNewLine &
                        ex.Message)
                End Try

                ' Fresh fiscal component for this pass. dt_uninfeEmpresaSelecionada is set through
                ' the class name, so it is shared by all instances. The remaining settings are
                ' copied from this form before XMLCTe is called.
                _FiscalCte = New Solar.Fiscal.GerarXMLCTe(executavelUninfe)
                Solar.Fiscal.GerarXMLCTe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                _FiscalCte.dtConfigGeral = dtConfigGeral
                _FiscalCte._pathApp = _pathApp
                _FiscalCte.executavelUninfe = executavelUninfe
                _FiscalCte.permissaoUsuario = permissaoUsuario
                _FiscalCte.usuario = usuario
                _FiscalCte.DadosEmpresaLogada = DadosEmpresaLogada

                _FiscalCte.LinhaConexao = LinhaConexao

                ' Zeus is the default and stays when optZeus is checked; otherwise Uninfe is used.
                Dim quemUsar As UsarQuem = UsarQuem.Zeus

                If optZeus.Checked = True Then
                    quemUsar = UsarQuem.Zeus
                Else
                    quemUsar = UsarQuem.Uninfe
                End If

                ' Hands over the document with the delete flag, the number and series (same digit
                ' extraction as in ide), the chosen engine and the synchronous flag. A result of
                ' True means processing succeeded.
                _lStrErro = _FiscalCte.XMLCTe(_Cte, chkDeletar.Checked,
                                              CInt(PegaNUmerodeumaString(txtDoc.Text.Trim)),
                                              CInt(PegaNUmerodeumaString(txtSerie.Text.Trim)),
                                              quemUsar, chkSinc.Checked)


                If _lStrErro = False Then

                    ' When the component reports cStat 204, a message says the CT-e was authorized
                    ' in another process. The key is copied to the clipboard, the CT-e portal's
                    ' full query page opens in the browser, and btnNovo is disabled.
                    If _FiscalCte.cStat = "204" Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção a esta mensagem.", "O CT-e : " & txtDoc.Text.Trim & vbNewLine &
                            "Foi autorizado em outro processo." & vbNewLine &
                            "Por este motivo iremos esperar que siga o passo a passo desta mensagem para evitar problemas no restante do processo." & vbNewLine &
                            "A Chave do CT-e do  documento : " & txtDoc.Text.Trim & ", foi copiada para memória do  sistema para que VOCÊ então acesse o portal do CT-e cole a chave na  consulta completa e então BAIXE o documento do sefaz para que o mesmo  seja importado para o sistema pelo botão de importar XML que está presente  nesta tela. " & vbNewLine &
                            "Lembre-se que este procedimento NÃO é OPCIONAL,  você precisa fazer para garantir que todos os documentos registrados no sefaz  estejam também registrados em seu sistema." & vbNewLine &
                            "Ah !!! abriremos a  janela de consulta CT-e completa do sefaz pra você, resta só você COLAR a chave  lá e informar que não é um ROBO e consultar, após isso clicar em fazer download  do XML e depois importar ele para o SISTEMA." & vbNewLine &
                            _FiscalCte.cStat & "-" & _FiscalCte.xMotivo, 2)
                        frmModalGlobal.ShowDialog()
                        Dim url = _FiscalCte.chave.Trim
                        Clipboard.SetText(url)
                        System.Diagnostics.Process.Start("https://www.cte.fazenda.gov.br/portal/consultaRecaptcha.aspx?tipoConsulta=completa&tipoConteudo=mCK/KoCqru0=")
                        btnNovo.Enabled = False
                    End If

                    ' Every failed result ends here and sends erroRetorno to the catch. That catch
                    ' sets btnNovo.Enabled back to True, including after a 204.
                    Throw New Exception(_FiscalCte.erroRetorno)
                Else
                    ' A successful result whose message contains resalva is still shown to the
                    ' user.
                    If _FiscalCte.erroRetorno.ToString.Trim.Contains("resalva") Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção a esta mensagem.", _FiscalCte.erroRetorno.ToString, 5)
                        frmModalGlobal.ShowDialog()
                    End If

                End If

            Catch ex As Exception
                ' Re-enables btnNovo and closes the wait window before any dialog appears.
                btnNovo.Enabled = True
                Wait.BLL.Wait.Close()

                ' tamanhoErro is the length of the normalized message with CRLF pairs removed,
                ' kept as text and read back with Val. Messages under 5 characters, exactly 200
                ' characters long, or containing validation-error text show the component's
                ' cStat-xMotivo instead. An empty message gives length 0 and takes this path.
                Dim tamanhoErro As String = PreparaStringNFe(ex.Message.Trim.ToString, True).Replace(ChrW(13) & ChrW(10), "").Length

                If Val(tamanhoErro) < 5 OrElse Val(tamanhoErro) = 200 OrElse ex.Message.ToString.ToUpper.Contains("ERROS DA VALIDAÇÃO") Then

                    Dim _erroShow As String = _FiscalCte.cStat & "-" & _FiscalCte.xMotivo

                    ' When the component has no status, both parts are empty and the pair reduces
                    ' to "-", so the exception text is shown instead.
                    If _erroShow.Trim = "-" Then
                        _erroShow = ex.Message.Trim
                    End If

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", _erroShow, 2)
                    frmModalGlobal.ShowDialog()
                Else

                    ' Messages naming TCODIB, CMUNINI or CMUNFI, checked in upper case, trigger a
                    ' retry. Start and end of service are switched to remetente and destinatário
                    ' through their click handlers and Checked flags, and Continue Do rebuilds the
                    ' document after the Finally runs.
                    If ex.Message.ToString.ToUpper.Contains("TCODIB") OrElse
                        ex.Message.ToString.ToUpper.Contains("TCODIB") OrElse
                        ex.Message.ToString.ToUpper.Contains("TCODIB") OrElse
                        ex.Message.ToString.ToUpper.Contains("CMUNINI") OrElse
                        ex.Message.ToString.ToUpper.Contains("CMUNFI") Then
                        Call optIPRemetente_Click(Nothing, Nothing)
                        optIPRemetente.Checked = True
                        Call optTPDestinatario_Click(Nothing, Nothing)
                        optTPDestinatario.Checked = True
                        Continue Do
                    End If

                    ' Any other error text is shown as is.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                End If

            Finally
                ' Runs on every exit from the Try, including Continue Do.
                Wait.BLL.Wait.Close()
                GC.Collect()
            End Try
            ' Normal end after a single pass.
            Exit Do
        Loop

        Return _lStrErro
    End Function

End Class
