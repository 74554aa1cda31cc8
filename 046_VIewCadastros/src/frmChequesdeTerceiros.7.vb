' Lists third-party cheques and prints them. Two radio options reload the list through
' Relaciona(0), and the date field's Enter handler fills in today when it holds no valid date. The
' print button copies the logged-in company's data and the grid's cheque rows into two tables of a
' new DataSet, which is handed to the cheque report form. A wait dialog is shown while that form
' loads and is closed on every exit path.
Imports RPT.Ficha.Pessoa.dsDiversos
Imports RPT.Ficha.Pessoa.Util
Imports Wait.BLL
Imports Key.Entidades
Imports System.Data.SqlClient
Imports System.Math
Imports System.Security.Cryptography
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Loguin.Entidades

Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    Private Sub mskDEnv_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        ' A date already typed is kept. Only an empty or unparsable entry gets today's date, with
        ' the dd/MM/yyyy display format.
        If IsDate(mskDEnv.Text) Then
            Exit Sub
        End If

        mskDEnv.CustomFormat = "dd/MM/yyyy"
        mskDEnv.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
    End Sub


    Private Sub optApenasNaoEnviados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optApenasNaoEnviados.Click
        Relaciona(0)
    End Sub

#Region "IMPRIMIR"

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' New tables are created on each click because a DataTable can belong to only one DataSet,
        ' and these tables are added to a fresh DataSet further down.
        dtCheques = New RPT.Ficha.Pessoa.dsDiversos.dtChequesDataTable
        dtempresa = New RPT.Ficha.Pessoa.dsDiversos.dtEmpresaDataTable

        Try

            Dim ds As New DataSet
            Dim Row As DataRow


            Row = dtempresa.NewRow
            Row("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            Row("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            Row("End") = DadosEmpresaLogada.End.ToString.Trim
            Row("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            Row("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            Row("UF") = DadosEmpresaLogada.UF.ToString.Trim
            Row("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            Row("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            Row("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The CGC value is shown as a CNPJ when it passes CNPJ validation after being stripped
            ' by PreparaStringNFe. Otherwise it is formatted as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) Then
                Row("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                Row("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            Row("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtempresa.Rows.Add(Row)
            dtempresa.AcceptChanges()

            ' Each grid row becomes one report row, with each cell copied as text. A cell holding
            ' Nothing makes ToString throw, which ends in the error message box below.
            For i As Integer = 0 To dgvFolhas.RowCount - 1

                Row = dtCheques.NewRow

                Row("Portador") = dgvFolhas.Rows(i).Cells("NPort").Value.ToString
                Row("Vencimento") = dgvFolhas.Rows(i).Cells("DVenc").Value.ToString
                Row("Banco") = dgvFolhas.Rows(i).Cells("Banco").Value.ToString
                Row("Valor") = dgvFolhas.Rows(i).Cells("Valor").Value.ToString
                Row("Cheque") = dgvFolhas.Rows(i).Cells("Doc").Value.ToString

                dtCheques.Rows.Add(Row)
                dtCheques.AcceptChanges()

            Next

            ds = Nothing
            ds = New DataSet

            ' Any wait dialog already open is closed before the loading message is shown.
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & _
                               "Carregando Formulário de parâmetros.")

            ds.Tables.Add(dtCheques)
            ds.Tables.Add(dtempresa)
            ds.AcceptChanges()

            Dim setChequs As New RPT.Ficha.Pessoa.frmPrintCheques
            setChequs.executavelUninfe = executavelUninfe

            Dim frm As New RPT.Ficha.Pessoa.frmPrintCheques(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao,
                                               "Cheques ", "de Terceiros ", "Cheques", True, "Cheques de Terceiros", Nothing, dtConfigGeral, ds)
            ShowInTaskbar = False
            frm.Show()

            Wait.BLL.Wait.Close()

        Catch ex As Exception
            Wait.BLL.Wait.Close()

            frmModalGlobal = New MetroMessageBox("Erro ao Imprimir .", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Close also runs here, so the wait dialog is closed even when an error has been
            ' reported.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Performs the same reload as the not-sent option, passing 0 to Relaciona.
    ''' </summary>
    Private Sub optTodosCarteira_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTodosCarteira.Click
        Relaciona(0)
    End Sub

End Class
