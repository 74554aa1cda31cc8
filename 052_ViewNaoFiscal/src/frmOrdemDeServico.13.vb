' Saves a received-payment record through AdicionarCX_RECEBIDASBo and logs the inclusion only when
' the insert succeeds. Errors appear in a modal message box, and the record and business object
' fields hold values only during the call.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports Key.LOG
Imports Financeiro.BLL

Partial Public Class frmOrdemDeServico

    Public Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim sucesso As Boolean = False
        Try
            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo
            _CX_RECEBIDAS = _oCX_RECEBIDAS
            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS
            ' The record must be assigned to the business object first. False means nothing was
            ' inserted.
            sucesso = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS


            If sucesso = False Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If sucesso = True Then
                _log = New KeyLog
                ' The third argument to Log combines the user's code, the user's name and today's
                ' short date.
                Dim pc_ As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, pc_)
                _log = Nothing
            End If
            ' These fields are cleared on success and failure alike.
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
