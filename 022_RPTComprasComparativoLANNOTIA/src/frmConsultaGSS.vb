' Stand-in, inside this part only, for the group/subgroup/section search form of 046_VIewCadastros
' (VIew.Cadastros.frmConsultaGSS), which this part cannot reference while 046 does not build. It
' holds only what frmParametrosRpt uses. Once 046 builds, delete this file and reference
' 046_VIewCadastros instead.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao

Namespace Global.VIew.Cadastros

    ''' <summary>
    ''' Lists the groups, subgroups or sections (oqueBuscar: GRUPO, SUBGRUPO or SECAO); a double
    ''' click or Enter on a line returns its code, zero-filled to five digits, in _idGSS and its name
    ''' in _nomeGSS, and closes the form. Closing it without a choice leaves _idGSS empty.
    ''' </summary>
    Friend Class frmConsultaGSS
        Inherits Form

        Public Shared oqueBuscar As String
        Public Shared _idGSS As String
        Public Shared _nomeGSS As String
        Public dtConfigGeral As DataTable
        Public usuario As Loguin.Entidades.Key_Usuario
        Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
        Private WithEvents lstResultado As New ListBox

        Public Sub New()
            Text = "Consulta de Grupo, SubGrupo e Seção"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(520, 420)
            lstResultado.Dock = DockStyle.Fill
            lstResultado.Font = New Font(FontFamily.GenericMonospace, 9.0!)
            Controls.Add(lstResultado)
        End Sub

        Private Sub Relaciona() Handles Me.Load
            _idGSS = ""
            _nomeGSS = ""
            Dim oTipo As ObterRelacaoGrupoSubGrupoSecaoBo.Tipo = ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.GRUPO
            Dim cod As String = "CGRU"
            Dim nome As String = "NGRU"
            If oqueBuscar = "SUBGRUPO" Then
                oTipo = ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.SUBGRUPO
                cod = "CSUB"
                nome = "NSUB"
            ElseIf oqueBuscar = "SECAO" Then
                oTipo = ObterRelacaoGrupoSubGrupoSecaoBo.Tipo.SECAO
                cod = "CSEC"
                nome = "NSEC"
            End If
            Try
                Dim bo As New ObterRelacaoGrupoSubGrupoSecaoBo
                bo._GRUSUBSEC = New GRUSUBSEC With {.Id = 0, .nOme = ""}
                For Each linha As DataRow In bo.ObterRelacaoGrupoSubGrupoSecao(oTipo).Rows
                    lstResultado.Items.Add(ExtencaoSolar.ZeroFill(linha(cod).ToString.Trim, 5) & "  " & linha(nome).ToString.Trim)
                Next
            Catch ex As Exception
                Dim frmModalGlobal As Form = New Solar.Core.MetroMessageBox("Erro na Consulta!", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        End Sub

        Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
            If lstResultado.Text.Trim = "" Then Exit Sub
            _idGSS = ExtencaoSolar.Left(lstResultado.Text, 5)
            _nomeGSS = lstResultado.Text.Substring(7).Trim
            Me.Close()
        End Sub

        Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
            If e.KeyCode = Keys.Enter Then lstResultado_DoubleClick(sender, e)
        End Sub
    End Class

End Namespace
