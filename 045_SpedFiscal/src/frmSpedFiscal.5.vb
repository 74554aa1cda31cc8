' Handles events on the SPED fiscal form: saving configuration keys, keeping the period and
' inventory fields in step, and building the output file path before generating the file. The
' key-saving handlers write a value through AlterarValorKey_SysBo and then reload the shared
' dtConfigGeral table, so later reads see the new value. The start date drives the end date and
' the inventory option, and btnTransportador_Click writes the shared caminhoEFD path before
' calling GerarArquivo.
Imports System.IO
Imports System.Reflection
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Partial Public Class frmSpedFiscal
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Private Sub txtVersao_Leave(sender As Object, e As EventArgs) Handles txtVersao.Leave
        Dim _alterarBO As New AlterarValorKey_SysBo
        Dim retorno As Boolean

        ' Val returns 0 for empty or non-numeric text, so 0 is what gets written to key "500" in
        ' that case.
        retorno = _alterarBO.AlterarValorKey_Sys(Val(txtVersao.Text.Trim()), "500")

        If retorno = False Then
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos altear o valor da chave de configuração.")
            frmModalGlobal.ShowDialog()

            Return
        End If

        ' On success the whole configuration table is reloaded so the cached dtConfigGeral matches
        ' the stored key. On failure the message is shown and the old table stays.
        Dim _ChaveBo As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ChaveBo.ObterDadosChave

        _ChaveBo = Nothing
        _alterarBO = Nothing
        GC.Collect()
    End Sub

    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged
        Dim data As Date
        data = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)

        Dim mes As String = ""
        mes = Format(data, "MM")

        Dim ano As String = ""
        ano = Format(data, "yyyy")

        ' A February start selects inventory item 0 and checks optInventS; any other month selects
        ' item 5.
        If (Val(mes) = 2) Then
            cmb_Movimento_Inventario.SelectedIndex = 0
            optInventS.Checked = True
        Else
            cmb_Movimento_Inventario.SelectedIndex = 5
        End If

        ' The end date follows the start date. For example, a start of 10/02 becomes an end of
        ' 28/02 or 29/02, whichever day UltimoDiaMes returns.
        dtFim.Value = FormatDateTime(UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)
    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Dim data As Date
        data = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)

        Dim mes As String = ""
        mes = Format(data, "MM")

        Dim ano As String = ""
        ano = Format(data, "yyyy")

        ' Repeats the month rule from dtInicio_ValueChanged but leaves optInventS and dtFim as
        ' they are.
        If (Val(mes) = 2) Then
            cmb_Movimento_Inventario.SelectedIndex = 0
        Else
            cmb_Movimento_Inventario.SelectedIndex = 5
        End If
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        Dim _alterarBO As New AlterarValorKey_SysBo
        Dim retorno As Boolean

        ' Writes 1 to key "170", the same write RadioButton1_Click makes.
        retorno = _alterarBO.AlterarValorKey_Sys(1, "170")

        If retorno = False Then
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos altear o valor da chave de configuração.")
            frmModalGlobal.ShowDialog()

            Return
        End If

        Dim _ChaveBo As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ChaveBo.ObterDadosChave

        _ChaveBo = Nothing
        _alterarBO = Nothing
        GC.Collect()
    End Sub

    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click

        End

    End Sub

    Private Sub btnTransportador_Click(sender As Object, e As EventArgs) Handles btnTransportador.Click
        Dim caminhoSaidas As String
        caminhoSaidas = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim().ToUpper())

        ' The path is upper-cased, so "DEBUG" is found in any case. For example, C:\App\bin\Debug
        ' becomes C:\APP\BIN\EFD. A path without DEBUG keeps the executable's own folder.
        caminhoEFD = caminhoSaidas.ToUpper.Replace("DEBUG", "EFD")

        If Not Directory.Exists(caminhoEFD) Then
            Directory.CreateDirectory(caminhoEFD)
        End If

        Dim mesAno As String
        mesAno = Month(FormatDateTime(dtInicio.Value, DateFormat.ShortDate))
        ' Builds MMYYYY from the start date. For example, March 2024 gives "03" & "2024" =
        ' "032024".
        mesAno = ZeroFill(mesAno, 2) & Year(dtInicio.Value)

        Dim Msg As String

        Try
            ' Reading DadosEmpresaLogada.CGC throws when no company is loaded. The catch turns
            ' that into a prompt to choose one, and the method returns before GerarArquivo runs.
            caminhoEFD += "\" & mesAno & "_" & DadosEmpresaLogada.CGC & ".txt"
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Você precisa escolher uma empresa antes de prosseguir.")
            frmModalGlobal.ShowDialog()
            Return
        End Try
        txtEFD.Text = caminhoEFD


        GerarArquivo()

        ' The tooltip reads contaC100 and somaValorC100 only after GerarArquivo returns.
        Msg = "Registros de Saídas : " & contaC100 & " R$ : " & FormatNumber(somaValorC100, 2)
        ToolTip1.SetToolTip(picInfoCoi, Msg)

    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        Dim _alterarBO As New AlterarValorKey_SysBo
        Dim retorno As Boolean

        retorno = _alterarBO.AlterarValorKey_Sys(1, "170")

        If retorno = False Then
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos altear o valor da chave de configuração.")
            frmModalGlobal.ShowDialog()

            Return
        End If

        Dim _ChaveBo As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _ChaveBo.ObterDadosChave

        _ChaveBo = Nothing
        _alterarBO = Nothing
        GC.Collect()
    End Sub

    Private Sub optInventS_Click(sender As Object, e As EventArgs) Handles optInventS.Click
        cmb_Movimento_Inventario.SelectedIndex = 0
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only managed components are disposed, and only when called from Dispose. The base
            ' call in Finally runs even if that step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
