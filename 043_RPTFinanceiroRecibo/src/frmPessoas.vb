' Stand-in, inside this part only, for the people registration form of 046_VIewCadastros
' (VIew.Cadastros.frmPessoas), which this part cannot reference while 046 does not build. It holds
' only what frmRecibo sets; the registration itself is that form's, so this one only says where it
' is. Once 046 builds, delete this file and reference 046_VIewCadastros instead.
Namespace Global.VIew.Cadastros

    Friend Class frmPessoas
        Inherits Form

        Public Shared dt_uninfeEmpresaSelecionada As New DataTable
        Public dtConfigGeral As DataTable
        Public _pathApp As String
        Public executavelUninfe As String
        Public permissaoUsuario As DataTable
        Public usuario As Loguin.Entidades.Key_Usuario
        Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
        Public LinhaConexao As String
        Public pastaUninfedaEmpresaSelecionada As String

        Private Sub frmPessoas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
            Dim frmModalGlobal As Form = New Solar.Core.MetroMessageBox("Cadastro de Pessoas", "O cadastro de pessoas fica no módulo de Cadastros.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Me.Close()
        End Sub
    End Class

End Namespace
