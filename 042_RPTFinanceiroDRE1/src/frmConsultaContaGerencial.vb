' Stand-in, inside this part only, for the chart-of-accounts search form of 046_VIewCadastros
' (VIew.Cadastros.frmConsultaContaGerencial), which this part cannot reference while 046 does not
' build. It holds only what frmParametro uses. Once 046 builds, delete this file and reference
' 046_VIewCadastros instead.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Namespace Global.VIew.Cadastros

    ''' <summary>
    ''' Lists the management accounts of the nature in cboClass (CRÉDITO or DÉBITO) and the type in
    ''' cboTipo (AGRUPADORA or ANALÍTICA; any other text lists all); a double click or Enter on a
    ''' line returns its code, zero-filled to five digits, in CCOnta and its name in NCOnta, and
    ''' closes the form. Natu stays empty: an account chosen here is read by its code.
    ''' </summary>
    Friend Class frmConsultaContaGerencial
        Inherits Form

        Public dtConfigGeral As DataTable
        Public usuario As Loguin.Entidades.Key_Usuario
        Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
        Public CCOnta As String
        Public NCOnta As String
        Public Natu As String
        Public cboClass As New ComboBox
        Public cboTipo As New ComboBox
        Private WithEvents lstResultado As New ListBox

        Public Sub New()
            Text = "Consulta de Contas Gerenciais"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(640, 420)
            lstResultado.Dock = DockStyle.Fill
            lstResultado.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            Controls.Add(lstResultado)
        End Sub

        Private Sub Relaciona() Handles Me.Load
            Try
                Dim str_natureza As String = ""
                If cboClass.Text.Trim = "DÉBITO" Then
                    str_natureza = "D"
                ElseIf cboClass.Text.Trim = "CRÉDITO" Then
                    str_natureza = "C"
                End If
                Dim str_tipo As String = ""
                If cboTipo.Text.Trim = "AGRUPADORA" Then
                    str_tipo = "S"
                ElseIf cboTipo.Text.Trim = "ANALÍTICA" Then
                    str_tipo = "A"
                End If
                Dim dt_ As DataTable = New ObterRelacaoContaGerencialBo().ObterRelacaoContaGerencial(0, 0, "", "", "", "", "", str_natureza, str_tipo, "", Nothing, "")
                For Each TLinha As DataRow In dt_.Rows
                    lstResultado.Items.Add(ExtencaoSolar.ZeroFill(TLinha.Item("CConta").ToString, 5) & " " & TLinha.Item("NConta").ToString.Trim)
                Next
            Catch ex As Exception
                Dim frmModalGlobal As Form = New Solar.Core.MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End Sub

        Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
            If lstResultado.Text.Trim = "" Then Exit Sub
            CCOnta = ExtencaoSolar.Left(lstResultado.Text, 5)
            NCOnta = lstResultado.Text.Substring(6).Trim
            Me.Close()
        End Sub

        Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
            If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(sender, e)
        End Sub
    End Class

End Namespace
