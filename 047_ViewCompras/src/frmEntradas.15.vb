' Records the financial side of a purchase entry on this form: installment parcels, a
' cash-register movement and a paid-accounts entry. Each goes through a business object that is
' created, given its entity, called, and then released. The methods share form-level fields
' (retorno, _PARCELA, the Bo fields, _log, msgLog, frmModalGlobal) and read txtDoc, txtVTotal,
' dtCOI and usuario. When a Bo reports failure, a modal message box is shown. Successful work
' appends a line to a log under _pathApp\LOG\.
Imports System.Data.SqlClient
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL
Imports Compras.BLL
Imports Cadastro.BLL
Imports Vendas.BLL
Imports Financeiro.BLL
Imports View.Cadastros
Imports Key.LOG
Imports NFe.Classes
Imports Extencoes_Solar.Solar.Extencao
Imports ImportarNFe.BLL
Imports DFe.Classes
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports EmailUnidanfe.BLL
Imports Solar.Fiscal

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

#Region " M e t o d o s "

    ''' <summary>
    ''' If a parcels form exists, every grid row becomes one parcel, and a failed row is reported
    ''' without stopping the loop. When temDados is True the grid parcels stand alone; otherwise,
    ''' and also when no parcels form exists, control falls into CriaParcela and adds a default
    ''' parcel.
    ''' </summary>
    Public Sub ParcelasDaCompra()
        Try

            _AdicionarParcela = New AdicionarParcelasBo
            ' An empty origin falls back to aOrigem, so every parcel carries an origin.
            If origemEntrada = "" Then
                origemEntrada = aOrigem
            End If

            If oFormParcelas Is Nothing Then

            Else

                With oFormParcelas.dgParcelas
                    For i As Integer = 0 To .RowCount - 1
                        _PARCELA = New PARCELA()
                        ' Cell values are converted through their string form, so date and number
                        ' parsing follows the current culture.
                        _PARCELA.DVenc = CType(.Rows(i).Cells("Vencimento").Value.ToString, Date)
                        ' The parcel document joins the document and parcel columns, e.g. "123"
                        ' and "2" give "123-2".
                        _PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString + "-" + .Rows(i).Cells("Parcela").Value.ToString
                        _PARCELA.Valor = CType(.Rows(i).Cells("Valor").Value.ToString, Double)
                        _PARCELA.Origem = origemEntrada
                        _AdicionarParcela._Parcela = _PARCELA
                        retorno = _AdicionarParcela.AdicionarParcelas
                        If retorno = False Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Next
                End With

                ' When temDados is False, control falls into CriaParcela, so a default parcel is
                ' added after any grid rows already saved.
                If oFormParcelas.temDados = True Then
                    GoTo GravaLog
                Else
                    GoTo CriaParcela
                End If



            End If
CriaParcela:

            _PARCELA = New PARCELA()
            ' Only the first dtCOI row is read, and Areceber is tested before AVista. If both are
            ' True, only the 30-day parcel is made. If neither is True, no parcel is made, but the
            ' log is still written.
            If CBool(dtCOI.Rows(0)("Areceber")) = True Then

                ' The due date is today plus 30 days, reduced to a date by a round trip through
                ' the short-date string. The "-01" suffix marks the single term parcel.
                _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate))
                _PARCELA.Doc = CType(txtDoc, TextBox).Text.Trim + "-01"
                ' FormatNumber rounds the total to two decimals and CDbl parses it back, e.g.
                ' 1234.567 becomes 1234.57.
                _PARCELA.Valor = CDbl(FormatNumber(CDbl(CType(txtVTotal, TextBox).Text.Trim), 2))
                _PARCELA.Origem = origemEntrada
                _AdicionarParcela._Parcela = _PARCELA
                retorno = _AdicionarParcela.AdicionarParcelas
                If retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            ElseIf CBool(dtCOI.Rows(0)("AVista")) = True Then
                ' A cash parcel is due today and gets the suffix "-00", which keeps it apart from
                ' the "-01" term parcel.
                _PARCELA.DVenc = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                _PARCELA.Doc = CType(txtDoc, TextBox).Text.Trim + "-00"
                _PARCELA.Valor = CDbl(FormatNumber(CDbl(CType(txtVTotal, TextBox).Text.Trim), 2))
                _PARCELA.Origem = origemEntrada
                _AdicionarParcela._Parcela = _PARCELA
                retorno = _AdicionarParcela.AdicionarParcelas
                If retorno = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If

' Both the grid path and the default path reach this point, so the log line is written even if a
' parcel failed to save.
GravaLog:
            _log = New KeyLog
            ' The header built from user code, user name and today's date (passed through
            ' PreparaStringNFe) is the log's third argument.
            Dim _cabecalhoLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação" + " Documento : " + CType(txtDoc, TextBox).Text + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, _cabecalhoLog)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Any exception is logged with its stack trace under the fixed origin "Erros
            ' View.Compras" and then shown to the user.
            _log = New KeyLog
            Dim _aOrigem As String = "Erros View.Compras"
            msgLog = "Erro Origem ParcelasDaCompra" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp + "\LOG\", msgLog, _aOrigem)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clearing the shared fields makes the next call start with fresh objects.
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' retorno is reset first so the Finally block logs only when the Bo reports success. Only
    ''' AdicionarCX_CAIXAExceptions is caught here; other exceptions propagate after Finally clears
    ''' the fields.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA)
        retorno = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo()
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            retorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " + _CX_CAIXA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            _log = New KeyLog
            Dim _aOrigem As String = "Erros View.Compras"
            ' The error log here uses the document text as its origin instead of the method name.
            msgLog = "Erro Origem : " + CType(txtDoc, TextBox).Text + vbCrLf + ex.Message + vbCrLf + ex.StackTrace + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp + "\LOG\", msgLog, _aOrigem)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' A success log is written only when the insert returned True; failures leave only the
            ' message box or the error log.
            If retorno Then
                _log = New KeyLog
                Dim _cabecalhoLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Caixa Venda pela Operação" + " Documento : " + CType(txtDoc, TextBox).Text + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp + "\LOG\", msgLog, _cabecalhoLog)
                _log = Nothing
            Else

            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' documento appears only in the message and the log. The result is the shared retorno, so a
    ''' caught AdicionarCX_PAGASExceptions returns False and writes no log.
    ''' </summary>
    Public Function AdicionoCX_PAGAS(_oCX_PAGAS As CX_PAGAS, documento As String) As Boolean
        retorno = False
        Try
            _AdicionarCX_PAGAS = New AdicionarCX_PAGASBo()
            _CX_PAGAS = _oCX_PAGAS
            _AdicionarCX_PAGAS._CX_PAGAS = _CX_PAGAS
            retorno = _AdicionarCX_PAGAS.AdicionarCX_PAGAS
            If retorno = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Pagas do Documento :  " + documento + " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_PAGASExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If retorno Then
                _log = New KeyLog
                Dim _cabecalhoLog As String = CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Pagas pela Operação" + " Documento : " + documento + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp + "\LOG\", msgLog, _cabecalhoLog)
                _log = Nothing
            Else

            End If
            _AdicionarCX_PAGAS = Nothing
            _CX_PAGAS = Nothing
            GC.Collect()
        End Try
        ' retorno is a form-level field, so callers get the value this call just set.
        Return retorno
    End Function

#End Region

End Class
