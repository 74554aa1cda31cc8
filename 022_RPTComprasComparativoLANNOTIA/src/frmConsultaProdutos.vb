' Stand-in, inside this part only, for the product search form of 046_VIewCadastros
' (VIew.Cadastros.frmConsultaProdutos), which this part cannot reference while 046 does not build.
' It holds only what frmParametrosRpt uses. Once 046 builds, delete this file and reference
' 046_VIewCadastros instead.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Namespace Global.VIew.Cadastros

    ''' <summary>
    ''' Lists the products; a double click or Enter on a line returns its code in _CProd and its
    ''' name in _NProd, and closes the form. Closing it without a choice leaves _CProd at 0.
    ''' </summary>
    Friend Class frmConsultaProdutos
        Inherits Form

        Public dtConfigGeral As DataTable
        Public usuario As Loguin.Entidades.Key_Usuario
        Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
        Public _CProd As Integer
        Public _NProd As String
        Private WithEvents lstResultado As New ListBox

        Public Sub New()
            Text = "Consulta de Produtos"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(640, 420)
            lstResultado.Dock = DockStyle.Fill
            lstResultado.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            Controls.Add(lstResultado)
        End Sub

        Private Sub Relaciona() Handles Me.Load
            Try
                Dim bo As New ObterRelacaoProdutosBo
                bo._PRODUTO = New PRODUTO
                For Each linha As DataRow In bo.ObterRelacaoProdutos("").Rows
                    lstResultado.Items.Add(ExtencaoSolar.ZeroFill(linha("CProd").ToString.Trim, 5) & " " & linha("NProd").ToString.Trim)
                Next
            Catch ex As Exception
                Dim frmModalGlobal As Form = New Solar.Core.MetroMessageBox("Erro na Consulta!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End Sub

        Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
            If lstResultado.Text.Trim = "" Then Exit Sub
            _CProd = CInt(Val(ExtencaoSolar.Left(lstResultado.Text, 5)))
            _NProd = lstResultado.Text.Substring(6).Trim
            Me.Close()
        End Sub

        Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
            If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(sender, e)
        End Sub
    End Class

End Namespace
