' Helper routines for an accounts payable form. They load managerial accounts into dtContas, read
' the user's permissions for the "APAGAR" module, and insert cash (CX_CAIXA) and paid-account
' (CX_PAGAS) records, writing a log line after each successful insert. Other helpers place,
' maximize and fade in the window. State is shared through class fields such as usuario,
' frmModalGlobal, _pathApp and the business-object fields. Each business object is created per
' call and set to Nothing in Finally.
Imports Cadastro.BLL
Imports RPT.Financeiro.Apagar_1
Imports Financeiro.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports GENERIC.BLL
Imports Solar.Core
Imports ClosedXML.Excel
Imports Solar.Form.Base

Partial Public Class minhasuperrola
    Inherits System.Windows.Forms.Form

#Region " DECLARACOES "

#Region " CONTROLES "

#End Region

#Region " CLASSES "

#End Region

#Region " ENTIDADES "

#End Region

#Region " VARIAVEIS "
#End Region

#Region " PUBLICAS "

#End Region

#End Region

#Region " METODOS "
    ''' <summary>
    ''' Fills dtContas for one account code. A Nothing result is raised as the typed exception so
    ''' that it shows the same message as a failed query. Passing mostrarErro False suppresses every
    ''' dialog.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer, Optional ByVal mostrarErro As Boolean = True)

        Try
            ' A code of zero or less returns at once and leaves dtContas holding whatever it had
            ' before.
            If Val(CConta) <= 0 Then Exit Sub
            'cria instancia da classe para validar o campo
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
            ' executa o metodo de verificação de uusor e validação 
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "D", "A", "", False, "")

            If dtContas Is Nothing Then
                Throw New ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Finally
            ' Runs on every path, including the early Exit Sub, so the business object is always
            ' released.
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Sub CentralizaForm()
        ' Centers on the primary screen. For example, a screen 1080 high and a form 600 high gives
        ' Top = 240. The Double quotient is converted back to Integer.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    Private Sub Maximizar()

        ' Uses the screen that contains the form's current location, sized to its working area,
        ' which excludes the taskbar.
        Dim frm As Screen = Screen.FromPoint(Location)

        Me.Size = frm.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    Public Sub fade_in()

        ' The loop runs three times with opacity 0, 0.5 and 1.0. After the third pass i becomes
        ' 1.5, which ends the loop.
        Dim i As Double
        i = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub
#End Region
#Region "METODOS DALETA"
    ''' <summary>
    ''' Returns the permission table for usuario.CUsuario. It returns Nothing when the query fails,
    ''' so callers must check for Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable

        ' Cleared first so that a failed query cannot return a table from an earlier call.
        permissaoUsuario = Nothing

        Try
            ' The inner Try catches the module-permission exception with its own message. Any
            ' other exception falls through to the outer Catch.
            Try
                'cria instancia da classe de requisição de permissão
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo

                ' recebe a permissão do usuario/grupo selecionado
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "APAGAR", 0)

            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario

    End Function

    ''' <summary>
    ''' Hands the entity to the business object and returns its success flag. The failure message
    ''' shows the entity's Doc, while the Doc parameter appears only in the log text.
    ''' </summary>
    Public Function AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, ByVal Doc As String) As Boolean
        ' ex is a success flag, not an exception. It starts False, so a thrown
        ' AdicionarCX_CAIXAExceptions also returns False. Other exception types propagate after
        ' Finally runs.
        Dim ex As Boolean = False
        Try

            ' cria instancia da classe
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            ' popula eentidade com os dados do formulario
            _CX_CAIXA = _oCX_CAIXA
            ' The entity must be assigned to the business object before the insert call, because
            ' the call takes no arguments.
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            'realiza a insersão no banco de dados 
            ex = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()

            If ex = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch p As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", p.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Logs only on success. UsuarioLOG joins the user's code, name and short date after
            ' PreparaStringNFe, and the entry is written under _pathApp\LOG\.
            If ex = True Then
                _log = New KeyLog
                Dim UsuarioLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, UsuarioLOG)
                _log = Nothing
            End If

            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try

        Return ex
    End Function
    ''' <summary>
    ''' Follows the same pattern as AdicionarMovimentoCaixa for paid-account records. Here the
    ''' failure message uses the doc parameter instead of the entity's field.
    ''' </summary>
    Public Function AdicionoCX_PAGAS(ByVal _oCX_PAGAS As CX_PAGAS, ByVal doc As String) As Boolean
        Dim ex As Boolean = False

        Try

            ' cria instancia da classe
            _AdicionarCX_PAGAS = New AdicionarCX_PAGASBo()

            ' popula eentidade com os dados do formulario
            _CX_PAGAS = _oCX_PAGAS
            _AdicionarCX_PAGAS._CX_PAGAS = _CX_PAGAS

            'realiza a insersão no banco de dados 
            ex = _AdicionarCX_PAGAS.AdicionarCX_PAGAS()

            If ex = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Pagas do Documento :  " & doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch p As AdicionarCX_PAGASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", p.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Writes the log only when the insert returned True, with the same user and date
            ' format as the cash insert.
            If ex = True Then
                _log = New KeyLog
                Dim UsuarioLOG As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Contas Pagas pela Operação Documento : " & doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, UsuarioLOG)
                _log = Nothing
            End If

            _AdicionarCX_PAGAS = Nothing
            _CX_PAGAS = Nothing
            GC.Collect()
        End Try
        Return ex
    End Function


#End Region

End Class
