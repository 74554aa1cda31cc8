' Form logic that moves the window by dragging any of three controls, adds rows to the scanner
' grid, fills the account text box from a management-account lookup, and saves new or changed cash
' entries through the finance business layer. It also reads the user's module permissions, fetches
' a random document number for cash entries, styles the grid and fades the form in. The drag
' handlers share the drag, mousex and mousey fields. The cash methods share _CX_CAIXA and write a
' log line only when the save returns True. Most failures are shown in the modal frmModalGlobal
' box instead of reaching the caller.
Imports System.Data.SqlClient

Imports Key.LOG

Imports Solar.Core

Imports Extencoes_Solar.Solar.Extencao

Imports Key.LOG.KeyLog

Imports Cadastro.BLL
Imports Cadastro.Entidades
Imports Cadastro.Exceptions
Imports Cadastro.Todos

Imports COMPRAS.BLL
Imports COMPRAS.Entidades
Imports COMPRAS.Exceptions

Imports Financeiro.BLL
Imports Financeiro.Entidades
Imports Financeiro.Exceptions

Imports Key.BLL
Imports Key.Entidades
Imports Key.Entidades.Key.Entidades
Imports Key.Exceptions

Partial Public Class frmConcChequeTerceiros
    Inherits System.Windows.Forms.Form

    Private WithEvents SolarLabel13 As Solar.Core.SolarLabel
    Public WithEvents txtCDest As Solar.Core.SolarTextBox_
    Private WithEvents SolarLabel11 As Solar.Core.SolarLabel
    Public WithEvents cboBanco As Solar.Core.SolarComboBox_
    Public WithEvents cboStatus As Solar.Core.SolarComboBox_
    Public WithEvents SolarTextBox_1 As Solar.Core.SolarTextBox_
    Private WithEvents SolarUIButtonRodape9 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape1 As Solar.Core.SolarUIButtonRodape
    Private WithEvents SolarUIButtonRodape2 As Solar.Core.SolarUIButtonRodape
    Public WithEvents txtEnv As Solar.Core.SolarTextBox_

    ' variaveis responsáveis por definir os limites no drag

    ' variavel responsavel por definir o tipo de operação de registro
    Private registro As String

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, _
      ByVal e As MouseEventArgs)
        ' Releasing the button clears the shared flag, so later mouse moves no longer shift the
        ' form.
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        ' The form's corner follows the cursor while keeping the offset saved on MouseDown; with
        ' mousex 50 and the cursor at X 200, Left becomes 150.
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        drag = True
        ' Saves the distance from the form's corner to the cursor so the grab point stays under
        ' the pointer; with Left 100 and cursor X 150, mousex is 50.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, _
      ByVal e As MouseEventArgs)
        ' Same release logic as the picture box, using the same drag flag.
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        ' Same grab logic as the picture box, so a drag started on either control moves the form
        ' the same way.
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, _
      ByVal e As MouseEventArgs)
        ' Same release logic as the other two drag sources.
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, _
    ByVal e As MouseEventArgs)
        ' Same grab logic as the other two drag sources, all writing the same mousex and mousey.
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#Region "M E T O D O S"

    Public Sub AdicionaProdutoNoGrid(ByVal Doc As String, ByVal Origem As String, ByVal Caminho As String, ByVal DMov As String, ByVal TipoAnexo As String)
        Try
            With Me.dgvScanner
                ' Rows.Add returns the new row's index, so the cells filled below belong to the
                ' row just added. The five cell names must exist as grid columns, or the lookup
                ' throws and the error box is shown.
                Dim RowIndex As Integer = .Rows.Add
                .Rows(RowIndex).Cells("Doc").Value = Doc
                .Rows(RowIndex).Cells("Origem").Value = Origem
                .Rows(RowIndex).Cells("Caminho").Value = Caminho
                .Rows(RowIndex).Cells("DMov").Value = DMov
                .Rows(RowIndex).Cells("TipoAnexo").Value = TipoAnexo
            End With

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 02, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after every call, even when adding the row failed.
            VerificaDados()
        End Try
    End Sub

    Public Sub RelacaoContas(ByVal CConta As Integer, ByVal _DC As DC)
        Try
            ' A code of zero or less returns early, leaving txtCConta and dtContas unchanged.
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
            ' The side argument is "C" only when _DC's text is "C". Any other value is sent as
            ' "D".
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", If(_DC.ToString = "C", "C", "D"), "A", "", Nothing, "")
            If dtContas Is Nothing Then
                ' A Nothing result is turned into the lookup exception, so the caller sees the
                ' account-specific message instead of the general one.
                Throw New ObterRelacaoContaGerencialExceptions
            Else
                If dtContas.Rows.Count > 0 Then
                    ' Only the first returned row is used: its code goes through ZeroFill with
                    ' width 5, then a hyphen and the account name are appended.
                    Me.txtCConta.Text = ZeroFill(dtContas.Rows(0)("CCOnta").ToString.Trim, 5) & "-" & dtContas.Rows(0)("NCOnta").ToString.Trim
                End If
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & Chr(13) & Chr(10) & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 02, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is dropped and a collection is forced whether or not the lookup
            ' succeeded.
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As Key.Entidades.CX_CAIXA, ByVal sTipoDoc As String, ByVal sDoc As String)
        Dim LogOk As Boolean = False
        Try
            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo
            ' The entity is kept in the shared _CX_CAIXA field so the failure message and the
            ' Finally block can read it. It is cleared again in Finally.
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            ' True means the entry was saved. False shows the message below, and no log is
            ' written.
            LogOk = _AdicionarCX_CAIXA.AdicionarCX_CAIXA


            If LogOk = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If LogOk = True Then
                '------------------------------------------------------------------------------------------------
                ' MONTAGEM DO LOG
                '------------------------------------------------------------------------------------------------
                _log = New KeyLog()
                ' Log header: user code, user name and the short date passed through
                ' PreparaStringNFe.
                Dim head As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' Pipe-separated log record: action with document type and number, application
                ' user, Windows user name and full timestamp.
                MSGLOG = "Incluiu Caixa Venda pela Operação Documento " & sTipoDoc & " " & sDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", MSGLOG, head)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub AlterarMovimentoCaixa(ByVal _oCX_CAIXA As Key.Entidades.CX_CAIXA, ByVal sTipoDoc As String, ByVal sDoc As String)
        Dim LogOk As Boolean = False
        Try
            ' Follows the same flow as AdicionarMovimentoCaixa but calls the change routine, and
            ' on success it also shows a confirmation box.
            _AlterarCX_CAIXA = New Global.Financeiro.BLL.AlterarCX_VENDABo
            _CX_CAIXA = _oCX_CAIXA
            _AlterarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            ' The same text is shown as for an inclusion, so a failed change reads as a failed
            ' inclusion.
            LogOk = _AlterarCX_CAIXA.AlterarCX_CAIXA("")


            If LogOk = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Lançamento Registrado com Sucesso !!!" & Chr(13) & Chr(10) & "Você já pode voltar ao Trabalho.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Global.Financeiro.BLL.AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' As with inclusion, a log line is written only after a successful save.
            If LogOk = True Then
                '------------------------------------------------------------------------------------------------
                ' MONTAGEM DO LOG
                '------------------------------------------------------------------------------------------------
                _log = New KeyLog()
                Dim head As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                MSGLOG = "Alterou Caixa Venda pela Operação Documento " & sTipoDoc & " " & sDoc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", MSGLOG, head)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first so that a failed lookup returns Nothing instead of a result left from an
        ' earlier call.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            ' Permissions are read for the current user on the "FLUXO" module. Errors are shown
            ' and Nothing is returned.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 02, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function
    Private Sub PFormataGridView()
        With Me.dgvScanner
            ' With auto-generation off, the grid keeps only the columns defined on the form, which
            ' are the names AdicionaProdutoNoGrid writes to.
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            ' DEFININDO COR E FONTES DAS LINHAS E CELULAS

            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            ' Alternating row colours make adjacent rows easier to tell apart.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            ' This later assignment is the grid colour that applies, since it replaces the blue
            ' set above.
            .GridColor = Color.Silver

            'formatando cabeçalhos das linhas
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Drawing.Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    Public Function ObtemCodigoDoc() As String
        ' Setting the function name first makes an exception return String.Empty, because the
        ' Catch block has no Return.
        ObtemCodigoDoc = String.Empty
        Dim _VerificarSeoNumeroOrigemEstaUsadoBo As New Global.Financeiro.BLL.VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim cNumero As String = ""
            ' The number comes from the finance layer's random-number routine, keyed by the
            ' CX_CAIXA table name.
            cNumero = _VerificarSeoNumeroOrigemEstaUsadoBo.ObterNumeroRandonico("CX_CAIXA")

            Return cNumero

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 02, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _VerificarSeoNumeroOrigemEstaUsadoBo = Nothing
        End Try
    End Function

    Sub fade_in()
        Dim i As Double = 0
        ' Opacity takes the values 0, 0.5 and 1.0. The next value, 1.5, fails the 1.1 test and
        ' ends the loop, so the fade has three steps.
        Do
            Me.Opacity = i
            ' Refresh repaints at each step, because the sleeping loop blocks the UI thread and
            ' the form would not repaint otherwise.
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop While i <= 1.1
    End Sub
#End Region

End Class
