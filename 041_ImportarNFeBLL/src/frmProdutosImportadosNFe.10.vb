' Supports a form that loads the products of an NFe XML file into the dgvProdutos grid and lets
' the user review and link them. Grid edit events share form-level state: ChangedRow,
' lastChangedRowIndex and currentCellValue record whether and where a cell was edited, and cbm and
' tb hold the current editing controls. The import button runs a fixed sequence: it rebuilds the
' grid's table, loads links and formatting, parses the XML into _NFe, and then fills and checks
' the grid. Other handlers ask for permission and confirmation before linking products, open the
' product form, and save CheckBox2 to configuration key 644.
Imports Key.Entidades
Imports Key.LOG
Imports Entidades = Key.Entidades
Imports Cadastro.BLL
Imports VIew.Cadastros
Imports Key.BLL
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Solar.Core

Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Integer codes 0, 1 and 2 for GRUPO, SUBGRUPO and SECAO.
    ''' </summary>
    Public Enum GSS As Integer
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum

    ''' <summary>
    ''' ChangedRow is set by CellValueChanged and cleared here, so it is True only between an edit
    ''' and the validation of that row.
    ''' </summary>
    Private Sub dgvProdutos_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.RowValidated
        If (ChangedRow) Then
            ChangedRow = False
        End If
    End Sub

    Private Sub dgvProdutos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellValueChanged
        ChangedRow = True
    End Sub

    ''' <summary>
    ''' lastChangedRowIndex starts at -1 for each editor shown, and tb_LostFocus or EndEdit
    ''' overwrite it later.
    ''' </summary>
    Private Sub dgvProdutos_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvProdutos.EditingControlShowing
        lastChangedRowIndex = -1

        If (TypeOf (e.Control) Is ComboBox) Then
            cbm = CType(e.Control, ComboBox)
            If (cbm IsNot Nothing) Then
                AddHandler cbm.SelectedIndexChanged, AddressOf cbm_SelectedIndexChanged
            End If
            currentCell = dgvProdutos.CurrentCell

        End If

        ' When the cell holds Nothing, currentCellValue keeps the text it held before.
        If (dgvProdutos.CurrentCell.Value IsNot Nothing) Then
            currentCellValue = dgvProdutos.CurrentCell.Value.ToString()
        End If

        tb = TryCast(e.Control, TextBox)
        If (tb IsNot Nothing) Then
            AddHandler tb.LostFocus, AddressOf tb_LostFocus
        End If
    End Sub

    ''' <summary>
    ''' Example: the cell starts as "10" and the user leaves with "12", so lastChangedRowIndex
    ''' becomes the current row; with "10" it stays -1. changed is set to the text either way.
    ''' </summary>
    Private Sub tb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        tb = TryCast(sender, TextBox)
        If (Not (tb.Text.Equals(currentCellValue))) Then
            lastChangedRowIndex = dgvProdutos.CurrentCell.RowIndex
        End If
        changed = tb.Text
    End Sub

    Private Sub cbm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' BeginInvoke queues EndEdit so it runs after the combo's selection change has finished.
        Me.BeginInvoke(New MethodInvoker(AddressOf EndEdit))

    End Sub

    Private Sub btnImportarNFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportarNFe.Click

        ' The old table is cleared and then replaced by one rebuilt from the grid's current rows,
        ' which is then bound again.
        dtProdutosDGV.Clear()

        dtProdutosDGV = Nothing
        dtProdutosDGV = New DataTable


        dtProdutosDGV = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)
        dgvProdutos.DataSource = dtProdutosDGV
        dgvProdutos.Refresh()

        CarregaVinculosDV()

        PFormataGridViewProdutos()

        ' _NFe must be loaded from the XML at caminhoPadraoDownload before ImportaXMLTela and the
        ' checks that follow it.
        Dim NFe As New NFe.Classes.NFe
        _NFe = CarregarNFDeXML(NFe, caminhoPadraoDownload)


        ImportaXMLTela()


        VerificaDadosDataGridProdutosVenda()

        AjustaGrid()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The wait indicator is closed on every path. The form hides only when
        ' tudoCadastradoeVinculado is True.
        Try
            If tudoCadastradoeVinculado = True Then
                Wait.BLL.Wait.Close()
                Me.Hide()
            Else
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tivemos um Problema.", "Algo não sáiu conforme o esperado, não conseguiremos concluir esta operação.", 6, 0, String.Empty, String.Empty, False, False, String.Empty)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The permission flag is read from the first row of permissaoUsuario.
        If CBool(permissaoUsuario.Rows(0).Item("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
        Else
            '----- SOLIICITAÇÃO DE AUTORIZAÇÃO
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer mesmo que o sistema INCLUA todos os VÍNCULOS dos produtos acima na que estão com a opção VINCULAR NOVO selecionada ?", 5, 0, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()
            Dim dialog1 As DialogResult = frmModalGlobal.DialogResult
            ' Only No cancels. Any other dialog result goes on to VincularProduto(0, "").
            If dialog1 = DialogResult.No Then
                MyBase.[Select]()
                Return
            End If

            VincularProduto(0, "")

        End If

    End Sub


    Private Sub dgvProdutos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProdutos.CellContentClick

    End Sub

    Private Sub EndEdit()
        If Not (cbm Is Nothing) Then
            ' lastChangedRowIndex is set to 1, and a CellEndEdit handler is attached each time a
            ' combo is present.
            lastChangedRowIndex = 1
            AddHandler dgvProdutos.CellEndEdit, AddressOf dgvProdutos_CellEndEdit
        End If
    End Sub

    Private Sub btnProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdutos.Click
        ' The session and configuration values are handed to the product form. ShowDialog blocks
        ' until that form closes.
        Dim teste As New VIew.Cadastros.frmProduto
        teste.executavelUninfe = executavelUninfe
        teste.dtConfigGeral = dtConfigGeral
        teste._pathApp = _pathApp
        teste.permissaoUsuario = permissaoUsuario
        teste.usuario = usuario
        teste.DadosEmpresaLogada = DadosEmpresaLogada
        teste.LinhaConexao = LinhaConexao
        teste.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        teste.ShowDialog()

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub dgvProdutos_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvProdutos.DataError
        Try

        Catch ex As Exception
        End Try

    End Sub

    Private Sub CheckBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Leave
        Try

            Dim Alter_ChaveConfig As Key.BLL.AlterarValorKey_SysBo = New Key.BLL.AlterarValorKey_SysBo
            ' The checkbox state is written as 1 or 0 to configuration key 644. A False result is
            ' turned into an exception so the message box reports it.
            Dim resA As Boolean = Alter_ChaveConfig.AlterarValorKey_Sys(If(CheckBox2.Checked = True, 1, 0), 644)
            If resA = False Then
                Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
            End If

            Dim RVC As Key.BLL.ObterValorChaveConfigBo = New Key.BLL.ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            ' dtConfigGeral is reloaded so later reads see the new value.
            dtConfigGeral = RVC.ObterDadosChave("", "")

            RVC = Nothing
            Alter_ChaveConfig = Nothing

            GC.Collect()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, String.Empty, String.Empty, False, False, String.Empty)
            frmModalGlobal.ShowDialog()

        End Try

        ' These lines run after the Try block even when saving failed, so dv wraps whatever
        ' dtConfigGeral holds at that point. clientePUTO follows the checkbox in either case.
        dv = New DataView(dtConfigGeral)

        If CheckBox2.Checked = True Then
            clientePUTO = True
        Else
            clientePUTO = False
        End If
    End Sub
End Class
