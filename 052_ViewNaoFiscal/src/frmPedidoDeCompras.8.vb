' Records the financial side of a purchase order on this form: instalments, a cash-drawer entry
' and a received-payments entry, each saved through its own business object held in a form-level
' field. Each method builds or receives an entity, hands it to the business object, shows a
' MetroMessageBox when the add returns False, and writes a line to a log under _pathApp\LOG\ named
' from the user and the current date. The form-level fields are set at the start of each call and
' cleared in Finally, followed by GC.Collect.
Imports Vendas.BLL
Imports Key.Entidades
Imports Solar.Validador
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.LOG
Imports View.Fiscal
Imports Key.BLL
Imports Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao
Imports Key.NFE
Imports Vendas.FIltro
Imports Padroes.Solar.Extencoes.Extencoes
Imports Cadastro.BLL
Imports Cadastro.Validador
Imports System.Drawing.Imaging
Imports Solar.Controles
Imports System.Drawing.Drawing2D
Imports ChamaBoleto.BLL
Imports ChamaBoleto
Imports Correios.Sigep.ConsultaCepWS
Imports Key.EmpresaBLL
Imports RPT.Vendas.Generic
Imports GENERIC.BLL
Imports Loguin.BLL
Imports Financeiro.BLL


Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' classe para incluir Parcelas de uma Parcela à uma Venda
    ''' </summary>
    Sub ParcelasDaVenda()


        ' A new business object is created on every call and released in Finally, so it never
        ' carries over from an earlier call.
        _AdicionarParcela = New AdicionarParcelasBo()
        Try

            ' One PARCELA instance is reused for every row: its fields are overwritten and it is
            ' passed again, so each add must be finished with it before the next row overwrites
            ' it.
            _PARCELA = New PARCELA()

            Dim bol As Boolean
            ' When the receipt form has data, its grid drives the instalments; otherwise a single
            ' instalment is made from the first row of dtCOI.
            If oFormRecebimento.temDados Then

                With oFormRecebimento.dgParcelas

                    For r As Integer = 0 To .RowCount - 1
                        ' Rows with a blank Documento are skipped and produce no instalment.
                        If Not .Rows(r).Cells("Documento").Value.ToString = "" Then
                            _PARCELA.DVenc = FormatDateTime(CDate(.Rows(r).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            ' The document number joins Documento and Parcela with a hyphen, e.g.
                            ' "123" and "2" give "123-2".
                            _PARCELA.Doc = .Rows(r).Cells("Documento").Value.ToString & "-" & .Rows(r).Cells("Parcela").Value.ToString
                            ' FormatNumber rounds to two decimals, e.g. 10.456 becomes 10.46.
                            _PARCELA.Valor = FormatNumber(CDbl(.Rows(r).Cells("Valor").Value.ToString), 2)



                            _AdicionarParcela._Parcela = _PARCELA
                            bol = _AdicionarParcela.AdicionarParcelas
                            ' A failed add only shows a message; the loop goes on with the next
                            ' row and the log is still written.
                            If bol = False Then
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", Base.TipoMessageBox.Erro)
                                frmModalGlobal.ShowDialog()
                            End If

                        End If

                    Next
                End With
            Else

                ' Areceber is tested before AVista, so a row flagged as both takes this branch; if
                ' neither is true, no instalment is added.
                If dtCOI.Rows(0).Item("Areceber") Then
                    ' A payable instalment falls due 30 days after the current date and gets the
                    ' suffix "-01".
                    _PARCELA.DVenc = FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-01"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    bol = _AdicionarParcela.AdicionarParcelas
                    If bol = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", Base.TipoMessageBox.Erro)
                        frmModalGlobal.ShowDialog()
                    End If

                ElseIf dtCOI.Rows(0).Item("AVista") Then
                    ' A cash instalment falls due today with the suffix "-00", for the full value
                    ' in txtVTotal.
                    _PARCELA.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-00"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

                    _AdicionarParcela._Parcela = _PARCELA
                    bol = _AdicionarParcela.AdicionarParcelas
                    If bol = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", Base.TipoMessageBox.Erro)
                        frmModalGlobal.ShowDialog()
                    End If

                End If
            End If

            ' The log is reached only when no exception was raised above, and it is written even
            ' if some adds returned False.
            _log = New KeyLog
            Dim str = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, str)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Any exception, including a failed CDate or CDbl conversion, ends up here, so no log
            ' line is written.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Base.TipoMessageBox.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            ' Clearing the fields leaves no instalment state behind for the next call.
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Saves a cash-drawer entry built by the caller. mensagemSucesso turns on the success dialog,
    ''' and creditar only chooses the log wording.
    ''' </summary>
    Sub AdicionarMovimentoCaixa(_oCX_CAIXA As Key.Entidades.CX_CAIXA, Optional mensagemSucesso As Boolean = False, Optional ByVal creditar As String = "")
        Dim incluir As Boolean = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            incluir = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            ' A False result shows an error and leaves incluir False, so Finally skips the log.
            If incluir = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", Base.TipoMessageBox.Erro)
                frmModalGlobal.ShowDialog()

            Else
                If mensagemSucesso Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbNewLine & "Você já pode voltar ao Trabalho.", Base.TipoMessageBox.Informacao)
                    frmModalGlobal.ShowDialog()
                End If

            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            ' Only AdicionarCX_CAIXAExceptions is caught here; other exceptions pass to the caller
            ' after Finally has run.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Base.TipoMessageBox.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            If incluir Then
                _log = New KeyLog

                Dim str = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' A blank or whitespace-only creditar logs the entry as Sangria; any other text
                ' logs it as Suprimento.
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                End If
                _log.Log(_pathApp & "\LOG\", msgLog, str)
                _log = Nothing
            End If

            ' The field is cleared only after the log, because the log message reads
            ' _CX_CAIXA.Doc.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Saves a received-payments entry built by the caller, following the same add, report and log
    ''' steps as AdicionarMovimentoCaixa.
    ''' </summary>
    Sub AdicionoCX_RECEIDAS(_oCX_RECEBIDAS As Key.Entidades.CX_RECEBIDAS)
        Dim incluir As Boolean = False
        Try

            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo

            _CX_RECEBIDAS = _oCX_RECEBIDAS
            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS
            incluir = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS
            If incluir = False Then
                ' The message and the log both name the document from txtDoc.Text, not from the
                ' entity passed in.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & txtDoc.Text & " para esta operação.", Base.TipoMessageBox.Erro)
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Base.TipoMessageBox.Erro)
            frmModalGlobal.ShowDialog()

        Finally
            ' Logging takes place only when the add returned True. Exceptions other than
            ' AdicionarCX_RECEBIDASExceptions still reach the caller after this block.
            If incluir Then
                _log = New KeyLog
                Dim str = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, str)
                _log = Nothing
            End If

            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
