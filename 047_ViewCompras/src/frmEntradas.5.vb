' Reloads the freight list for the date range, status radio buttons and search criterion chosen on
' screen, then shows the pending, converted and overall totals and binds the result to the freight
' grid. The query goes through a new ObterRelacaoFretesBo built for each call and released in
' Finally. After binding, VerificaDadosGridViewFrete runs, and any exception is shown in a modal
' message box rather than propagated.
Imports System.Windows.Forms
Imports Compras.bll.NotaEntradaBLL
Imports Compras.BLL
Imports Financeiro.BLL
Imports ImportarNFe.BLL
Imports ImportarNFe.Entidades
Imports Key.Entidades
Imports Key.LOG
Imports NFe.Classes
Imports Vendas.BLL
Imports unidanfe
Imports System.Data.SqlClient
Imports View.Compras.My
Imports Extencoes_Solar.Solar.Extencao
Imports PdfSharp
Imports PdfSharp.Pdf
Imports NFe.Convert
Imports Compras.Funcoes
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Fiscal



Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    'Fretes

    Public Sub VerificaFretes()

        Try


            ' Empties the rows of the current table before the query result replaces it.
            dtFretes.Clear()

            dgvScanner.DataSource = dtFretes

            Dim IndexRadioSelecionado As Integer = 0

            ' The checks run in order, so if more than one were checked the last one wins; with
            ' none checked the status stays 0.
            If optTodos.Checked = True Then IndexRadioSelecionado = 0
            If optPendentes.Checked = True Then IndexRadioSelecionado = 1
            If optConvertidos.Checked = True Then IndexRadioSelecionado = 2

            Dim CriterioRazao As String = ""
            ' Only the criterion matching the combo index receives the text, and the rest stay
            ' empty or zero. Index 2 sets no text criterion, and index 3 fills both the second and
            ' third name criteria.
            If SolarComboBox_1.SelectedIndex = 0 Then CriterioRazao = txtCriterio.Text.Trim
            Dim CriterioRazao2 As String = ""
            If SolarComboBox_1.SelectedIndex = 3 Then CriterioRazao2 = txtCriterio.Text.Trim
            Dim CriterioRazao3 As String = ""
            If SolarComboBox_1.SelectedIndex = 3 Then CriterioRazao3 = txtCriterio.Text.Trim
            Dim CriterioCNPJ As String = ""
            If SolarComboBox_1.SelectedIndex = 1 Then CriterioCNPJ = txtCriterio.Text.Trim
            Dim CriterioCFOP As Integer = 0
            If SolarComboBox_1.SelectedIndex = 5 Then
                ' Val reads only a leading number, so "5102abc" gives 5102; text that is not a
                ' positive number leaves CFOP at 0.
                If Val(txtCriterio.Text) > 0 Then CriterioCFOP = Val(txtCriterio.Text.Trim)
            End If
            Dim CriterioVALOR As Double = 0
            If SolarComboBox_1.SelectedIndex = 4 Then
                If IsNumeric(txtCriterio.Text) Then CriterioVALOR = CType(txtCriterio.Text.Trim, Double)
            End If

            _ObterRelacaoFretes = New ObterRelacaoFretesBo

            dtFretes = _ObterRelacaoFretes.ObterRelacaoFretes(CType(FormatDateTime(dtInicioFrete.Text.Trim, DateFormat.ShortDate), Date), CType(FormatDateTime(dtFinFrete.Text.Trim, DateFormat.ShortDate), Date), IndexRadioSelecionado, CriterioRazao, CriterioRazao2, CriterioRazao3, CriterioCNPJ, "", CriterioCFOP, CriterioVALOR, Not optConvertidos.Checked, optConvertidos.Checked, 0, True)

            ' A Nothing result resets all four totals to zero text, including the selected-freight
            ' total.
            If dtFretes Is Nothing Then
                txtFretePendentes.Text = "0,00"
                txtTotalFretesSelecionados.Text = "0,00"
                txtFreteConvertidos.Text = "0,00"
                txtSomaFretesTotal.Text = "0,00"
            Else
                ' Compute returns DBNull when no row has FIM '0', and its ToString is empty, so
                ' the box keeps its previous text.
                Dim ValorTotalPendentes As String = dtFretes.Compute("SUM(Valor)", "FIM='0'").ToString
                If ValorTotalPendentes.Trim <> "" Then txtFretePendentes.Text = FormatNumber(ValorTotalPendentes, 2)

                Dim ValorTotalConvertidos As String = dtFretes.Compute("SUM(Valor)", "FIM='1'").ToString
                If ValorTotalConvertidos.Trim <> "" Then txtFreteConvertidos.Text = FormatNumber(ValorTotalConvertidos, 2)

                txtSomaFretesTotal.Text = FormatNumber(ValorTotalConvertidos.isNumero() + ValorTotalPendentes.isNumero(), 2)

                dgFretes.DataSource = dtFretes

            End If

            Me.VerificaDadosGridViewFrete()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _ObterRelacaoFretes = Nothing

            ' The forced collection runs after every call, whether it succeeded or not.
            GC.Collect()

        End Try

    End Sub

End Class
