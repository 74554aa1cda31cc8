' Code-behind for the permissions form. It saves a user's record (insert, update, status change)
' and each module permission through business-layer objects, and writes an audit line to
' _pathApp\LOG\ after each save that succeeds. It also fills the module, user and permission
' checklists and looks up a person chosen in a search dialog. Most methods share form-level
' fields: the business object they create, retorno for the result, and dtModulo, dtPermis,
' dtUsuario and dtPessoa for query results. Errors are caught and shown in a MetroMessageBox
' instead of being thrown, so callers see only a False or empty result.
Imports Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Cadastro.BLL

Partial Public Class frmPermiss
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Updates the user identified by txtCUsuario with the form's field values. The password goes
    ''' through EncryptINI with a fixed key. Only the first five characters of txtCClifor are kept,
    ''' which is the code that ChamaFormPesquisaPessoa writes before the dash. The Jet OLE DB
    ''' provider prefix is removed from LinhaConexao, so only the data source path is passed.
    ''' </summary>
    Public Sub AlteraDados()
        Try
            _AlterarDadosKey_Usuario = New AlterarDadosKey_UsuarioBo()
            ' CDate throws when txtDVenc holds no valid date, and the Catch below shows that
            ' error. FormatDateTime with 2 turns a valid date into its short date text.
            ' cboAdm.SelectedIndex is -1 when nothing is selected.
            retorno = _AlterarDadosKey_Usuario.AlterarDadosKey_Usuario(txtCUsuario.Text.Trim, txtNUsuario.Text.Trim, EncryptINI(txtSenha.Text.Trim, "SamplepassWord"), txtDias.Text.Trim, Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5), cboAdm.SelectedIndex, cboDepart.Text.Trim, "", "", False, "", "", False, 1, LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", ""), "", FormatDateTime(CDate(txtDVenc.Text.Trim), 2))

            ' A False result writes no log and shows no message, so a failed save is silent.
            If retorno Then

                _log = New KeyLog
                ' The log id joins the logged-in user's code, their name and today's short date,
                ' so all of that operator's entries for one day share an id.
                Dim msgID As String = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                ' Fields are separated by pipes: the user that was acted on, the operator, the
                ' Windows account name, and the general date and time.
                msgLog = "Alterou dados do Usuário : " & txtCUsuario.Text.Trim & "-" & txtNUsuario.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log("" & _pathApp & "\LOG\", msgLog, msgID)

                _log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirKey_Usuario = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Calls the status update for the user in txtCUsuario, always passing True, and logs the
    ''' change as disabling that user.
    ''' </summary>
    Public Sub AlterouStatus()
        Try
            _AlterarDadosKey_Usuario = New AlterarDadosKey_UsuarioBo()
            retorno = _AlterarDadosKey_Usuario.AlterarDadosKey_Usuario_Status(txtCUsuario.Text.Trim, True)

            If retorno Then

                _log = New KeyLog
                Dim msgID As String = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Desabilitou Usuário : " & txtCUsuario.Text.Trim & "-" & txtNUsuario.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log("" & _pathApp & "\LOG\", msgLog, msgID)

                _log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirKey_Usuario = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new user. Unlike AlteraDados, it passes no user code, so the record key comes from
    ''' the business layer. The log line still reads txtCUsuario, which may be empty for a new user.
    ''' </summary>
    Public Sub GravarDados()

        Try
            _IncluirKey_Usuario = New AdicionarKey_UsuarioBo()
            retorno = _IncluirKey_Usuario.AdicionarKey_Usuario(txtNUsuario.Text.Trim, EncryptINI(txtSenha.Text.Trim, "SamplepassWord"), txtDias.Text.Trim, Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5), cboAdm.SelectedIndex, cboDepart.Text.Trim, "", "", False, "", "", False, 1, LinhaConexao.Replace("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=", ""), "", FormatDateTime(CDate(txtDVenc.Text.Trim), 2))
            If retorno Then

                _log = New KeyLog
                Dim msgID As String = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Incluiu Usuário : " & txtCUsuario.Text.Trim & "-" & txtNUsuario.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log("" & _pathApp & "\LOG\", msgLog, msgID)

                _log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirKey_Usuario = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' The wait screen is closed before ShowDialog so it does not stay over the modal search form.
    ''' The Finally closes it again in case an exception is raised before that point.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            ' Val gives 0 when the search is closed without a selection, so the field keeps its
            ' current value.
            If Val(oFormPessoa.CClifor) > 0 Then

                ' DadosPessoa assigns dtPessoa only when its query succeeds, so after a failed
                ' lookup the row read here can come from an earlier call.
                DadosPessoa(oFormPessoa.CClifor)
                If dtPessoa.Rows.Count > 0 Then
                    txtCClifor.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is False, so only the columns defined on dgEntradas are shown. GridColor
    ''' is set twice, and Silver, set last, is the colour that applies.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgEntradas

            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Applies the same styling as PFormataGridView to the request log grid dgvSolicit.
    ''' </summary>
    Private Sub PFormataGridViewLogSolicit()
        With dgvSolicit

            .AutoGenerateColumns = False
            .ColumnHeadersHeight = 42
            .RowHeadersWidth = 42

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Shows the "no data" label only when dgEntradas has no rows.
    ''' </summary>
    Public Sub VerificaDadosGridView()
        If dgEntradas.Rows.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Counts and colours the request rows by the text in their acao cell. A row can match more
    ''' than one keyword, for example text that contains both INCLUI and ALTER. Such a row is
    ''' counted in each matching group and keeps the colour of the last match, so TOTAL can differ
    ''' from the sum of the three counts.
    ''' </summary>
    Public Sub VerificaDadosGridViewSolicit()
        If dgvSolicit.Rows.Count = 0 Then
            lblMensagemSolicit.Visible = True
        Else
            lblMensagemSolicit.Visible = False
            Dim Incluir As Integer = 0
            Dim Excluir As Integer = 0
            Dim Alterar As Integer = 0
            Dim total As Integer = 0
            For Lx As Integer = 0 To dgvSolicit.Rows.Count - 1
                ' Scanning stops at the first row whose acao is empty, so rows after it are
                ' neither counted nor coloured.
                If dgvSolicit.Rows(Lx).Cells("acao").Value.ToString = "" Then Exit For
                If dgvSolicit.Rows(Lx).Cells("acao").Value.ToString.ToUpper.Contains("INCLUI") OrElse dgvSolicit.Rows(Lx).Cells("acao").Value.ToString.ToUpper.Contains("ADICION") Then
                    Incluir = Incluir + 1
                    dgvSolicit.Rows(Lx).Cells("acao").Style.ForeColor = Color.FromArgb(0, 64, 0)
                End If

                If dgvSolicit.Rows(Lx).Cells("acao").Value.ToString.ToUpper.Contains("ALTER") Then
                    dgvSolicit.Rows(Lx).Cells("acao").Style.ForeColor = Color.Olive
                    Alterar = Alterar + 1
                End If

                If dgvSolicit.Rows(Lx).Cells("acao").Value.ToString.ToUpper.Contains("EXCLUI") Then
                    dgvSolicit.Rows(Lx).Cells("acao").Style.ForeColor = Color.Brown
                    Excluir = Excluir + 1
                End If
                total += 1
            Next

            lblIncluir.Text = "INCLUIU : " & Incluir
            lblAlterar.Text = "ALTEROU : " & Alterar
            lblExcluir.Text = "EXCLUIU : " & Excluir
            lblTotal.Text = "TOTAL : " & total
        End If
    End Sub

    ''' <summary>
    ''' Resets retorno to False first, so an exception caught below makes the function return False,
    ''' not a value left from an earlier call.
    ''' </summary>
    Public Function IncluirPermiss(omodulo As Integer, ousuario As Integer, permiss As String, status As Boolean) As Boolean
        Try
            retorno = False
            _IncluirKey_PERMIS = New IncluirKey_PERMISBo()
            retorno = _IncluirKey_PERMIS.IncluirKey_PERMIS(omodulo, ousuario, permiss, status)

            If retorno Then

                _log = New KeyLog
                Dim msgID As String = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Incluiu Permissão ao Módulo : " & omodulo & ", para o usuário : " & ousuario & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log("" & _pathApp & "\LOG\", msgLog, msgID)

                _log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirKey_PERMIS = Nothing

        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Updates a permission row by its id. The log line reads the form-level oModulo and oUsuario,
    ''' not values derived from id.
    ''' </summary>
    Public Function AlterarkeyPermis(id As Integer, permiss As String, status As Boolean) As Boolean
        Try
            retorno = False
            _AlterarPermissaoUsuario = New AlterarPermissaoUsuarioBo()
            retorno = _AlterarPermissaoUsuario.AlterarPermissaoUsuario(id, permiss, status)

            If retorno Then

                _log = New KeyLog
                Dim msgID As String = "" & usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, 2).ToString, True, True)
                msgLog = "Alterou Permissão ao Módulo : " & oModulo & ", para o usuário : " & oUsuario & " , para : " & status & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, 0)
                _log.Log("" & _pathApp & "\LOG\", msgLog, msgID)

                _log = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirKey_PERMIS = Nothing

        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Rebuilds chkPermiss from scratch. When either id is zero or negative, the list stays empty
    ''' after the Clear, and the Finally still runs.
    ''' </summary>
    Public Sub ObterPermissoesUsuario(omodulo As Integer, ousuario As Integer)
        Try
            chkPermiss.Items.Clear()
            If ousuario <= 0 OrElse omodulo <= 0 Then Return
            Dim _count As Integer = 0
            Dim vPermiss As Boolean = False
            Dim vnPermiss As String = "Permis"

            _ObtemRelacaoModulos = New ObterKeyModuloBo()
            dtModulo = _ObtemRelacaoModulos.ObterModulo(omodulo, "")

            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
            dtPermis = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(ousuario, "", omodulo)

            If dtModulo.Rows.Count > 0 Then
                ' Walks 30 numbered permission columns, each named "Permis" plus the counter
                ' filled by ZeroFill to two places. The first row of the module table supplies
                ' each label, and the first row of the user's permission table supplies the
                ' checked state.
                For lx As Integer = 1 To 30
                    _count = _count + 1
                    vnPermiss = "Permis"
                    vnPermiss = vnPermiss + ZeroFill(_count.ToString, 2)

                    Dim nmPermiss As String = String.Format("{0}-{1}", vnPermiss, dtModulo.Rows(0)(vnPermiss).ToString)
                    ' A column whose label is empty in the module row adds no checkbox, so the
                    ' list holds only the permissions the module defines.
                    If dtModulo.Rows(0)(vnPermiss).ToString <> "" Then
                        vPermiss = False
                        ' When the user has no permission row for this module, every listed
                        ' permission starts unchecked.
                        If dtPermis.Rows.Count > 0 Then
                            If CBool(dtPermis.Rows(0)(vnPermiss).ToString) Then
                                vPermiss = CBool(dtPermis.Rows(0)(vnPermiss))
                            End If
                        End If

                        chkPermiss.Items.Add(nmPermiss, vPermiss)
                    End If

                Next
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _ObtemRelacaoModulos = Nothing
            _ObterPermissaoUsuario = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lists modules for id 0 and an optional name filter. Each item is the code filled to five
    ''' places by ZeroFill, a dash, and the name passed through AlinT with width 60.
    ''' </summary>
    Public Sub ObtemRelacaoModulos(Optional nModulo As String = "")
        Try
            chkModulo.Items.Clear()
            _ObtemRelacaoModulos = New ObterKeyModuloBo()
            dtModulo = _ObtemRelacaoModulos.ObterModulo(0, nModulo)

            For Each row As DataRow In dtModulo.Rows
                Dim nmUsuario As String = String.Format("{0}-{1}", ZeroFill(row("CModulo").ToString, 5), AlinT(row("NModulo").ToString, 60))

                chkModulo.Items.Add(nmUsuario)
            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _ObtemRelacaoModulos = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Fills chkUsuario in the same "code-name" format as the module list, using an optional user
    ''' name filter.
    ''' </summary>
    Public Sub ObtemRelacaoUsuarios(Optional nUsuario As String = "")
        Try
            chkUsuario.Items.Clear()

            _InformacoesUsuarioLogado = New InformacoesUsuarioLogadoBo()
            dtUsuario = _InformacoesUsuarioLogado.ObterRelacaoUsuarios(nUsuario)

            For Each row As DataRow In dtUsuario.Rows
                Dim nmUsuario As String = String.Format("{0}-{1}", ZeroFill(row("CUsuario").ToString, 5), AlinT(row("NUsuario").ToString, 60))

                chkUsuario.Items.Add(nmUsuario)
            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _InformacoesUsuarioLogado = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Centres the form on the primary screen. "/" produces a Double that is converted to Integer
    ''' with rounding to even. For example, a 1080 pixel screen and a 601 pixel form give 239.5, so
    ''' Top becomes 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Dim vWidth As Integer = CInt(Screen.PrimaryScreen.Bounds.Width)
        Dim vHeigth As Integer = CInt(Screen.PrimaryScreen.Bounds.Height)

        Me.Top = (vHeigth - Me.Height) / 2
        Me.Left = (vWidth - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen that contains its location, then puts its
    ''' top-left corner at (0,0).
    ''' </summary>
    Private Sub Maximizar()
        Dim screenCurr As Screen = Screen.FromPoint(Me.Location)
        Me.Size = screenCurr.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0, because the next step, 1.5, exceeds 1.1. Each step
    ''' repaints and waits 2 ms, so the fade is three quick steps.
    ''' </summary>
    Public Sub fade_in()

        Dim inc As Double

        For inc = 0 To 1.1 Step 0.5
            Me.Opacity = inc
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub

    ''' <summary>
    ''' Returns the logged-in user's permissions for the "PERMISSÕES" module, or Nothing when the
    ''' query fails, because permissaoUsuario is reset before the call.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            ' The inner Try gives the permission query's own exception type a specific message.
            ' Any other exception goes to the outer Catch, which shows the raw message.
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PERMISSÕES", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Fetches the person with the given code into dtPessoa. The code is set on a Pessoa object,
    ''' and Pessoa, Cliente, Funcionario and Fornecedor objects are attached to the query object
    ''' before ObterRelacaoClientes is called with empty arguments.
    ''' </summary>
    Public Sub DadosPessoa(CClifor As Integer)

        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try

    End Sub

End Class
