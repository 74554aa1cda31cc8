' Declares helper types and two event handlers for the frmNFSe form. One handler saves the nnTempo
' value through the key-settings business object when the control loses focus, then rebuilds the
' dv view over dtConfigGeral. The other switches the transmission environment between production
' and homologation when lblAmbiente is double-clicked. Each switch writes the matching code into
' the first row of dt_uninfeEmpresaSelecionada and appends a log entry under the application's LOG
' folder.
Imports Solar.Fiscal
Imports Key.Entidades
Imports Loguin.Entidades
Imports View.Cadastros
Imports Cadastro.BLL
Imports ViewUtil.Uteis
Imports ViewUtil.Uteis.infoMsg
Imports ViewUtil.Uteis.oEstadoTela
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports DFe.Classes.Entidades
Imports DFe.Classes

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Plain property holder with no behaviour of its own.
    ''' </summary>
    Public Class ProdES
        Public Property CProd As Int32
        Public Property Saldo As Double
        Public Property Retirado As Double
        Public Property id As Int32
        Public Property completo As Boolean
        Public Property Doc As String
    End Class

    ''' <summary>
    ''' The explicit values keep each member's numeric code fixed even if members are reordered.
    ''' </summary>
    Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
    End Enum


    Enum Canceladas
        Sim = 0
        Nao = 1
        Todas = 2
    End Enum

    Enum TipoPessoa
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum

    Private Sub nnTempo_Leave(sender As Object, e As EventArgs)
        Try
            _AlterarValorKey_Sys = New Key.BLL.AlterarValorKey_SysBo

            ' Val turns the control's value into a Double, which is passed together with key
            ' identifier 223.
            Dim resp_999 As Boolean = _AlterarValorKey_Sys.AlterarValorKey_Sys(Val(nnTempo.Value), 223)

        Catch ex As Exception
        Finally
            ' Finally drops the business object reference whether or not the update threw.
            _AlterarValorKey_Sys = Nothing
            GC.Collect()
        End Try

        ' Still reached when the update fails, because the Catch swallows the exception.
        dv = New DataView(dtConfigGeral)

    End Sub

    Private Sub lblAmbiente_DoubleClick(sender As Object, e As EventArgs) Handles lblAmbiente.DoubleClick

        ' Homologação is tested first. Label text containing neither word leaves the label, the
        ' table and the log untouched.
        If lblAmbiente.Text.Trim.Contains("Homologação") Then

            lblAmbiente.Text = "Ambiente:  1-Produção"
            ' Stores the string "1" in the first row, so the table must hold at least one row or
            ' Rows(0) throws.
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "1"
            _log = New Key.LOG.KeyLog
            ' Names the log entry from user code, user name and the culture-dependent short date,
            ' passed through PreparaStringNFe.
            Dim meuDoc As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " &
                                             (FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString().PreparaStringNFe(True, True)

            ' Pipe-separated fields: the action, code-name, Windows user name and full timestamp.
            msgLog = "Alterou modo de Transmissão para Produção. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" _
            & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, meuDoc)
            _log = Nothing
            GC.Collect()

        ElseIf lblAmbiente.Text.Trim.Contains("Produção") Then

            lblAmbiente.Text = "Ambiente:  2-Homologação"
            ' Mirrors the production branch but stores "2".
            dt_uninfeEmpresaSelecionada.Rows(0).Item("AmbienteCodigo") = "2"
            _log = New Key.LOG.KeyLog
            Dim meuDoc As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " &
                                             (FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString().PreparaStringNFe(True, True)

            msgLog = "Alterou modo de Transmissão para Homologação. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" _
            & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, meuDoc)
            _log = Nothing
            GC.Collect()

        End If

    End Sub
End Class
