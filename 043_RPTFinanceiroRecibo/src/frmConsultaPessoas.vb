' Stand-in, inside this part only, for the people search form of 046_VIewCadastros
' (VIew.Cadastros.frmConsultaPessoas), which this part cannot reference while 046 does not build.
' It holds only what frmRecibo uses. Once 046 builds, delete this file and reference
' 046_VIewCadastros instead.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Namespace Global.VIew.Cadastros

    ''' <summary>
    ''' Lists the registered people; a double click or Enter on a line returns the person's code,
    ''' zero-filled to five digits, in CClifor and the name in NClifor, and closes the form.
    ''' Closing it without a choice leaves CClifor Nothing.
    ''' </summary>
    Friend Class frmConsultaPessoas
        Inherits Form

        Public dtConfigGeral As DataTable
        Public usuario As Loguin.Entidades.Key_Usuario
        Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
        Public CClifor, NClifor As String
        Private WithEvents lstResultado As New ListBox

        Public Sub New()
            Text = "Consulta de Pessoas"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(640, 420)
            lstResultado.Dock = DockStyle.Fill
            lstResultado.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            Controls.Add(lstResultado)
        End Sub

        Private Sub Relaciona() Handles Me.Load
            Try
                Dim bo As New ObterRelacaoClientesBo
                bo._Pessoa = New Pessoa
                bo._Cliente = New Cliente
                bo._Funcionario = New Funcionario
                bo._Fornecedor = New Fornecedor
                For Each linha As DataRow In bo.ObterRelacaoClientes("", Nothing, "").Rows
                    lstResultado.Items.Add(ExtencaoSolar.ZeroFill(linha("CClifor").ToString.Trim, 5) & " " & linha("NClifor").ToString.Trim)
                Next
            Catch ex As Exception
                Dim frmModalGlobal As Form = New Solar.Core.MetroMessageBox("Erro na Consulta de Pessoas", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End Sub

        Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
            If lstResultado.Text.Trim = "" Then Exit Sub
            CClifor = ExtencaoSolar.Left(lstResultado.Text, 5)
            NClifor = lstResultado.Text.Substring(6).Trim
            Me.Close()
        End Sub

        Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
            If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(sender, e)
        End Sub
    End Class

End Namespace
