' Builds a road-mode MDF-e from the form's fields, grids and loaded data tables, signs it and
' passes it to Solar.Fiscal.GerarXMLMDFe for XML generation and sending, through either the Zeus
' or the Uninfe path. The data flows from the company record (DadosEmpresaLogada), the loading and
' unloading grids, the driver, owner and insurer tables and the text boxes into the shared _MDFe
' object. It then goes to the _FiscalMDFe instance, which receives the same connection, user and
' configuration state the form holds. Any exception is shown in a dialog and makes the function
' return False. When the service answers with cStat "611", the user can close the MDF-e named in
' the error text, and generation then runs again from the start.
Imports MDFe.Classes
Imports System.Xml
Imports MDFe.Utils
Imports MDFe.Utils.Flags
Imports MDFe.Utils.Configuracoes
Imports MDFe.Utils.FuncoesXml
Imports Solar.Core
Imports DFe.Classes.Entidades
Imports Microsoft.VisualBasic.FileIO
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Fiscal
Imports Solar.Fiscal.FuncoesNotaFiscal
Imports MDFe.Classes.Flags
Imports MDFe.Classes.Informacoes.Identificacao.Tipos
Imports MDFe.Classes.Informacoes
Imports DFe.Utils
Imports VIew.Cadastros
Imports Vendas.Entidades
Imports MDFe.Classes.Extencoes
Imports MDFe.Utils.Extensions

Partial Public Class frmMDFe
    Inherits System.Windows.Forms.Form


