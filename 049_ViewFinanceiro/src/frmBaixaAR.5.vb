' Settles receivables selected in the dvDocumentos grid. AddBaixaGrid reads one grid row and has
' addCX_Recebidas load that receivable into the shared dtContaAReceber table through
' ObtemDadosDoContasAReceber and build a cash-received entry. It saves that entry with
' AdicionoCX_RECEIDAS, then either lowers the receivable's balance with BaixaParcial or deletes it
' with BaixaIntegral. addCofre uses the same lookup first, adds person data from DadosPessoa, and
' builds a CX_COFRE entry and a cash-register movement. Data passes through form-level fields such
' as dtContaAReceber, dtPessoa, retorno, _log and msgLog, so each lookup must run before any
' Rows(0) read. Failures are shown in a modal message box instead of being propagated, and
' successful writes append a line to a per-user, per-day log file under _pathApp\LOG.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmBaixaAR
    Inherits System.Windows.Forms.Form


#Region "Metodos"
    ''' <summary>
    ''' Processes one grid row (qLinha) from start to finish, and tipo becomes the document type of
    ''' the cash-received entry. The DeForma cell picks the path: "Parcial", "A Maior" or anything
    ''' else. The Como cell is used only in the log text of the balance change.
    ''' </summary>
    Private Sub AddBaixaGrid(ByVal qLinha As Integer, tipo As String)
        Dim Retorno As Boolean
        Dim ocom As String = dvDocumentos.Rows(qLinha).Cells("Como").Value.ToString

        Dim GrupoControleCaixa As String = dvDocumentos.Rows(qLinha).Cells("DeForma").Value.ToString

        Try

            'registrado em CX_RECEBBIDAS
            If GrupoControleCaixa.Trim = "Parcial" Then

                ' Partial payment: the entry records the Receber cell with zero interest and
                ' discount. The formaBaixa argument is "Integral" in all three branches, so
                ' addCX_Recebidas always sets Valor to the receivable's stored Saldo and Recebido
                ' to amount plus juro minus desconto, which here is just Receber.
                Retorno = AdicionoCX_RECEIDAS(Me.addCX_Recebidas(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString),
                                                                       dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString,
                                                                       Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString),
                                                                       CDate(FormatDateTime(dtMov, DateFormat.ShortDate)),
                                                                       CDbl(dvDocumentos.Rows(qLinha).Cells("Receber").Value.ToString),
                                                                       tipo, 0, 0, "Integral", qLinha),
                                                                       dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString)

                ' A False result becomes an exception, so the receivable is not touched. When
                ' AdicionoCX_RECEIDAS already showed its own box, the Catch below shows a second
                ' one.
                If Retorno = False Then
                    Throw New System.Exception("Não foi possível efetuar a Baixa Parcial do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                               & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                              "Contacte o Suporte e informe o erro.")
                End If

            ElseIf GrupoControleCaixa.Trim = "A Maior" Then
                ' Overpayment: the amount passed is the grid's Saldo cell, together with the
                ' grid's interest and discount. With Saldo 100, Juro 8 and Desc 3 the entry gets
                ' Recebido 100 + 8 - 3 = 105.
                Retorno = AdicionoCX_RECEIDAS(Me.addCX_Recebidas(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString),
                                                    dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString,
                                                    Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString),
                                                    CDate(FormatDateTime(dtMov, DateFormat.ShortDate)),
                                                    CDbl(dvDocumentos.Rows(qLinha).Cells("Saldo").Value.ToString),
                                                    tipo, CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString),
                                                    CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString), "Integral", qLinha),
                                                    dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString)

                If Retorno = False Then
                    Throw New System.Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                               & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                              "Contacte o Suporte e informe o erro.")
                End If

            Else

                ' Any other DeForma value settles the Receber cell with the grid's interest and
                ' discount. For example, Receber 100, Juro 2 and Desc 1 give Recebido 101.
                Retorno = AdicionoCX_RECEIDAS(Me.addCX_Recebidas(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString),
                                                                       dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString,
                                                                       Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString),
                                                                       CDate(FormatDateTime(dtMov, DateFormat.ShortDate)),
                                                                       CDbl(dvDocumentos.Rows(qLinha).Cells("Receber").Value.ToString),
                                                                       tipo, CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString),
                                                                       CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString), "Integral", qLinha),
                                                                       dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString)

                If Retorno = False Then
                    Throw New System.Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                               & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                              "Contacte o Suporte e informe o erro.")
                End If


            End If


            ' The receivable is changed only after the cash entry call returned True. That also
            ' happens when FoiLancacoEmPagas makes AdicionoCX_RECEIDAS skip the insert.
            If Retorno = True Then

                'EXCLUIR CONTAS A RECEBER
                If GrupoControleCaixa.Trim = "Parcial" Then
                    ' The new balance is computed here from the grid cells as Saldo minus Receber
                    ' plus Juro minus Desc, e.g. 100 - 40 + 5 - 2 = 63. Interest and discount are
                    ' passed as 0 so BaixaParcial does not apply them a second time.
                    Retorno = Me.BaixaParcial(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString),
                                                                       dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString,
                                                                       Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString),
                                                                       CDbl(dvDocumentos.Rows(qLinha).Cells("Saldo").Value.ToString) - CDbl(dvDocumentos.Rows(qLinha).Cells("Receber").Value.ToString) + CDbl(dvDocumentos.Rows(qLinha).Cells("Juro").Value.ToString) - CDbl(dvDocumentos.Rows(qLinha).Cells("Desc").Value.ToString),
                                                                       0,
                                                                       0,
                                                                       ocom)
                    If Retorno = False Then
                        Throw New System.Exception("Não foi possível efetuar a Baixa Parcial do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                               & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                              "Contacte o Suporte e informe o erro.")
                    End If


                Else
                    ' Full settlement deletes the receivable record identified by the row's Id.
                    Retorno = Me.BaixaIntegral(Val(dvDocumentos.Rows(qLinha).Cells("Id").Value.ToString),
                                                                                   dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString,
                                                                                   Val(dvDocumentos.Rows(qLinha).Cells("CClifor").Value.ToString),
                                                                                   ocom)
                    If Retorno = False Then
                        Throw New System.Exception("Não foi possível efetuar a Baixa Integral do Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                               & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                              "Contacte o Suporte e informe o erro.")
                    End If
                End If


            Else

                Throw New System.Exception("Não foi possível Efetuar a inclusão no Movimento de Contas Recebidas para o Documento : " & dvDocumentos.Rows(qLinha).Cells("Doc").Value.ToString & ", do cliente : " _
                                   & dvDocumentos.Rows(qLinha).Cells("NClifor").Value.ToString & vbCrLf &
                                  "Contacte o Suporte e informe o erro.")


            End If

        Catch ex As Exception
            ' Every failure for this row ends in this message box, whether it was thrown here or
            ' escaped from a helper. The caller of AddBaixaGrid receives no result or exception.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' Sets the receivable identified by id to a new balance of nSaldo + ojur - oDesc and logs the
    ''' change. Returns True only when the update call reported success; doc and ocom feed only the
    ''' error and log messages.
    ''' </summary>
    Public Function BaixaParcial(ByVal id As Integer,
                                    ByVal doc As String,
                                    ByVal cclifor As Integer,
                                    ByVal nSaldo As Double,
                                    ByVal ojur As Double,
                                    ByVal oDesc As Double,
                                    ByVal ocom As String) As Boolean

        Dim _retorno As Boolean = False
        Try

            ' A new business object and entity are created on each call and kept in form fields;
            ' the Finally block clears the business object.
            _AlterarAReceberBo = New Global.Financeiro.BLL.AlterarAReceberBo

            _Areceber = New Key.Entidades.AReceber()
            _Areceber.ID = id

            ' AddBaixaGrid passes ojur and oDesc as 0, so the stored balance equals nSaldo (63
            ' stays 63).
            Dim saldoaReceber As Double = nSaldo + ojur - oDesc
            _Areceber.Saldo = saldoaReceber

            _AlterarAReceberBo._AReceber = _Areceber
            _retorno = _AlterarAReceberBo.AlterarAReceber
            ' This exception is caught by the Catch below, so the caller sees False after the
            ' message box.
            If _retorno = False Then
                Throw New Global.Financeiro.BLL.ExcluirAreceberExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & _
                                                                   "Alterar movimento de CONTAS À RECEBER do documento  : " & doc.Trim)
            End If

            _log = New Key.LOG.KeyLog
            ' The log file name joins user code, user name and the current short date passed
            ' through PreparaStringNFe, giving each user one file per day.
            Dim caminho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True)

            ' Fields in the log line are separated by "|": document, reason with means of payment,
            ' application user, Windows user and timestamp.
            msgLog = "Alrerou Contas à Receber da Operação Documento : " & doc & "|, porque a mesma foi alvo de RECEBIMENTO PARCIAL por meio de : " & ocom & ". " & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                      Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, caminho)
            _log = Nothing
            GC.Collect()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarAReceberBo = Nothing
            GC.Collect()
        End Try
        ' If the update succeeded but writing the log then failed, _retorno is already True, so
        ' the caller still treats the balance change as done.
        Return _retorno
    End Function
    ''' <summary>
    ''' Deletes the receivable identified by id and logs the deletion. Returns True only when the
    ''' delete call reported success, with the same message-box handling as BaixaParcial.
    ''' </summary>
    Public Function BaixaIntegral(ByVal id As Integer,
                                    ByVal doc As String,
                                    ByVal cclifor As Integer,
                                 ByVal ocom As String) As Boolean

        Dim _retorno As Boolean = False
        Try

            _ExcluirAReceberBo = New Global.Financeiro.BLL.ExcluirAReceberBo

            _Areceber = New Key.Entidades.AReceber()
            _Areceber.ID = id

            ' Only the ID is set on the entity, so the record is located by that key alone.
            _ExcluirAReceberBo._Areceber = _Areceber
            _retorno = _ExcluirAReceberBo.ExcluirAReceber
            If _retorno = False Then
                Throw New Global.Financeiro.BLL.ExcluirAreceberExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & _
                                                                   "Excluir movimento de CONTAS À RECEBER do documento  : " & doc.Trim)
            End If

            _log = New Key.LOG.KeyLog
            Dim caminho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True)

            msgLog = "Excluiu Contas à Receber da Operação Documento : " & doc & "|, porque a mesma foi alvo de Recebimento por meio de : " & ocom & ". " & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                      Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, caminho)
            _log = Nothing
            GC.Collect()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirAReceberBo = Nothing
            GC.Collect()
        End Try
        Return _retorno
    End Function


    ''' <summary>
    ''' Loads the receivable with the given id for customer CClifor into the form-level table
    ''' dtContaAReceber, which addCX_Recebidas and addCofre then read at Rows(0). Doc is not used in
    ''' the query.
    ''' </summary>
    Public Sub ObtemDadosDoContasAReceber(ByVal id As Integer, ByVal Doc As String, ByVal CClifor As Integer)
        Try

            _ObterRelacaoContasAReceberBo = New Global.Financeiro.BLL.ObterRelacaoContasAReceberBo()
            ' The long positional list passes CClifor first and id among the later arguments. The
            ' rest are fixed literals, empty strings, zeros or Nothing.
            dtContaAReceber = _ObterRelacaoContasAReceberBo.ObterRelacaoContasAReceber(CClifor, "", "", Nothing,
                                                                                          Nothing, 0, "", "", Nothing, Nothing, Nothing, 0.0, "S", "S", "", "", "", 0.0, "DVenc", id, Nothing,
                                                                                           0, "", False, "", "", True, 0, 0, 0, 0, True, False, Nothing, False)


        Catch ex As Exception
            ' On error the assignment above never happens, so dtContaAReceber keeps whatever it
            ' held before, and the callers' Rows(0) reads work on that content or fail.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContasAReceberBo = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a CX_RECEBIDAS entry for one receivable without saving it. It reloads the receivable
    ''' by id, copies its identifying data and sets Valor and Recebido according to formaBaixa.
    ''' qLinha picks the grid row that supplies the account code and defaults to row 0.
    ''' </summary>
    Public Function addCX_Recebidas(ByVal id As Integer,
                                    ByVal Doc As String,
                                    ByVal CClifor As Integer,
                                    ByVal Emissao As Date,
                                    ByVal Receber As Double,
                                    ByVal TDoc As String, ByVal juro As Double, ByVal desconto As Double, Optional ByVal formaBaixa As String = "Integral", Optional ByVal qLinha As Integer = 0) As Key.Entidades.CX_RECEBIDAS


        Dim _CX_Recebidas As New Key.Entidades.CX_RECEBIDAS()
        Try

            ' Must run first, because every dtContaAReceber.Rows(0) read below depends on it; an
            ' empty result makes Rows(0) throw into the Catch.
            ObtemDadosDoContasAReceber(id, Doc, CClifor)


            ' Origem2 takes the grouping text box content, while Origem1 takes the first nine
            ' characters of the receivable's Doc.
            _CX_Recebidas.Origem2 = CType(txtAgrup, TextBox).Text.Trim


            _CX_Recebidas.Origem1 = ExtencaoSolar.Left(dtContaAReceber.Rows(0)("Doc").ToString, 9)
            _CX_Recebidas.CCliFor = CClifor
            _CX_Recebidas.NCliFor = dtContaAReceber.Rows(0)("NClifor").ToString
            ' CLocal is set only for a positive code, leaving the entity's default when the stored
            ' value is empty or zero.
            If Val(dtContaAReceber.Rows(0)("CLocal").ToString) > 0 Then
                _CX_Recebidas.CLocal = Val(dtContaAReceber.Rows(0)("CLocal").ToString)
            End If
            _CX_Recebidas.CConta = Val(dvDocumentos.Rows(qLinha).Cells("CConta").Value.ToString)
            _CX_Recebidas.TDoc = TDoc
            _CX_Recebidas.Bco = dtContaAReceber.Rows(0)("Coutro").ToString
            ' Dates are formatted as short dates and parsed back, which drops any time-of-day
            ' part.
            _CX_Recebidas.DMov = CDate(FormatDateTime(Emissao, DateFormat.ShortDate))
            _CX_Recebidas.DEmis = CDate(FormatDateTime(CDate(dtContaAReceber.Rows(0)("DEmis").ToString), DateFormat.ShortDate))
            _CX_Recebidas.DVenc = CDate(FormatDateTime(CDate(dtContaAReceber.Rows(0)("DVenc").ToString), DateFormat.ShortDate))
            _CX_Recebidas.Doc = dtContaAReceber.Rows(0)("Doc").ToString


            ' Parcial: both fields are Receber. A Maior: Valor is the stored balance and Recebido
            ' is balance plus juro minus desconto, ignoring Receber. Otherwise: Valor is the
            ' stored balance and Recebido is Receber plus juro minus desconto, so Saldo 100,
            ' Receber 100, juro 3, desconto 1 give 100.00 and 102.00. FormatNumber rounds each
            ' value to two decimals.
            If formaBaixa = "Parcial" Then
                _CX_Recebidas.Valor = (FormatNumber(Receber, 2))
                _CX_Recebidas.Recebido = (FormatNumber(Receber, 2))
            ElseIf formaBaixa = "A Maior" Then
                _CX_Recebidas.Valor = (FormatNumber(dtContaAReceber.Rows(0)("Saldo").ToString, 2))
                _CX_Recebidas.Recebido = (FormatNumber(CDbl(dtContaAReceber.Rows(0)("Saldo").ToString) + juro - desconto, 2))
            Else
                _CX_Recebidas.Valor = (FormatNumber(dtContaAReceber.Rows(0)("Saldo").ToString, 2))
                _CX_Recebidas.Recebido = (FormatNumber(CDbl(Receber + juro - desconto), 2))
            End If

            Dim obs As String = ""
            obs = "Recebimento por meio de Baixa do Documento : " & Doc.Trim & _
                  ", relacionados aos dados do Contas a Receber ID : " & dtContaAReceber.Rows(0)("ID").ToString
            ' The Nosso número part is appended only when the receivable's Origem2 is not blank.
            ' The receivable's own Obs1 always follows on a new line.
            If dtContaAReceber.Rows(0)("Origem2").ToString.Trim <> "" Then
                obs &= " , Nosso número : " & dtContaAReceber.Rows(0)("Origem2").ToString.ToUpper
            End If

            obs &= (vbCrLf & dtContaAReceber.Rows(0)("Obs1").ToString)


            _CX_Recebidas.Juro = (FormatNumber(juro, 2))
            _CX_Recebidas.Desc = (FormatNumber(desconto, 2))
            ' Desc and iDesc both receive the same discount amount.
            _CX_Recebidas.iDesc = (FormatNumber(desconto, 2))


            _CX_Recebidas.Obs1 = obs
            _CX_Recebidas.CVend = Val(dtContaAReceber.Rows(0)("CVend").ToString)
            _CX_Recebidas.CCusto = Val(dtContaAReceber.Rows(0)("CCusto").ToString)
            _CX_Recebidas.TRcbto = "AP"
            _CX_Recebidas.Forma = dtContaAReceber.Rows(0)("Forma").ToString

        Catch ex As Exception
            ' On any error the message box is shown and the entity is still returned with whatever
            ' fields were set before the failure, and AddBaixaGrid goes on to submit it.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        End Try
        Return _CX_Recebidas

    End Function
    ''' <summary>
    ''' Saves a built CX_RECEBIDAS entry through the business layer and returns the result, which is
    ''' also kept in the form-level retorno field. doc is used only in messages and the log.
    ''' </summary>
    Public Function AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS, ByVal doc As String) As Boolean


        ' When FoiLancacoEmPagas is set, the insert and its log line are skipped and True is
        ' returned, so AddBaixaGrid still goes on to change the receivable.
        If FoiLancacoEmPagas = True Then
            retorno = True
            Return retorno
        End If

        Try

            _AdicionarCX_RECEBIDAS = New Global.Financeiro.BLL.AdicionarCX_RECEBIDASBo
            _CX_RECEBIDAS = _oCX_RECEBIDAS

            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS

            retorno = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS

            ' A False result shows its own message box and is returned as False; AddBaixaGrid then
            ' raises its own error as well.
            If retorno = False Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & _
                                                                doc & " para esta operação.", Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_RECEBIDASExceptions
            ' Only the business layer's own exception type is handled here. Any other exception
            ' goes up to the caller's Catch after the Finally block runs.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' The log line is written in Finally and only when retorno is True. The business
            ' object and entity fields are cleared afterwards in every case.
            If retorno = True Then

                _log = New Key.LOG.KeyLog()
                Dim caminho As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True)


                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                           Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, caminho)
                _log = Nothing

            End If

            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()

        End Try
        Return retorno

    End Function

    ''' <summary>
    ''' Builds a CX_COFRE entry crediting Receber for the receivable. It also builds a matching
    ''' CX_CAIXA cash movement and hands it to AdicionarMovimentoCaixa; the CX_COFRE entry itself is
    ''' only returned, not saved here.
    ''' </summary>
    Public Function addCofre(ByVal id As Integer,
                                    ByVal Doc As String,
                                    ByVal CClifor As Integer,
                                    ByVal Emissao As Date,
                                    ByVal Receber As Double,
                                    ByVal CConta As Integer,
                                      ByVal DVenc As Date,
                                    Optional ByVal Compensar As Date? = Nothing) As Key.Entidades.CX_COFRE

        Dim _Cofre As New Key.Entidades.CX_COFRE()
        Try

            ' Both lookups fill form-level tables, dtContaAReceber and dtPessoa, which the
            ' assignments below read at Rows(0); an empty result throws into the Catch.
            ObtemDadosDoContasAReceber(id, Doc, CClifor)

            DadosPessoa(CClifor)

            ' The origins are the reverse of addCX_Recebidas: Origem1 is the grouping text and
            ' Origem2 the full receivable Doc.
            _Cofre.Origem1 = CType(txtAgrup, TextBox).Text.Trim
            _Cofre.CCLifor = CClifor
            _Cofre.Origem2 = dtContaAReceber.Rows(0)("Doc").ToString
            _Cofre.DMov = CDate(FormatDateTime(Emissao, DateFormat.ShortDate))
            _Cofre.DC = "C"
            _Cofre.Valor = (FormatNumber(Receber, 2))
            Dim obs As String = ""
            obs = "Recebimento por meio de Baixa do Documento : " & Doc.Trim & _
                  ", relacionados aos dados do Contas a Receber ID : " & dtContaAReceber.Rows(0)("ID").ToString & " , Nosso número : " & dtContaAReceber.Rows(0)("Origem2").ToString
            ' The observation is stored in upper case and reused unchanged for the cash movement.
            _Cofre.OBS = obs.ToString.ToUpper
            _Cofre.fechado = False
            _Cofre.NClifor = dtPessoa.Rows(0)("NClifor").ToString

            ' The cash movement mirrors the CX_COFRE entry: a credit of the same two-decimal
            ' amount with zero debit and zero opening and closing balances. Its dates come from
            ' dtMov rather than Emissao.
            _CX_CAIXA = New Key.Entidades.CX_CAIXA()
            _CX_CAIXA.Origem1 = CType(txtAgrup, TextBox).Text.Trim
            _CX_CAIXA.CCliFor = CClifor
            _CX_CAIXA.Doc = dtContaAReceber.Rows(0)("Doc").ToString
            _CX_CAIXA.DEmis = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = (0.0)
            _CX_CAIXA.Credito = (FormatNumber(_Cofre.Valor, 2))
            _CX_CAIXA.Valor = (FormatNumber(_Cofre.Valor, 2))
            _CX_CAIXA.OBS = _Cofre.OBS
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0.0
            _CX_CAIXA.SaldoTotalEncerramento = 0.0
            _CX_CAIXA.SaldoAbertura = 0.0


            ' DComp is set only when Compensar has a value.
            If Compensar IsNot Nothing Then
                _CX_CAIXA.DComp = CDate(FormatDateTime(Compensar, DateFormat.ShortDate))
            End If

            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.Forma = "DINHEIRO"
            _CX_CAIXA.Tipo = "COFRE"

            _CX_CAIXA.CDestino = sngCliforCX
            ' Picks the cash register code: the person's CGru when positive, otherwise the user's
            ' CCLifor. When the person row exists but CGru is empty, _cclifor stays 0.
            Dim _cclifor As Integer = 0
            If dtPessoa.Rows.Count > 0 Then
                If Not String.IsNullOrEmpty(dtPessoa.Rows(0)("CGru").ToString) Then
                    If Val(dtPessoa.Rows(0)("CGru").ToString) > 0 Then
                        _cclifor = Val(dtPessoa.Rows(0)("CGru").ToString)
                    Else
                        _cclifor = usuario.CCLifor
                    End If
                End If
            Else
                _cclifor = usuario.CCLifor
            End If

            ' The person's group is used only when bytVincularUsuarioAOCaixaVenda is 1. For
            ' example, flag 1 with CGru 12 gives CCx 12, while flag 0 gives the user's CCLifor
            ' whatever CGru holds.
            If bytVincularUsuarioAOCaixaVenda = 1 And _cclifor > 0 Then
                _CX_CAIXA.CCx = _cclifor
            Else
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            ' Falls back to the user's code when the choice above produced zero.
            If Val(_CX_CAIXA.CCx) = 0 Then
                _CX_CAIXA.CCx = usuario.CCLifor
            End If

            ' HMOv keeps the time of dtMov as a long-time string, while DMOv keeps only its date.
            _CX_CAIXA.HMOv = FormatDateTime(dtMov, DateFormat.LongTime)
            _CX_CAIXA.DMOv = CDate(FormatDateTime(dtMov, DateFormat.ShortDate))
            _CX_CAIXA.DVenc = CDate(FormatDateTime(DVenc, DateFormat.ShortDate))
            _CX_CAIXA.CCOnta = CConta

            ' The cash movement is handed to AdicionarMovimentoCaixa here, with Doc, before the
            ' CX_COFRE entry is returned to the caller.
            AdicionarMovimentoCaixa(_CX_CAIXA, Doc)

        Catch ex As Exception
            ' Any failure, including an empty lookup table, is shown here, and the partly filled
            ' CX_COFRE entry is still returned.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoBotao.OK, Solar.Core.TipoIcone.Erro)
            frmModalGlobal.ShowDialog()
        End Try
        Return _Cofre

    End Function


#End Region


End Class
