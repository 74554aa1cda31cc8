' Lets the user pick a CFOP from a modal lookup form and writes the chosen code and name into
' txtCFOP; the lookup's result travels back through shared fields on frmConsultaCFOP.
Imports Vendas.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports Compras.BLL
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

    Sub ChamaFormPesquisaCFOP()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCFOP = New VIew.Cadastros.frmConsultaCFOP
            oFormCFOP.dtConfigGeral = dtConfigGeral
            oFormCFOP.usuario = usuario
            oFormCFOP.DadosEmpresaLogada = DadosEmpresaLogada
            ' Clearing the shared results first keeps an earlier pick from being reused if this
            ' dialog closes without a selection.
            VIew.Cadastros.frmConsultaCFOP._CCFOP = ""
            VIew.Cadastros.frmConsultaCFOP._NCFOP = ""
            VIew.Cadastros.frmConsultaCFOP.Tipo = ""
            ' The wait screen closes before the modal dialog opens.
            Wait.BLL.Wait.Close()
            oFormCFOP.ShowDialog()
            ' Val returns 0 for a blank or non-numeric code, so the text box keeps its old value.
            If Val(VIew.Cadastros.frmConsultaCFOP._CCFOP) > 0 Then
                txtCFOP.Text = VIew.Cadastros.frmConsultaCFOP._CCFOP.ToString().Trim.ZeroFill(4) & " - " & VIew.Cadastros.frmConsultaCFOP._NCFOP.ToString().Trim
            End If
            cbotpDoc.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

End Class