#Region "Metodos"


    ''' <summary>
    ''' The Do loop normally runs once, because both the success path and the Catch leave it with
    ''' Exit Do. Only the Continue Do after a successful closure in the "611" branch makes it run
    ''' again, and that pass rebuilds everything from scratch.
    ''' </summary>
    Public Function GerarXMLMDFe() As Boolean
        Dim retorno As Boolean = False
        Do
            Try
                ' Sets the layout version on the global MDFe configuration before any object is
                ' built, so serialization and signing in Assina use version 3.00.
                MDFeConfiguracao.VersaoWebService.VersaoLayout = VersaoServico.Versao300
                ' A new object is created on every pass of the loop, so a retry after a closure
                ' never carries over lists or fields from the failed attempt.
                _MDFe = New Global.MDFe.Classes.Informacoes.MDFe
                _MDFe.InfMDFe.Versao = VersaoServico.Versao300
                Wait.BLL.Wait.Show("Aguarde!!!" & vbCrLf & "Gerando arquivo XML para Validação...")

                ' This instance is replaced at the sending step further down, after the document
                ' is signed; the instance used for sending is the later one.
                _FiscalMDFe = New Solar.Fiscal.GerarXMLMDFe(executavelUninfe)

                Dim meuEstado As New DFe.Classes.Entidades.Estado
                meuEstado = meuCUF(DadosEmpresaLogada.UF)

                'IDE
                _MDFe.InfMDFe.Ide.CUF = meuEstado
                ' The environment code comes from the first row of the selected company's
                ' configuration table, so that table must have at least one row or the Catch
                ' reports the error.
                _MDFe.InfMDFe.Ide.TpAmb = dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo").ToString
                ' Index 0 of cbotpEmit means service provider. The same index later decides
                ' whether a default insurance block is added and whether the predominant-product
                ' group is mandatory.
                _MDFe.InfMDFe.Ide.TpEmit = If(cbotpEmit.SelectedIndex = 0, MDFeTipoEmitente.PrestadorServico, MDFeTipoEmitente.Outros)
                _MDFe.InfMDFe.Ide.Mod = ModeloDocumento.MDFe
                _MDFe.InfMDFe.Ide.Serie = CInt(txtSerie.Text.Trim)

                _MDFe.InfMDFe.Ide.NMDF = txtDoc.Text.Trim()
                ' CInt throws on a blank or non-numeric document number, and the Catch turns that
                ' into the error dialog.
                _MDFe.InfMDFe.Ide.CMDF = CInt(txtDoc.Text.Trim)
                _MDFe.InfMDFe.Ide.Modal = MDFeModal.Rodoviario
                _MDFe.InfMDFe.Ide.DhEmi = DateTime.Now
                Dim tpemis As Integer
                ' The configuration value is read as text and converted implicitly. Only 1 gives
                ' Normal; any other number, such as 2 or 9, selects ContingenciaOffLine.
                tpemis = dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString
                Dim oMDfeTipoEmissao As New MDFeTipoEmissao
                Select Case tpemis
                    Case 1
                        oMDfeTipoEmissao = MDFeTipoEmissao.Normal
                    Case Else
                        oMDfeTipoEmissao = MDFeTipoEmissao.ContingenciaOffLine
                End Select
                _MDFe.InfMDFe.Ide.TpEmis = oMDfeTipoEmissao
                _MDFe.InfMDFe.Ide.ProcEmi = MDFeIdentificacaoProcessoEmissao.AplicativoContribuinte
                _MDFe.InfMDFe.Ide.VerProc = "3.0.0.0"

                ' The start UF comes from the first row of the loading grid, so at least one
                ' loading row with a UF is a precondition.
                _MDFe.InfMDFe.Ide.UFIni = meuCUF(gridMCarrega.Rows(0).Cells("UFI").Value.ToString)


                'No MDFe mais de um estado de  Descarregamento que pode está na lista:
                Dim quantidadeEstadosDescarga As Integer = 0
                ' Counting stops at the first row whose UFD cell is empty, which works as the
                ' end-of-list marker, such as the grid's new-row placeholder. PERCURSO rows are
                ' counted too, so the final UF is the one on the last filled row of any kind.
                For i As Integer = 0 To gridMDescarrega.RowCount - 1
                    If gridMDescarrega.Rows(i).Cells("UFD").Value Is Nothing Then Exit For
                    quantidadeEstadosDescarga += 1
                Next
                ' If the first row is already empty the count is 0, the lookup uses index -1 and
                ' throws, and the Catch reports it.
                _MDFe.InfMDFe.Ide.UFFim = meuCUF(gridMDescarrega.Rows(quantidadeEstadosDescarga - 1).Cells("UFD").Value.ToString)


                Dim ufInser As String = ""
                ' Each loading row up to the first empty UFI cell becomes one InfMunCarrega entry.
                ' Its municipality code passes through PreparaStringNFe with False, and
                ' XMunCarrega is filled from the UFI cell.
                For i As Integer = 0 To gridMCarrega.RowCount - 1
                    If gridMCarrega.Rows(i).Cells("UFI").Value Is Nothing Then
                        Exit For
                    End If
                    If ufInser.Trim = "" Then
                        ufInser = gridMCarrega.Rows(i).Cells("UFI").Value.ToString
                    End If
                    _MDFe.InfMDFe.Ide.InfMunCarrega.Add(New Global.MDFe.Classes.Informacoes.MDFeInfMunCarrega With {
                      .CMunCarrega = PreparaStringNFe(gridMCarrega.Rows(i).Cells("cMunCarrega").Value.ToString, False),
                      .XMunCarrega = gridMCarrega.Rows(i).Cells("UFI").Value.ToString
                      })
                Next

                ' Rows whose municipality code is the literal "PERCURSO" are route states, not
                ' unloading places. They become InfPercurso entries here, and the document loop
                ' below skips them.
                For i As Integer = 0 To gridMDescarrega.RowCount - 1
                    If gridMDescarrega.Rows(i).Cells("UFD").Value Is Nothing Then Exit For
                    Dim ufInserir As String

                    ufInserir = gridMDescarrega.Rows(i).Cells("UFD").Value.ToString
                    If gridMDescarrega.Rows(i).Cells("cMunDesCarrega").Value.ToString.Trim = "PERCURSO" Then
                        _MDFe.InfMDFe.Ide.InfPercurso.Add(New Global.MDFe.Classes.Informacoes.MDFeInfPercurso With {.UFPer = meuCUF(ufInserir.ToString)})
                    End If
                Next


                ' The first 14 characters of the company's registration number are cleaned. A
                ' result of exactly 14 characters is sent as CNPJ and anything else as CPF; for
                ' example, 11 digits go to CPF.
                If PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.CGC.Trim, 14), False).Length = 14 Then
                    _MDFe.InfMDFe.Emit.CNPJ = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.CGC.Trim, 14), False)
                Else
                    _MDFe.InfMDFe.Emit.CPF = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.CGC.Trim, 14), False)
                End If

                _MDFe.InfMDFe.Emit.IE = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.IE.Trim, 14), False)
                _MDFe.InfMDFe.Emit.XNome = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.NEmpr.Trim, 60), False)
                ' When the trade name is blank after cleaning, the legal name is used instead, so
                ' XFant is never left empty.
                If PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Fant.Trim, 60), False) <> "" Then
                    _MDFe.InfMDFe.Emit.XFant = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Fant.Trim, 60), False)
                Else
                    _MDFe.InfMDFe.Emit.XFant = _MDFe.InfMDFe.Emit.XNome
                End If

                _MDFe.InfMDFe.Emit.EnderEmit.XLgr = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.End.Trim, 60), False)
                _MDFe.InfMDFe.Emit.EnderEmit.Nro = "SN" 'pode ficar estático o valor SN, ou sem numero. Para não complicar devido ao número de clientes que realmente não tem
                _MDFe.InfMDFe.Emit.EnderEmit.XCpl = "ND" 'pode ficar estático o valor ND ou não deixar. Para não complicar devido ao número de clientes que realmente não tem

                _MDFe.InfMDFe.Emit.EnderEmit.XBairro = PreparaStringNFe(ExtencaoSolar.Left(DadosEmpresaLogada.Bair.Trim, 60), False)
                ' The address fields are cut to the lengths the layout expects: 7 for the
                ' municipality code and 60 for the names.
                _MDFe.InfMDFe.Emit.EnderEmit.CMun = ExtencaoSolar.Left(DadosEmpresaLogada.CCid.Trim, 7)
                _MDFe.InfMDFe.Emit.EnderEmit.XMun = ExtencaoSolar.Left(DadosEmpresaLogada.Cid.Trim, 60)
                ' PegaNUmerodeumaString is applied before the 8-character cut, so a stored CEP
                ' containing a separator is reduced to its digits before cutting.
                _MDFe.InfMDFe.Emit.EnderEmit.CEP = ExtencaoSolar.Left(PegaNUmerodeumaString(DadosEmpresaLogada.Cep.Trim), 8)
                _MDFe.InfMDFe.Emit.EnderEmit.UF = meuCUF(ExtencaoSolar.Left(DadosEmpresaLogada.UF.Trim, 2))
                _MDFe.InfMDFe.Emit.EnderEmit.Fone = PreparaStringNFe(ExtencaoSolar.Left(PegaNUmerodeumaString(DadosEmpresaLogada.Fone.Trim), 12), False)

                If ValidaEmail2(DadosEmpresaLogada.email.Trim) Then
                End If

                'infModal
                ArquivoVersaoP = PegarPastadeumArquivo_PATH(executavelUninfe) + ArquivoVersoesServicosUninfe
                Dim Versao As New Versoes

                Dim db As Versoes = CarregarDeArquivoXml(Versao, ArquivoVersaoP)

                Dim Versao_choice As MDFeVersaoModal
                If db.VersaoP7 = "3.00" Then
                    Versao_choice = MDFeVersaoModal.Versao100
                Else
                    Versao_choice = MDFeVersaoModal.Versao300
                End If

                ' VersaoModal is fixed at Versao300 no matter what the versions file contains.
                _MDFe.InfMDFe.InfModal.VersaoModal = MDFeVersaoModal.Versao300
                'rodoviario

                If txtRNTRC.Text.Trim <> "" OrElse txtRNTRC_Prop.Text.Trim <> "" Then
                    Dim _rodo As New MDFeRodo

                    'rodo
                    _rodo.infANTT = New MDFeInfANTT
                    ' A string comparison with "" using > is true for any non-empty text.
                    If txtRNTRC.Text.Trim > "" Then
                        _rodo.infANTT.RNTRC = txtRNTRC.Text.Trim
                    End If
                    ' Each contractor entry is classed by length: 14 characters are checked as a
                    ' CNPJ and any other length as a CPF. Entries that fail validation are skipped
                    ' silently. The list is created lazily, so infContratante stays Nothing when
                    ' no entry is valid.
                    If txtCpf_CnpjCS.Items.Count > 0 Then
                        Dim cpfCnpj_ContratanteServico As String
                        For Each item As Object In txtCpf_CnpjCS.Items
                            cpfCnpj_ContratanteServico = CStr(item)
                            If cpfCnpj_ContratanteServico.Trim <> "" Then
                                If cpfCnpj_ContratanteServico.Trim.Length = 14 Then
                                    If ValidaCNPJ(cpfCnpj_ContratanteServico.Trim) Then
                                        If _rodo.infANTT.infContratante Is Nothing Then _rodo.infANTT.infContratante = New List(Of infContratante)
                                        _rodo.infANTT.infContratante.Add(New infContratante With {.CNPJ = cpfCnpj_ContratanteServico.Trim})
                                    End If
                                Else
                                    If validaCPF(cpfCnpj_ContratanteServico.Trim) Then
                                        If _rodo.infANTT.infContratante Is Nothing Then _rodo.infANTT.infContratante = New List(Of infContratante)
                                        _rodo.infANTT.infContratante.Add(New infContratante With {.CPF = cpfCnpj_ContratanteServico.Trim})
                                    End If
                                End If
                            End If
                        Next
                    End If


                    ' VeicTracao exists only when a plate was typed. The driver and vehicle-type
                    ' steps below write into VeicTracao, so with no plate they reach a Nothing
                    ' object and the Catch reports the error.
                    If txtplaca.Text.Trim <> "" Then
                        _rodo.VeicTracao = New MDFeVeicTracao
                        _rodo.VeicTracao.Placa = PreparaStringNFe(txtplaca.Text.Trim, False)
                        If txtRENAVAM.Text.Trim <> "" Then
                            _rodo.VeicTracao.RENAVAM = PreparaStringNFe(txtRENAVAM.Text.Trim, False)
                        End If
                        If cboUFPlaca.Text.Trim <> "" Then
                            _rodo.VeicTracao.UF = meuCUF(cboUFPlaca.Text.Trim)
                        End If
                        ' Non-numeric capacity or tare gives 0. CInt rounds decimal input to the
                        ' nearest integer, with halves going to the even number, so "12,5" under a
                        ' comma-decimal culture becomes 12.
                        _rodo.VeicTracao.Tara = If(IsNumeric(txttara.Text.Trim), CInt(txttara.Text.Trim), 0)
                        _rodo.VeicTracao.CapM3 = If(IsNumeric(txtcapM3.Text.Trim), CInt(txtcapM3.Text.Trim), 0)
                        _rodo.VeicTracao.CapKG = If(IsNumeric(txtcapKG.Text.Trim), CInt(txtcapKG.Text.Trim), 0)

                    End If
                    ' Only the first driver row is used. An invalid CPF stops the whole generation
                    ' with a message, so the document is never sent with that driver.
                    If dtMotorista.Rows.Count > 0 Then
                        If Not validaCPF(dtMotorista.Rows(0).Item("CPF").ToString.Trim) Then
                            Throw New Exception("O Cadastro do Motorista está com o CPF informado inválido." & vbCrLf & "Corrija antes de prosseguir.")
                        End If

                        _rodo.VeicTracao.Condutor = New List(Of MDFeCondutor)
                        Dim _condutor As New MDFeCondutor
                        _condutor.CPF = dtMotorista.Rows(0).Item("CPF").ToString.Trim
                        _condutor.XNome = PreparaStringNFe(ExtencaoSolar.Left(dtMotorista.Rows(0).Item("NClifor").ToString.Trim, 60).ToString, False)
                        _rodo.VeicTracao.Condutor.Add(_condutor)
                    End If
                    If txtplaca.Text.Trim <> "" Then
                        ' Only the first two characters of the combo text are kept, so each combo
                        ' item has to begin with its two-character code.
                        _rodo.VeicTracao.TpRod = ExtencaoSolar.Left(cbotpRodado.Text.Trim, 2)
                        _rodo.VeicTracao.TpCar = ExtencaoSolar.Left(cboTpCarroceria.Text.Trim, 2)
                    End If

                    ' An empty owner table leaves Prop unset. Otherwise a filled CPF column marks
                    ' the owner as a person, whose CPF is reduced to digits, and a blank CPF
                    ' column sends the CGC digits as CNPJ. In both cases a blank IE is sent as an
                    ' empty string.
                    If dtproprietario.Rows.Count = 0 Then
                    Else
                        If dtproprietario.Rows(0).Item("CPF").ToString.Trim <> "" Then
                            Dim _propCPF As New MDFeProp

                            _propCPF.CPF = PegaNUmerodeumaString(dtproprietario.Rows(0).Item("CPF").ToString.Trim)
                            _propCPF.XNome = PreparaStringNFe(ExtencaoSolar.Left(dtproprietario.Rows(0).Item("NClifor").ToString, 60), False)
                            If dtproprietario.Rows(0).Item("IE").ToString.Trim <> "" Then
                                _propCPF.IE = dtproprietario.Rows(0).Item("IE").ToString.Trim
                            Else
                                _propCPF.IE = ""
                            End If
                            _propCPF.RNTRC = PreparaStringNFe(txtRNTRC_Prop.Text.Trim, True)
                            _propCPF.UF = meuCUF(dtproprietario.Rows(0).Item("UF").ToString.Trim)
                            _rodo.VeicTracao.Prop = _propCPF
                        Else
                            Dim _propCNPJ As New MDFeProp
                            _propCNPJ.CNPJ = PegaNUmerodeumaString(dtproprietario.Rows(0).Item("CGC").ToString.Trim)
                            _propCNPJ.XNome = PreparaStringNFe(ExtencaoSolar.Left(dtproprietario.Rows(0).Item("NClifor").ToString, 60), False)
                            If dtproprietario.Rows(0).Item("IE").ToString.Trim <> "" Then
                                _propCNPJ.IE = dtproprietario.Rows(0).Item("IE").ToString.Trim
                            Else
                                _propCNPJ.IE = ""
                            End If
                            _propCNPJ.UF = meuCUF(dtproprietario.Rows(0).Item("UF").ToString.Trim)
                            _propCNPJ.RNTRC = PreparaStringNFe(txtRNTRC_Prop.Text.Trim, True)
                            _rodo.VeicTracao.Prop = _propCNPJ
                        End If
                    End If


                    _MDFe.InfMDFe.InfModal.Modal = _rodo
                Else
                    'rodo
                    Dim _rodo As New MDFeRodo

                    _rodo.VeicTracao = New MDFeVeicTracao
                    _rodo.VeicTracao.Placa = PreparaStringNFe(txtplaca.Text.Trim, False)
                    If txtRENAVAM.Text.Trim <> "" Then
                        _rodo.VeicTracao.RENAVAM = PreparaStringNFe(txtRENAVAM.Text.Trim, False)
                    End If
                    If cboUFPlaca.Text.Trim <> "" Then
                        _rodo.VeicTracao.UF = meuCUF(cboUFPlaca.Text.Trim)
                    End If
                    _rodo.VeicTracao.Tara = If(IsNumeric(txttara.Text.Trim), CInt(txttara.Text.Trim), 0)
                    _rodo.VeicTracao.CapM3 = If(IsNumeric(txtcapM3.Text.Trim), CInt(txtcapM3.Text.Trim), 0)
                    _rodo.VeicTracao.CapKG = If(IsNumeric(txtcapKG.Text.Trim), CInt(txtcapKG.Text.Trim), 0)

                    _rodo.VeicTracao.Condutor = New List(Of MDFeCondutor)
                    Dim _condutor As New MDFeCondutor
                    ' In this branch dtMotorista must have at least one row. Row 0 is read without
                    ' a count check, so an empty table throws and ends in the Catch.
                    If Not validaCPF(dtMotorista.Rows(0).Item("CPF").ToString.Trim) Then
                        Throw New Exception("O Cadastro do Motorista está com o CPF informado inválido." & vbCrLf & "Corrija antes de prosseguir.")
                    End If
                    _condutor.CPF = dtMotorista.Rows(0).Item("CPF").ToString.Trim
                    _condutor.XNome = PreparaStringNFe(ExtencaoSolar.Left(dtMotorista.Rows(0).Item("NClifor").ToString.Trim, 60).ToString, False)
                    _rodo.VeicTracao.Condutor.Add(_condutor)


                    _rodo.VeicTracao.TpRod = ExtencaoSolar.Left(cbotpRodado.Text.Trim, 2)
                    _rodo.VeicTracao.TpCar = ExtencaoSolar.Left(cboTpCarroceria.Text.Trim, 2)
                    _MDFe.InfMDFe.InfModal.Modal = _rodo
                End If
                'ide
                Try
                    ' TpTransp is set only when the owner row has a CPF or a CGC. Indexes 1, 2 and
                    ' 3 map to TAC, ETC and CTC, and any other index leaves the enum at its
                    ' default value. Any exception here, such as an empty owner table, is
                    ' swallowed, and the document is built without TpTransp.
                    If dtproprietario.Rows(0).Item("CPF").ToString.Trim <> "" OrElse dtproprietario.Rows(0).Item("CGC").ToString.Trim <> "" Then
                        Dim tipoTransporte As MDFeTpTransp
                        Select Case cbotpProp.SelectedIndex
                            Case 1
                                tipoTransporte = MDFeTpTransp.TAC
                            Case 2
                                tipoTransporte = MDFeTpTransp.ETC
                            Case 3
                                tipoTransporte = MDFeTpTransp.CTC
                        End Select
                        _MDFe.InfMDFe.Ide.TpTransp = tipoTransporte
                    End If
                Catch ex As Exception
                End Try

                'doc

                Dim qCTes As Integer = 0
                Dim qNFes As Integer = 0
                ' These two lists are created once, outside the loop, and each row appends to
                ' them, so every InfMunDescarga built in the loop refers to the same growing
                ' lists.
                Dim _mdfeInfCTe As New List(Of MDFeInfCTe)
                Dim _mdfeInfNFe As New List(Of MDFeInfNFe)
                Dim _infMunDesc As MDFeInfMunDescarga
                _MDFe.InfMDFe.InfDoc.InfMunDescarga = New List(Of MDFeInfMunDescarga)
                ' The loop stops at the first empty UFD cell and skips PERCURSO rows, the same
                ' rules as the UFFim and route loops above.
                For i As Integer = 0 To gridMDescarrega.RowCount - 1
                    If gridMDescarrega.Rows(i).Cells("UFD").Value Is Nothing Then Exit For
                    If gridMDescarrega.Rows(i).Cells("cMunDesCarrega").Value.ToString = "PERCURSO" Then Continue For
                    _infMunDesc = New MDFeInfMunDescarga
                    _infMunDesc.CMunDescarga = gridMDescarrega.Rows(i).Cells("cMunDesCarrega").Value.ToString.Trim
                    _infMunDesc.XMunDescarga = gridMDescarrega.Rows(i).Cells("xMunDesCarrega").Value.ToString.Trim
                    If gridMDescarrega.Rows(i).Cells("chaveDoc").Value.ToString.Trim <> "" Then
                        Dim modelo As String = gridMDescarrega.Rows(i).Cells("chaveDoc").Value.ToString.Trim
                        ' Characters 20 and 21 of the access key hold the document model. A key
                        ' shorter than 22 characters makes Substring throw, and the Catch reports
                        ' it.
                        modelo = modelo.Substring(20, 2)
                        ' Model "57" goes to the CT-e list and any other model goes to the NF-e
                        ' list. For example, a row with a model-55 key adds one NF-e and raises
                        ' qNFes to 1.
                        If modelo.Trim = "57" Then
                            Dim _mdfeInfCT As New MDFeInfCTe
                            _mdfeInfCT.ChCTe = gridMDescarrega.Rows(i).Cells("chaveDoc").Value.ToString.Trim
                            _mdfeInfCTe.Add(_mdfeInfCT)
                            _infMunDesc.InfCTe = _mdfeInfCTe
                            qCTes += 1
                        Else
                            Dim _mdfeInfNF As New MDFeInfNFe
                            _mdfeInfNF.ChNFe = gridMDescarrega.Rows(i).Cells("chaveDoc").Value.ToString.Trim
                            _mdfeInfNFe.Add(_mdfeInfNF)
                            _infMunDesc.InfNFe = _mdfeInfNFe
                            qNFes += 1
                        End If

                    End If
                Next
                ' The InfMunDescarga added here is the one built for the last unloading row
                ' processed in the loop.
                _MDFe.InfMDFe.InfDoc.InfMunDescarga.Add(_infMunDesc)
                ' seg
                _MDFe.InfMDFe.Seg = New List(Of MDFeSeg)

                ' With an insurance responsible selected, the responsible document is reduced to
                ' digits. 14 digits go to CNPJ and any other length to CPF. RespSeg is 1 for combo
                ' index 1 and 2 for every other index.
                If cborespSeg.Text <> "" Then
                    Dim _mdfeSeg As New MDFeSeg
                    Dim _mdfeinfResp As New MDFeInfResp
                    Dim cpfCnpj_resp As String
                    cpfCnpj_resp = PreparaStringNFe(PegaNUmerodeumaString(txtCNPJ_CPF_Seguro.Text.Trim), True, True)
                    If cpfCnpj_resp.Length = 14 Then
                        _mdfeinfResp.CNPJ = cpfCnpj_resp.Trim
                    Else
                        _mdfeinfResp.CPF = cpfCnpj_resp.Trim
                    End If

                    _mdfeinfResp.RespSeg = If(cborespSeg.SelectedIndex = 1, 1, 2)

                    _mdfeSeg.InfResp = _mdfeinfResp
                    ' When there is no insurer row, the insurer CNPJ box is blank or the stored
                    ' CGC fails CNPJ validation, the fixed insurer, policy and averbação strings
                    ' written below are used. Otherwise the insurer comes from the first
                    ' dtSeguradoa row, with the name cut to 30 characters and the policy number
                    ' taken from the text box.
                    If dtSeguradoa.Rows.Count = 0 OrElse txtinfSeg_CNPJ.Text.Trim = "" OrElse (Not ValidaCNPJ(dtSeguradoa.Rows(0).Item("CGC").ToString.Trim)) Then

                        Dim _infoSeguro As New MDFeInfSeg
                        _infoSeguro.CNPJ = "00000000000000"
                        _infoSeguro.XSeg = "XXXXXXXXXXXXXXXXXX"
                        _mdfeSeg.InfSeg = _infoSeguro
                        _mdfeSeg.NApol = "00000000000000000000"
                        Dim nApol_Solicitado As New List(Of String)
                        nApol_Solicitado.Add("0000000000000000000000000000000000000000")
                        ' NAver always receives the same single fixed string in both branches.
                        _mdfeSeg.NAver = nApol_Solicitado
                    Else
                        Dim _infoSeguro As New MDFeInfSeg
                        _infoSeguro.CNPJ = PreparaStringNFe(dtSeguradoa.Rows(0).Item("CGC").ToString.Trim, True, True)
                        _infoSeguro.XSeg = ExtencaoSolar.Left(dtSeguradoa.Rows(0).Item("NClifor").ToString.Trim, 30)
                        _mdfeSeg.InfSeg = _infoSeguro
                        _mdfeSeg.NApol = txtnApol.Text.Trim
                        Dim nApol_Solicitado As New List(Of String)
                        nApol_Solicitado.Add("0000000000000000000000000000000000000000")
                        _mdfeSeg.NAver = nApol_Solicitado

                    End If
                    _MDFe.InfMDFe.Seg.Add(_mdfeSeg)
                Else

                    ' With no responsible selected, a Seg entry is added only for a
                    ' service-provider issuer, which names the company itself as responsible with
                    ' RespSeg 1. For other issuers Seg stays an empty list.
                    If (cbotpEmit.SelectedIndex = 0) Then
                        Dim _mdfeSeg As New MDFeSeg
                        Dim _mdfeinfResp As New MDFeInfResp
                        _mdfeinfResp.CNPJ = DadosEmpresaLogada.CGC.Trim
                        _mdfeinfResp.RespSeg = 1

                        _mdfeSeg.InfResp = _mdfeinfResp
                        Dim _infoSeguro As New MDFeInfSeg
                        _infoSeguro.CNPJ = "00000000000000"
                        _infoSeguro.XSeg = "XXXXXXXXXXXXXXXXXX"
                        _mdfeSeg.InfSeg = _infoSeguro
                        _mdfeSeg.NApol = "00000000000000000000"
                        Dim nApol_Solicitado As New List(Of String)
                        nApol_Solicitado.Add("0000000000000000000000000000000000000000")
                        _mdfeSeg.NAver = nApol_Solicitado
                        _MDFe.InfMDFe.Seg.Add(_mdfeSeg)
                    End If
                End If
                If cbotpEmit.SelectedIndex = 0 Then
                    ' For a service-provider issuer both the product description and the product
                    ' group are mandatory, and a missing one stops generation with the message.
                    If txtpPred.Text.Trim = "" OrElse cbotpProdPred.Text.Trim = "" Then Throw New Exception("Você precisa informar o grupo de produto predominante conforme Resolução ANTT nº 5.849/2019")
                    _MDFe.InfMDFe.prodPred = New prodPred
                    Dim tpCarga As New tpCarga
                    ' The cargo type takes the first two characters of the combo text and converts
                    ' them implicitly to the tpCarga enum.
                    tpCarga = ExtencaoSolar.Left(cbotpProdPred.Text.Trim, 2)
                    _MDFe.InfMDFe.prodPred.tpCarga = tpCarga
                    _MDFe.InfMDFe.prodPred.xProd = txtpPred.Text.Trim


                    ' The CEP pair is mandatory only when exactly one CT-e or exactly one NF-e was
                    ' counted. For example, qCTes=1 with qNFes=3 still requires both CEPs, while
                    ' qCTes=2 with qNFes=0 does not.
                    If txtCEPCarrega.Text.Trim = "" OrElse txtCEPDescarrega.Text.Trim = "" Then
                        If qCTes = 1 OrElse qNFes = 1 Then Throw New Exception("Você precisa informar o cep de início da prestação de serviços e término da prestação de serviços")
                    End If
                    ' infLotacao is built under the same count rule, so it is present exactly when
                    ' the CEP check above applied.
                    If qCTes = 1 OrElse qNFes = 1 Then 'Pode ser obrigatório quando tiver cte fracionado
                        Dim infLotacao As New infLotacao
                        Dim infLocalCarrega As New infLocalCarrega
                        Dim infLocalDescarrega As New infLocalDescarrega
                        infLocalCarrega.CEP = txtCEPCarrega.Text.Trim
                        infLocalDescarrega.CEP = txtCEPDescarrega.Text.Trim
                        infLotacao.infLocalCarrega = infLocalCarrega
                        infLotacao.infLocalDescarrega = infLocalDescarrega
                        _MDFe.InfMDFe.prodPred.infLotacao = infLotacao
                    End If
                End If
                ' The totals reflect only the keys counted in the unloading loop; PERCURSO rows
                ' and rows without a key add nothing.
                _MDFe.InfMDFe.Tot.QCTe = qCTes
                _MDFe.InfMDFe.Tot.QNFe = qNFes

                _MDFe.InfMDFe.Tot.vCarga = isNumero(txtvCarga.Text.Trim)
                ' Combo index 0 means KG, and any other index, including -1 for no selection,
                ' means TON.
                _MDFe.InfMDFe.Tot.CUnid = If(cbocUnid.SelectedIndex = 0, MDFeCUnid.KG, MDFeCUnid.TON)
                _MDFe.InfMDFe.Tot.QCarga = isNumero(txtqCarga.Text.Trim)

                lblNCTes.Text = "Nº CT-e's : " & qCTes
                lblNNFe.Text = "Nº NF-e's : " & qNFes

                ' InfAdic is created only when at least one of the two texts is filled, so an
                ' empty block is never serialized.
                If txtinfAdFisco.Text.Trim <> "" OrElse txtinfCpl.Text.Trim <> "" Then
                    Dim infAdic As New MDFeInfAdic
                    If txtinfCpl.Text.Trim <> "" Then
                        infAdic.InfCpl = PreparaStringNFe(txtinfCpl.Text.Trim, True)
                    End If
                    If txtinfAdFisco.Text.Trim <> "" Then
                        infAdic.InfAdFisco = PreparaStringNFe(txtinfAdFisco.Text.Trim, True)
                    End If
                    _MDFe.InfMDFe.InfAdic = New MDFeInfAdic
                    _MDFe.InfMDFe.InfAdic = infAdic
                End If

                ' Signing happens after every field is set, because any change made after this
                ' point would not be covered by the signature.
                _MDFe = Assina(_MDFe)

                Dim strXmlMDFe = Solar.Fiscal.FuncoesXml.ClasseParaXmlString(_MDFe)

                _FiscalMDFe = New Solar.Fiscal.GerarXMLMDFe(executavelUninfe)

                ' dt_uninfeEmpresaSelecionada is set through the type name, so it is shared by
                ' every GerarXMLMDFe instance, not only _FiscalMDFe. The remaining assignments
                ' copy the form's state into this instance before XMLMDFe runs.
                Solar.Fiscal.GerarXMLMDFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                _FiscalMDFe.dtConfigGeral = dtConfigGeral
                _FiscalMDFe._pathApp = _pathApp
                _FiscalMDFe.executavelUninfe = executavelUninfe
                _FiscalMDFe.permissaoUsuario = permissaoUsuario
                _FiscalMDFe.usuario = usuario
                _FiscalMDFe.DadosEmpresaLogada = DadosEmpresaLogada
                _FiscalMDFe.LinhaConexao = LinhaConexao

                ' The radio button selects the sending path; any state other than optZeus checked
                ' means Uninfe.
                Dim MDFeUsar As UsarQuem = UsarQuem.Zeus
                If optZeus.Checked Then
                    MDFeUsar = UsarQuem.Zeus
                Else
                    MDFeUsar = UsarQuem.Uninfe
                End If
                ' False from XMLMDFe means generation or sending failed. In that case cStat and
                ' erroRetorno on _FiscalMDFe describe the failure, and the New button is enabled
                ' again.
                retorno = _FiscalMDFe.XMLMDFe(_MDFe, chkDeletar.Checked, MDFeUsar)
                If Not retorno Then
                    btnNovo.Enabled = True
                    Wait.BLL.Wait.Close()
                    ' cStat "611" is the only return handled specially. The user is asked whether
                    ' to close the MDF-e named in the error text, and every other status goes
                    ' straight to the Throw below.
                    If _FiscalMDFe.cStat IsNot Nothing AndAlso _FiscalMDFe.cStat.Trim = "611" Then
                        frmModalGlobal = New MetroMessageBox("Você precisa encerrar MDF-e vinculados à PLACA",
                                                             _FiscalMDFe.erroRetorno &
                                                            vbCrLf & "Deseja Encerrar este MDF-e ? ", 5)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case System.Windows.Forms.DialogResult.Yes

                                ' The text after "Encerrada:" is cleaned of brackets,
                                ' "NroProtocolo" and colons. For instance,
                                ' "Encerrada:[KEY][NroProtocolo:123456789012345]" becomes
                                ' "KEY123456789012345", assuming the message has that shape.
                                Dim protocoloEncerramento As String = PegarParteDeUmaString(_FiscalMDFe.erroRetorno, "Encerrada:").Replace("[", "").Replace("]", "").Replace("NroProtocolo", "").Replace(":", "").Replace("Encerrada:", "")
                                ' The protocol is taken as the last 15 characters of the cleaned
                                ' text. Removing those characters then leaves the access key, as
                                ' in 123456789012345 and KEY from the example above.
                                Dim protocoloRight As String = ExtencaoSolar.Left(ExtencaoSolar.Right(protocoloEncerramento.Trim.Replace("Encerrada", ""), 15), 15)
                                Dim chave As String = protocoloEncerramento.Replace("Encerrada", "").Replace(protocoloRight, "").Trim
                                txtChaveMDFe.Text = chave
                                txtProtocolo.Text = protocoloRight
                                txtCNPJEmitente.Text = DadosEmpresaLogada.CGC
                                _ObterRelacaoMDFeBo = New ObterRelacaoMDFeBo
                                ' The grid's data source is cleared before the query, so the grid
                                ' does not keep showing the previous relation while it is
                                ' reloaded.
                                dtRelacaoMDFe = Nothing
                                dgMDFe.DataSource = dtRelacaoMDFe
                                ' The wide date range makes the query depend only on the key. It
                                ' finds the stored row of the MDF-e to be closed so that its XML
                                ' path can be given to EncerrarMDFe.
                                dtRelacaoMDFe = _ObterRelacaoMDFeBo.ObterRelacaoMDFe(CDate("01/01/2000"), CDate("01/01/2050"), , chave)
                                If dtRelacaoMDFe.Rows.Count > 0 Then
                                    xmlPath = dtRelacaoMDFe.Rows(0).Item("CaminhoMDFE").ToString
                                End If
                                EncerrarMDFe()
                                _ObterRelacaoMDFeBo = Nothing
                                ' The flag is read after EncerrarMDFe returns. When true, Continue
                                ' Do repeats the whole generation with a fresh MDF-e. Otherwise
                                ' control falls through to the Throw, and the original error is
                                ' shown.
                                If encerrou Then
                                    Continue Do
                                End If

                            Case Else

                        End Select

                    End If
                    ' Every failed send that is not retried ends here, so the Catch shows the
                    ' service's error text in the standard dialog.
                    Throw New Exception(_FiscalMDFe.erroRetorno)
                End If
            Catch ex As Exception
                ' Every exception, including the validation messages thrown above, leaves retorno
                ' False and the New button enabled, and the loop is not retried.
                btnNovo.Enabled = True
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message)
                frmModalGlobal.ShowDialog()
                Exit Do
            Finally
                ' Runs on every pass, including the Continue Do retry, so the wait dialog is
                ' closed and memory is collected before the next attempt or the return.
                Wait.BLL.Wait.Close()
                GC.Collect()
            End Try
            ' Reached only when XMLMDFe returned True, because every failure either throws or
            ' continues the loop.
            Exit Do
        Loop

        Return retorno
    End Function


#End Region

End Class
