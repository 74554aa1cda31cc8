' Prints promissory notes for the receivables ticked in the dvDocumentos grid. When txtObs lacks
' the guarantor heading, the user may enter guarantor data through a chain of input boxes. The
' joined text is put in front of each selected receivable's Obs1 and saved through
' AlterarAReceberBo, with a log line for each saved row. Each selected row then becomes a dtDPL
' row that combines grid values, the client record DadosPessoa leaves in dtPessoa, and the logged
' company's address. If any row was selected, the table goes into a DataSet and is handed to
' frmDPLAR for preview.
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.LOG
Imports RPT.Financeiro.Areceber_1
Imports Solar.Core

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the grid columns Selecionar, ID, Doc, DEmis, DVenc, Saldo, Juro, Obs1 and CClifor, plus
    ''' usuario, DadosEmpresaLogada, _pathApp and txtBaixar. The dtDPL field is replaced on every
    ''' call.
    ''' </summary>
    Public Sub ImprimirPROMISSORIASSelecionados()
        Dim passou As Byte
        Dim ods As New DataSet()
        Try


            dtDPL = New DSCarneeDPL.dtDPLDataTable
            Dim row As DataRow
            Dim teste As Boolean
            Dim teste4 As String
            Dim avalista, avalista2, avalista3, avalista4, avalista5, avalista6, avalista7, avalista8 As String
            Dim i As Integer
            Dim Res As DialogResult

            Try
                ods.Clear()
            Catch ex As Exception

            End Try
            ods = New DataSet
            teste = False
            teste4 = ""

            ' The question is skipped when txtObs already holds the same heading that the
            ' guarantor block begins with.
            If txtObs.Text.Trim.ToUpper.Contains("INFORMAÇÔES DO AVALISTA") = False Then
                frmModalGlobal = New MetroMessageBox("A Escolha é SUA ?", "Deseja Informar dados de AVALISTA ?", MsgType.confirm, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Res = frmModalGlobal.DialogResult

                ' Any answer other than Yes leaves teste False. The prompting loop then never runs
                ' and teste4 stays empty.
                If Res = Windows.Forms.DialogResult.Yes Then teste = True

            End If

            avalista = ""
            avalista2 = ""
            avalista3 = ""
            avalista4 = ""
            avalista5 = ""
            avalista6 = ""
            avalista7 = ""
            avalista8 = ""

            Dim frm As Form
            frm = New Form

            'Avalista 
            i = 0
            ' The body runs at most once because it ends with Exit While. The loop exists so a
            ' blank name can restart it through Continue While.
            While (teste = True)

                frm = New MetroImputBox("Informe o ", " NOME DO AVALISTA", "", "")
                frm.ShowDialog()
                ' A blank name restarts the outer loop without resetting i, so the third blank in
                ' a row shows the error. After that, the code carries on to the later prompts with
                ' avalista still empty.
                If frm.Text = "" Then

                    i += 1
                    If i < 3 Then Continue While
                    frmModalGlobal = New MetroMessageBox("Está cometendo muitos Erros.", "Não IREMOS MAIS INFORMAR O AVALISTA.", MsgType.erroCritico, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    teste = False
                Else
                    avalista = "INFORMAÇÔES DO AVALISTA" & vbNewLine & "NOME : " & frm.Text.Trim().ToUpper()
                End If
                i = 0

                ' Mandatory fields follow the same three-try pattern. A blank answer asks again,
                ' the third blank shows the error and leaves the field empty, and a filled answer
                ' leaves the loop at once.
                While True

                    frm = New MetroImputBox("Informe o ", " CPF ou CNPJ DO AVALISTA", "", "")
                    frm.ShowDialog()
                    If frm.Text = "" Then
                        i += 1
                        If i < 3 Then Continue While
                        frmModalGlobal = New MetroMessageBox("Está cometendo muitos Erros.", "Não IREMOS MAIS INFORMAR O AVALISTA.", MsgType.erroCritico, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        teste = False
                    Else
                        ' validaCPF only chooses the label. Any text that fails the CPF check is
                        ' labelled CNPJ and is not checked further.
                        avalista2 = vbNewLine & If(ExtencaoSolar.validaCPF(frm.Text.Trim()), "CPF : " & frm.Text.Trim(), "CNPJ : " & frm.Text.Trim())
                    End If


                    Exit While
                End While
                i = 0
                frm = New MetroImputBox("Informe a ", " I.E ou R.G DO AVALISTA", "", "")
                frm.ShowDialog()

                ' RG/IE, CEP, city and neighbourhood are optional. Each gets one prompt, and a
                ' blank answer just leaves that line out.
                If frm.Text <> "" Then avalista3 = vbNewLine & "R.G-I.E : " & frm.Text.Trim()

                i = 0
                While True

                    frm = New MetroImputBox("Informe o ", " TELEFONE DO AVALISTA", "", "")
                    frm.ShowDialog()
                    If frm.Text = "" Then
                        i += 1
                        If i < 3 Then Continue While
                        frmModalGlobal = New MetroMessageBox("Está cometendo muitos Erros.", "Não IREMOS MAIS INFORMAR O AVALISTA.", MsgType.erroCritico, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        teste = False
                    Else
                        avalista7 = vbNewLine & "TELEFONE : " & frm.Text.Trim()
                    End If


                    Exit While
                End While
                i = 0
                frm = New MetroImputBox("Informe o ", " CEP DO AVALISTA", "", "")
                frm.ShowDialog()
                If frm.Text <> "" Then avalista5 = vbNewLine & "CEP : " & frm.Text.Trim()


                i = 0
                frm = New MetroImputBox("Informe a ", " CIDADE DO AVALISTA", "", "")
                frm.ShowDialog()
                If frm.Text <> "" Then avalista4 = vbNewLine & "CIDADE : " & frm.Text.Trim()

                i = 0
                frm = New MetroImputBox("Informe o ", " BAIRRO DO AVALISTA", "", "")
                frm.ShowDialog()
                If frm.Text <> "" Then avalista8 = vbNewLine & "BAIRRO : " & frm.Text.Trim()

                i = 0
                While True

                    frm = New MetroImputBox("Informe o ", " ENDEREÇO DO AVALISTA", "", "")
                    frm.ShowDialog()
                    If frm.Text = "" Then
                        i += 1
                        If i < 3 Then Continue While
                        frmModalGlobal = New MetroMessageBox("Está cometendo muitos Erros.", "Não IREMOS MAIS INFORMAR O AVALISTA.", MsgType.erroCritico, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        teste = False
                    Else
                        avalista6 = vbNewLine & "ENDEREÇO : " & frm.Text.Trim()
                    End If


                    Exit While
                End While
                i = 0
                ' The block prints in this order: name, CPF/CNPJ, RG-IE, address, city,
                ' neighbourhood, CEP, phone. Every part after the name starts with its own
                ' newline, so missing parts leave no empty lines.
                teste4 = avalista.ToUpper + avalista2 + avalista3 + avalista6.ToUpper + avalista4.ToUpper + avalista8.ToUpper + avalista5 + avalista7
                Exit While
            End While
            Dim aux4 As Integer
            ' The heading is checked again so that stored receivables are only updated when
            ' guarantor text was built in this call.
            If txtObs.Text.Trim.ToUpper.Contains("INFORMAÇÔES DO AVALISTA") = False Then
                If teste4.Trim <> "" Then

                    _AlterarAReceber = New AlterarAReceberBo
                    _Areceber = New AReceber
                    _Areceber.Obs1 = teste4.Trim

                    ' Only ticked rows are written. Each receivable gets the new block followed by
                    ' its own current Obs1, so earlier observations are kept after it.
                    For i = 0 To dvDocumentos.Rows.Count - 1

                        'aqui eu crio uma varivel para receber o checkbox do gridivew 

                        teste = dvDocumentos.Rows(i).Cells("Selecionar").Value
                        'eu crio uma condição para entrar no meu laço só se o teste for = true ou seja só se ele for selecionado
                        If teste Then
                            'pego o value do ID que está oculto

                            Dim aIDSelecionados As Integer = dvDocumentos.Rows(i).Cells("ID").Value.ToString()

                            'passo para minha classe que naquele momento foi setada
                            _Areceber.Obs1 = teste4.Trim + dvDocumentos.Rows(i).Cells("Obs1").Value.ToString

                            _Areceber.ID = aIDSelecionados
                            _AlterarAReceber._AReceber = _Areceber
                            'minha varivel retorno recebe o retorno do meu método de alterar
                            retorno = _AlterarAReceber.AlterarAReceber()


                            'Se o retorno der false, quer dizer que algo deu errado e emite uma mensagem
                            'Gerando Log
                            If retorno = False Then
                                ' The error text names txtDocumento, not the Doc of the row that
                                ' failed.
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos Alterar a parcela no Contas À Receber :  " & txtDocumento.Text.Trim.ToString + " para esta operação.", MsgType.erroCritico, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()

                            Else

                                ' The log file name joins the user code and name with the current
                                ' short date after PreparaStringNFe. The message records the row's
                                ' Doc, the user, the Windows user name and the time.
                                _log = New KeyLog
                                Dim nome As String = usuario.CUsuario & "-" & usuario.NUsuario
                                Dim prepara = ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                                msgLog = "Alterou Contas a Receber pela Operação Documento : " & dvDocumentos.Rows(i).Cells("DOC").Value.ToString + " e INFORMOU DADOS DO AVALISTA" & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                                _log.Log(_pathApp & "\LOG\", msgLog, nome & "-" & prepara)
                                _log = Nothing

                            End If
                        End If


                    Next
                End If
            End If
            ' A second pass over the grid builds the print rows. aux4 counts the selected rows and
            ' decides whether the viewer opens.
            aux4 = 0
            Dim av As Double = 0
            Dim totalColunas4 As Integer = dvDocumentos.Columns.Count - 1

            For i = 0 To dvDocumentos.Rows.Count - 1
                Dim varAux As Boolean = dvDocumentos.Rows(i).Cells("Selecionar").Value
                If varAux = True Then
                    aux4 += 1
                    row = dtDPL.NewRow

                    row("CClifor") = dvDocumentos.Rows(i).Cells("CClifor").Value.ToString
                    ' The client record is read from dtPessoa row 0 after DadosPessoa. If no row
                    ' is there, the indexing throws and the outer Catch shows the error.
                    DadosPessoa(row("CClifor"), "", "")
                    'Adicionando dados do cliente
                    row("NCliFor") = Trim(dtPessoa.Rows(0)("NClifor").ToString)
                    row("End") = Trim(dtPessoa.Rows(0)("End").ToString)
                    row("Bair") = Trim(dtPessoa.Rows(0)("Bair").ToString)
                    row("Cid") = Trim(dtPessoa.Rows(0)("Cid").ToString)
                    row("UF") = Trim(dtPessoa.Rows(0)("UF").ToString)
                    row("CEP") = Trim(dtPessoa.Rows(0)("CEP").ToString)
                    row("Postal") = Trim(dtPessoa.Rows(0)("email").ToString)
                    row("Fone1") = dtPessoa.Rows(0)("FOne1").ToString.Trim
                    row("Celular") = dtPessoa.Rows(0)("Celu")
                    row("Praca") = Trim(dtPessoa.Rows(0)("Cid").ToString)
                    Dim CPFcliente As String = ""

                    ' The numeric part of CPF is taken first. If it is blank, or reading the
                    ' column throws, CGC is used instead.
                    Try
                        CPFcliente = ExtencaoSolar.PegaNUmerodeumaString(dtPessoa.Rows(0)("CPF").ToString)

                        If CPFcliente.Trim() = "" Then
                            CPFcliente =
                            ExtencaoSolar.PegaNUmerodeumaString(dtPessoa.Rows(0)("CGC").ToString)
                        End If

                    Catch ex As Exception
                        CPFcliente = ExtencaoSolar.PegaNUmerodeumaString(dtPessoa.Rows(0)("CGC").ToString)

                    End Try

                    ' Fourteen digits marks a CNPJ; for example "12.345.678/0001-90" reduces to 14
                    ' digits, while an 11-digit CPF goes to the Else branch. In the CNPJ case both
                    ' the CGC and CPF slots receive the CNPJ text.
                    If CPFcliente.Trim.Length = 14 Then

                        'se achar o CNPJ dou prioridade a ele
                        row("CGC") = Trim(dtPessoa.Rows(0)("CGC").ToString)
                        row("IE") = Trim(dtPessoa.Rows(0)("RG").ToString)

                        row("CPF") = Trim(dtPessoa.Rows(0)("CGC").ToString)
                        row("RG") = ""

                    Else
                        'se não vou de CPF
                        row("CGC") = Trim(dtPessoa.Rows(0)("CPF").ToString)
                        row("IE") = ""
                        row("CPF") = Trim(dtPessoa.Rows(0)("CPF").ToString)
                        row("RG") = If(Trim(dtPessoa.Rows(0)("IE").ToString), "")

                    End If
                    'criando variaveis para pegar mês e ano de emissão e vencimento
                    Dim emissao As String = FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                    ' MesAno is the emission month and year, formatted as two-digit month, slash,
                    ' four-digit year.
                    row("MesAno") = Format(Month(CDate(emissao)), "00") & "/" & Format(Year(CDate(emissao)), "0000")
                    ' The installment number is the numeric part of the last three characters of
                    ' Doc. For example, "4512-03" gives "-03", which yields 03.
                    row("Parcela") = ExtencaoSolar.PegaNUmerodeumaString(ExtencaoSolar.Right(dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim, 3))

                    row("Demis") = FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DEmis").Value.ToString), DateFormat.ShortDate)
                    ' Total comes from txtBaixar and is the same on every note. Valor and JuroDia
                    ' come from each row's own Saldo and Juro.
                    row("Total") = FormatNumber(ExtencaoSolar.isNumero(txtBaixar.Text.Trim.ToString), 2)
                    row("Doc") = dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim
                    row("DVenc") = FormatDateTime(CDate(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString), DateFormat.ShortDate)
                    row("Valor") = FormatNumber(ExtencaoSolar.isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim), 2)
                    row("JuroDia") = FormatNumber(ExtencaoSolar.isNumero(dvDocumentos.Rows(i).Cells("Juro").Value.ToString.Trim), 2)
                    'criando variavel para transformar em dinheiro 
                    Dim extenso As String = ExtencaoSolar.Extenco(CDec(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim))
                    row("Extenso") = UCase(extenso)

                    ' The billing address is the logged company's. Billing neighbourhood, state
                    ' and CEP come from the client record.
                    row("EndCob") = (DadosEmpresaLogada.End & ", " & DadosEmpresaLogada.Cid & "-" & DadosEmpresaLogada.UF)
                    row("BairCob") = dtPessoa.Rows(0)("bairCob").ToString
                    row("UFCob") = dtPessoa.Rows(0)("ufCob").ToString
                    row("CepCob") = dtPessoa.Rows(0)("CepCob").ToString

                    ' Guarantor text typed in this call takes priority. Otherwise the row's Obs1
                    ' is printed only if it already holds a guarantor block, so other observations
                    ' never reach the note.
                    If teste4.Trim <> "" Then
                        row("Obs") = (teste4.ToUpper)
                    Else

                        If dvDocumentos.Rows(i).Cells("Obs1").Value.ToString.Trim.ToUpper.Contains("INFORMAÇÔES DO AVALISTA") Then
                            row("Obs") = (dvDocumentos.Rows(i).Cells("Obs1").Value.ToString.Trim.ToUpper)
                        End If
                    End If

                    dtDPL.Rows.Add(row)
                    dtDPL.AcceptChanges()
                End If
            Next

            ' When no row is selected, no viewer opens and no message is shown.
            If aux4 > 0 Then
                'Chamando tela de Visualizador do relatório DPL Gerador incial

                ods.Tables.Add(dtDPL)


                Dim frm2 As New frmDPLAR
                frm2.executavelUninfe = executavelUninfe
                frm2 = New frmDPLAR(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Promissórias ", "(a Receber). ", "Promissórias (a Receber)", True, "", Nothing, dtConfigGeral, ods, 3)
                frm2.ShowInTaskbar = False
                ' Show is modeless, so the method returns while the preview stays open.
                frm2.Show()
            End If
        Catch ex As Exception
            ' The wait screen is closed here and again in Finally, so it is closed on both the
            ' error path and the normal path.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MsgType.erroCritico, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub


#Region "Variaveis"
#End Region

End Class
