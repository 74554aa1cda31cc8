' Event handlers for a user-permission form. Picking one module and one user in two single-choice
' checked lists loads that user's permissions for the module. Toggling an entry in chkPermiss
' writes it back through IncluirPermiss or AlterarkeyPermis. Two bulk buttons ask for
' confirmation, then sweep every listed module and every Permis01–Permis30 column that dtModulo
' defines for it, turning them all off or all on for the chosen user. Shared state is oModulo and
' oUsuario, kept by the list handlers and read by the writers, plus toclicandomesmo, which a click
' sets and the next check change consumes; the user and log tabs are gated on the current user's
' Permis01 flag.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Loguin.Entidades
Imports Solar.Core
Imports System.IO
Imports System.Reflection
Imports VIew.Geral
Imports Wait.BLL

Partial Public Class frmPermiss
    Inherits System.Windows.Forms.Form

#Region "A U T O R I Z A Ç Ã O "
    ''' <summary>
    ''' Runs on Load despite its name. It checks module access and fills the user and version
    ''' labels, then builds the lists and grids. dtLogsTMP is taken from dgvSolicit only after that
    ''' grid has been formatted and filled, so it holds the log rows as first shown.
    ''' </summary>
    Private Sub frmPermiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ChecarPermissaoUsuarioModulo()
        Me.lblUsuario.Text += usuario.NUsuario.ToString
        ' The company fields come from DadosEmpresaLogada. If reading them throws, the Catch
        ' rewrites the label with the assembly version alone, so the form still opens.
        Try
            Dim versaoApp As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versaoApp = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        fade_in()
        Maximizar()

        ' Focus is not set here; tm1 fires after Load finishes and moves it to chkModulo.
        Me.tm1.Enabled = True
        dv = New DataView(dtConfigGeral)

        ' An empty filter loads every module and every user.
        ObtemRelacaoModulos("")
        ObtemRelacaoUsuarios("")
        PFormataGridView()
        VerificaDadosGridView()

        PFormataGridViewLogSolicit()
        VerificaDadosGridViewSolicit()
        dtLogsTMP = dgvSolicit.GetDataTableFromDataGridView
    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' The timer disables itself first, so it acts only once per enable.
        Me.tm1.Enabled = False
        Me.chkModulo.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub
    Private Sub txtParametroModulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametroModulo.TextChanged
        Try
            ' The minimum search length comes from the Dados column of the config row with CHAVE
            ' 61. Without that row it stays 0, and every keystroke refilters.
            Dim QFiltroLocalParametro As Integer = 0
            Dim stringDeBuscaLocalParametro As String = "CHAVE = 61"
            Dim dvdtLocalParametro As DataView = New DataView(Me.dtConfigGeral)
            dvdtLocalParametro.RowFilter = stringDeBuscaLocalParametro
            If dvdtLocalParametro.Count > 0 Then
                QFiltroLocalParametro = CInt(dvdtLocalParametro(0).Row("Dados").ToString)
            End If
            ' Refilters only when the trimmed text reaches the minimum or is empty. With Dados 3,
            ' typing "ab" leaves the list as is, "abc" filters it, and clearing the box reloads
            ' all modules.
            If Me.txtParametroModulo.Text.Trim.Length >= QFiltroLocalParametro OrElse Me.txtParametroModulo.Text.Trim.Length = 0 Then
                ObtemRelacaoModulos(Me.txtParametroModulo.Text.Trim)
            End If
            ' SetSelected highlights the first entry but does not check it, so oModulo is
            ' unchanged until the user ticks one.
            If chkModulo.Items.Count > 0 Then
                chkModulo.SetSelected(0, True)
            End If
        Catch exf As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + Chr(13) + Chr(10) + Me.txtParametroModulo.Text.Trim + Chr(13) + Chr(10) +
                                                    "Se o problema persistir." + Chr(13) + Chr(10) +
                                                    "Informe ao Suporte.", TipoMsg.Alerta)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub txtParametroUsuario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametroUsuario.TextChanged
        Try
            ' Same threshold rule as the module filter, reusing the CHAVE 61 row, applied to the
            ' user list.
            Dim QFiltroLocalParametro As Integer = 0
            Dim stringDeBuscaLocalParametro As String = "CHAVE = 61"
            Dim dvdtLocalParametro As DataView = New DataView(Me.dtConfigGeral)
            dvdtLocalParametro.RowFilter = stringDeBuscaLocalParametro
            If dvdtLocalParametro.Count > 0 Then
                QFiltroLocalParametro = CInt(dvdtLocalParametro(0).Row("Dados").ToString)
            End If
            If Me.txtParametroUsuario.Text.Trim.Length >= QFiltroLocalParametro OrElse Me.txtParametroUsuario.Text.Trim.Length = 0 Then
                ObtemRelacaoUsuarios(Me.txtParametroUsuario.Text.Trim)
            End If
            If chkUsuario.Items.Count > 0 Then
                chkUsuario.SetSelected(0, True)
            End If
        Catch exf As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + Chr(13) + Chr(10) + Me.txtParametroUsuario.Text.Trim + Chr(13) + Chr(10) +
                                                    "Se o problema persistir." + Chr(13) + Chr(10) +
                                                    "Informe ao Suporte.", TipoMsg.Alerta)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub chkModulo_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkModulo.ItemCheck
        ' Cleared first, so an uncheck leaves no module chosen. The SetItemChecked(False) calls
        ' below re-enter this handler with Unchecked, which only zeroes oModulo again; that is why
        ' oModulo is assigned after the loop.
        Me.oModulo = 0

        If e.NewValue = CheckState.Checked Then
            ' Unchecks every other entry, so at most one module stays checked.
            For i As Integer = 0 To Me.chkModulo.Items.Count - 1
                If i <> e.Index Then
                    Me.chkModulo.SetItemChecked(i, False)
                End If
            Next
            Dim varrow As Object = Me.chkModulo.Items(e.Index)
            ' The code is the leading number in the first five characters of the item text. For
            ' "00012-XYZ", Left gives "00012" and Val gives 12; Val stops at the first non-numeric
            ' character, so "12-AB" also yields 12.
            Me.oModulo = CInt(Val(ExtencaoSolar.Left(varrow.ToString, 5)))
            ' Uses whatever user is held at this moment; if none has been checked yet, oUsuario is
            ' 0.
            ObterPermissoesUsuario(oModulo, oUsuario)

        End If
    End Sub
#End Region

#Region "P E R M I S S O E S  n a s  F I C H A S"
    ''' <summary>
    ''' Turns every defined permission off for the chosen user across all listed modules; does
    ''' nothing while oUsuario is 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If oUsuario > 0 Then
            ' Counts confirmation rounds starting at 1. Each failed round adds one, and the fourth
            ' failure reaches 5, which ends the handler with retorno False and no change made.
            Dim qtdTentativas As Integer = 1
            Do
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Prosseguir com esta Alteração ?", TipoMsg.Critico, TipoBotao.SimNao, "", "", False, True, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    ' Answering No leaves at once without touching any permission.
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                End Select
                ' The dialog's Text comes back as this marker when the confirmation was not
                ' completed correctly, and the question is asked again. Any other Text leaves the
                ' loop and proceeds.
                If frmModalGlobal.Text = "FDP" Then
                    frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", TipoMsg.Alerta)
                    frmModalGlobal.ShowDialog()
                    qtdTentativas += 1
                    Select Case qtdTentativas
                        Case 5
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", TipoMsg.Erro)
                            frmModalGlobal.ShowDialog()
                            Me.retorno = False
                            Exit Sub
                    End Select
                Else
                    Exit Do
                End If
            Loop
            Try
                Wait.BLL.Wait.Show("Aguarde... Configurando permissões...")


                Dim QtdPerm As Integer = 0
                Dim NomePerm As String = ""
                ' Reloads the full module list, so the sweep covers every module and not only
                ' those matching the current filter.
                ObtemRelacaoModulos("")
                Dim dtPermissaoUSUserNew As New DataTable
                Dim dtPermissaoUSUSERNewAUX As New DataTable

                Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                ' Takes one snapshot of all user-module permission records, filtered in memory per
                ' module instead of queried per column.
                dtPermissaoUSUserNew = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoS
                Dim dvPermissaoUSUserNew As New DataView(dtPermissaoUSUserNew)
                For nModulos As Integer = 0 To Me.chkModulo.Items.Count - 1


                    QtdPerm = 0
                    ' Walks the thirty permission columns; QtdPerm 7 names the Permis07 column
                    ' when ZeroFill pads to two digits.
                    For i As Integer = 1 To 30
                        QtdPerm += 1
                        NomePerm = "Permis"
                        NomePerm += ZeroFill(QtdPerm.ToString, 2)

                        Dim dtPermis1 As New DataTable
                        ' dtModulo's row for the module tells which Permis columns apply to it. An
                        ' empty value means that permission is not defined for the module, and the
                        ' column is skipped.
                        Dim dv1 As New DataView(Me.dtModulo)
                        dv1.RowFilter = "CModulo = " & Val(ExtencaoSolar.Left(chkModulo.Items.Item(nModulos).ToString, 5))

                        If dv1.Count > 0 Then
                            dtPermis1 = dv1.ToTable
                        End If

                        If dtPermis1.Rows(0)(NomePerm).ToString <> "" Then
                            Dim oModuloWTF As Integer = CInt(Val(ExtencaoSolar.Left(chkModulo.Items.Item(nModulos).ToString, 5)))
                            ' oModulo is overwritten as the sweep goes, so afterwards it holds the
                            ' last module processed, not the one checked in chkModulo.
                            Me.oModulo = oModuloWTF
                            dvPermissaoUSUserNew.RowFilter = "CUsuario = " & Me.oUsuario & " and CModulo =" & oModuloWTF
                            dtPermissaoUSUSERNewAUX = dvPermissaoUSUserNew.ToTable
                            ' With no record yet for this user and module, one is inserted and the
                            ' snapshot re-read. The next column of the same module then finds the
                            ' record and takes the update path instead of inserting again.
                            If dtPermissaoUSUSERNewAUX.Rows.Count = 0 Then
                                IncluirPermiss(oModuloWTF, Me.oUsuario, NomePerm, False)
                                dtPermissaoUSUserNew = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoS
                                dvPermissaoUSUserNew = New DataView(dtPermissaoUSUserNew)
                            Else
                                ' With an existing record, only this column is updated, by the
                                ' record's ID.
                                AlterarkeyPermis(CInt(dtPermissaoUSUSERNewAUX.Rows(0)("ID").ToString), NomePerm, False)
                            End If
                            'se o único que podia fazer era o VISUALIZAR, então verificar se existe o registro.... se não, Insere, se sim... Altera. 
                            dv1.RowFilter = ""
                            ' Clears the filter so the view covers the whole snapshot before the
                            ' next module; dv1 is rebuilt per column anyway.
                            dvPermissaoUSUserNew.RowFilter = ""
                        End If

                    Next
                Next
                ' Success and failure both close the wait box, and Finally closes it again. Any
                ' exception stops the sweep, with earlier writes already applied.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", TipoMsg.Aprovado)
                frmModalGlobal.ShowDialog()
            Catch eg As Exception
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro.", eg.Message, TipoMsg.Erro)
                frmModalGlobal.ShowDialog()
            Finally
                Me._ObterPermissaoUsuario = Nothing
                Wait.BLL.Wait.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirror of Button1 that sets every defined permission to True instead of False, with the same
    ''' confirmation rounds and the same insert-or-update rule per column.
    ''' </summary>
    Private Sub btrEditarPermiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btrEditarPermiss.Click
        If oUsuario > 0 Then
            Dim qtdTentativas As Integer = 1
            Do
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Prosseguir com esta Alteração ?", TipoMsg.Critico, TipoBotao.SimNao, "", "", False, True, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.No
                        Me.Select()
                        Exit Sub
                End Select
                If frmModalGlobal.Text = "FDP" Then
                    frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", TipoMsg.Alerta)
                    frmModalGlobal.ShowDialog()
                    qtdTentativas += 1
                    Select Case qtdTentativas
                        Case 5
                            frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", TipoMsg.Erro)
                            frmModalGlobal.ShowDialog()
                            Me.retorno = False
                            Exit Sub
                    End Select
                Else
                    Exit Do
                End If
            Loop
            Try
                Wait.BLL.Wait.Show("Aguarde... Configurando permissões...")


                Dim QtdPerm As Integer = 0
                Dim NomePerm As String = ""
                ObtemRelacaoModulos("")
                Dim dtPermissaoUSUserNew As New DataTable
                Dim dtPermissaoUSUSERNewAUX As New DataTable

                Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                dtPermissaoUSUserNew = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoS
                Dim dvPermissaoUSUserNew As New DataView(dtPermissaoUSUserNew)
                ' The whole sweep runs twice. In the second pass every record created in the first
                ' already exists, so each column goes through AlterarkeyPermis.
                For ContadorDO As Integer = 1 To 2

                    For nModulos As Integer = 0 To Me.chkModulo.Items.Count - 1


                        QtdPerm = 0
                        For i As Integer = 1 To 30
                            QtdPerm += 1
                            NomePerm = "Permis"
                            NomePerm += ZeroFill(QtdPerm.ToString, 2)

                            Dim dtPermis1 As New DataTable
                            Dim dv1 As New DataView(Me.dtModulo)
                            dv1.RowFilter = "CModulo = " & Val(ExtencaoSolar.Left(chkModulo.Items.Item(nModulos).ToString, 5))

                            If dv1.Count > 0 Then
                                dtPermis1 = dv1.ToTable
                            End If

                            If dtPermis1.Rows(0)(NomePerm).ToString <> "" Then
                                Dim oModuloWTF As Integer = CInt(Val(ExtencaoSolar.Left(chkModulo.Items.Item(nModulos).ToString, 5)))
                                Me.oModulo = oModuloWTF
                                ' The filter is reassigned before each use, so it need not be
                                ' cleared between modules.
                                dvPermissaoUSUserNew.RowFilter = "CUsuario = " & Me.oUsuario & " and CModulo =" & oModuloWTF
                                dtPermissaoUSUSERNewAUX = dvPermissaoUSUserNew.ToTable
                                If dtPermissaoUSUSERNewAUX.Rows.Count = 0 Then
                                    IncluirPermiss(oModuloWTF, Me.oUsuario, NomePerm, True)
                                    dtPermissaoUSUserNew = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoS
                                    dvPermissaoUSUserNew = New DataView(dtPermissaoUSUserNew)
                                Else
                                    AlterarkeyPermis(CInt(dtPermissaoUSUSERNewAUX.Rows(0)("ID").ToString), NomePerm, True)
                                End If
                                'se o único que podia fazer era o VISUALIZAR, então verificar se existe o registro.... se não, Insere, se sim... Altera. 
                            End If
                        Next
                    Next

                Next
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", TipoMsg.Aprovado)
                frmModalGlobal.ShowDialog()
            Catch eg As Exception
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro.", eg.Message, TipoMsg.Erro)
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Same single-choice rule as chkModulo: oUsuario is zeroed on any change and set only after
    ''' the other entries are unchecked. The shown permissions are then reloaded for the held module
    ''' and the new user.
    ''' </summary>
    Private Sub chkUsuario_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkUsuario.ItemCheck
        Me.oUsuario = 0

        If e.NewValue = CheckState.Checked Then
            For i As Integer = 0 To Me.chkUsuario.Items.Count - 1
                If i <> e.Index Then
                    Me.chkUsuario.SetItemChecked(i, False)
                End If
            Next
            Dim varrow As Object = Me.chkUsuario.Items(e.Index)
            Me.oUsuario = CInt(Val(ExtencaoSolar.Left(varrow.ToString, 5)))
            ObterPermissoesUsuario(oModulo, oUsuario)
        End If
    End Sub

    Private Sub chkPermiss_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chkPermiss.ItemCheck
        ' Check changes are ignored unless the logged-in user's Permis01 flag is True.
        If CBool(Me.permissaoUsuario.Rows(0)("Permis01")) = False Then
            Exit Sub
        End If
        ' Only a check change that follows a click on chkPermiss is written; changes made by code,
        ' with the flag False, pass through untouched. Finally clears the flag, so one click
        ' persists at most one change.
        If toclicandomesmo = True Then
            Try
                ' CBool of the CheckState: Checked (1) gives True, Unchecked (0) gives False.
                Dim _nome As Boolean = CBool(e.NewValue)
                Dim _ID As Object = Me.chkPermiss.Items(e.Index)
                ' The first eight characters of the item text are the column name; "Permis" plus
                ' two digits is exactly eight, as in "Permis05".
                _ID = ExtencaoSolar.Left(_ID.ToString, 8)
                Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                ' Fetches this user's record for the current module. If there is none, a record is
                ' inserted with this single column set; otherwise the column is updated on the
                ' existing ID.
                Me.dtPermis = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(Me.oUsuario, "", Me.oModulo)
                If Me.dtPermis.Rows.Count = 0 Then
                    IncluirPermiss(Me.oModulo, Me.oUsuario, CStr(_ID), _nome)
                Else
                    AlterarkeyPermis(CInt(Me.dtPermis.Rows(0)("ID").ToString), CStr(_ID), _nome)
                End If
            Catch eg As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", eg.Message, TipoMsg.Erro)
                frmModalGlobal.ShowDialog()
            Finally
                toclicandomesmo = False
            End Try
        End If
    End Sub
    Private Sub chkPermiss_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPermiss.Click
        toclicandomesmo = True
    End Sub
#Region "Cadastros de Entidades"
    ''' <summary>
    ''' Tabs 1 and 2 require Permis01. On refusal the tab is reset to 0, which raises this event
    ''' again and falls through, since index 0 has no case.
    ''' </summary>
    Private Sub tabConteudo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabConteudo.SelectedIndexChanged
        Select Case tabConteudo.SelectedIndex
            Case 1
                'PERMISSÃO PARA USUÁRIO
                If CBool(Me.permissaoUsuario.Rows(0)("Permis01")) = False Then
                    frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", TipoMsg.Alerta)
                    frmModalGlobal.ShowDialog()
                    Me.tabConteudo.SelectedIndex = 0
                    Exit Sub
                End If
                'fim autorização

                ObtemRelacaoUsuarios("")
                ' The grid is rebound only when users were found; otherwise the previous binding
                ' stays.
                If dtUsuario.Rows.Count > 0 Then
                    dgEntradas.DataSource = Nothing
                    dgEntradas.DataSource = dtUsuario
                    VerificaDadosGridView()
                End If
            Case 2
                'PERMISSÃO PARA Visualizar logs
                If CBool(Me.permissaoUsuario.Rows(0)("Permis01")) = False Then
                    frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", TipoMsg.Alerta)
                    frmModalGlobal.ShowDialog()
                    Me.tabConteudo.SelectedIndex = 0
                    Exit Sub
                End If
                'fim autorização
                Me.dtInicio.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
                Me.dtFim.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
                Me.dtInicio.Focus()

                Me.Button9_Click(Nothing, Nothing)
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Paints a row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount; with 120 rows, row 5 shows "005".
    ''' </summary>
    Private Sub dgEntradas_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgEntradas.RowPostPaint
        Try
            Dim sRow As String = (e.RowIndex + 1).ToString
            While sRow.Length < Me.dgEntradas.RowCount.ToString.Length
                sRow = "0" + sRow
            End While
            Dim sz As SizeF = e.Graphics.MeasureString(sRow, Me.Font)
            ' The header width only grows, to the text width plus 20 pixels, and never shrinks.
            If dgEntradas.RowHeadersWidth < CInt(sz.Width + 20) Then
                dgEntradas.RowHeadersWidth = CInt(sz.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText

            ' The number is drawn 15 pixels in from the row's left edge and centred vertically by
            ' half of the spare height.
            e.Graphics.DrawString(sRow, Me.Font, b, CType((e.RowBounds.Location.X + 15), Single), CType((e.RowBounds.Location.Y + (e.RowBounds.Height - sz.Height) / 2), Single))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoMsg.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Same header numbering for the request-log grid.
    ''' </summary>
    Private Sub dgvSolicit_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvSolicit.RowPostPaint
        Try
            Dim sRow As String = (e.RowIndex + 1).ToString
            While sRow.Length < Me.dgvSolicit.RowCount.ToString.Length
                sRow = "0" + sRow
            End While
            Dim sz As SizeF = e.Graphics.MeasureString(sRow, Me.Font)
            If dgvSolicit.RowHeadersWidth < CInt(sz.Width + 20) Then
                dgvSolicit.RowHeadersWidth = CInt(sz.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(sRow, Me.Font, b, CType((e.RowBounds.Location.X + 15), Single), CType((e.RowBounds.Location.Y + (e.RowBounds.Height - sz.Height) / 2), Single))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoMsg.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub SolarUIButtonRodape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape3.Click
        ' Toggles the password box between masked with asterisks and shown as typed.
        If Me.txtSenha.PasswordChar = "*" Then
            Me.txtSenha.PasswordChar = ""
        Else
            Me.txtSenha.PasswordChar = "*"
        End If
    End Sub
    Private Sub dgEntradas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellClick
        ' Column-header clicks (row -1), row-header clicks (column -1) and the new-row placeholder
        ' are ignored.
        If (e.RowIndex >= 0) Then
            If dgEntradas.Rows.Item(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
                Try
                    Me.txtCUsuario.Text = dgEntradas.Rows(e.RowIndex).Cells("CUsuario").Value.ToString.Trim
                    Me.txtNUsuario.Text = dgEntradas.Rows(e.RowIndex).Cells("NUsuario").Value.ToString.Trim
                    ' The stored password is passed through DecryptINI with a fixed key before
                    ' being shown in txtSenha.
                    Dim senhabuscada As String = DecryptINI(dgEntradas.Rows(e.RowIndex).Cells("Senha").Value.ToString.Trim, "SamplepassWord")
                    Me.txtSenha.Text = senhabuscada
                    ' Shown as the client code after ZeroFill with width 5, a hyphen, then the
                    ' client name.
                    Me.txtCClifor.Text = ZeroFill(dgEntradas.Rows(e.RowIndex).Cells("CCLifor").Value.ToString.Trim, 5) & "-" & dgEntradas.Rows(e.RowIndex).Cells("NClifor").Value.ToString.Trim
                    Me.txtDias.Text = dgEntradas.Rows(e.RowIndex).Cells("Dias").Value.ToString.Trim
                    ' A missing column, a Nothing value or an unparsable date raises here and is
                    ' shown by the Catch; fields filled before the failure keep their new values.
                    Me.txtDVenc.Text = FormatDateTime(CDate(dgEntradas.Rows(e.RowIndex).Cells("DSenha").Value.ToString.Trim), DateFormat.ShortDate)
                    'CK_ADMIN
                    If CBool(dgEntradas.Rows(e.RowIndex).Cells("Admin").Value.ToString.Trim) Then
                        Me.cboAdm.SelectedIndex = 1
                    Else
                        Me.cboAdm.SelectedIndex = 0
                    End If
                    Me.cboDepart.Text = dgEntradas.Rows(e.RowIndex).Cells("Depart").Value.ToString.Trim
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.TipoMsg.Erro)
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chosen bitmap is copied into the Imagens folder beside the executable as
    ''' &lt;CUsuario&gt;.bmp, so a user should be loaded into txtCUsuario first; an empty code gives
    ''' a file named ".bmp".
    ''' </summary>
    Private Sub btnBuscarFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarFoto.Click

        Dim Ofd As New OpenFileDialog
        ' Folder of the running assembly, upper-cased; images are kept under its Imagens
        ' subfolder.
        Dim PATH As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim.ToUpper)
        Ofd.Title = "Selecione a imagem."

        ' Definir diretório inicial
        Ofd.InitialDirectory = "c:\"

        Ofd.Filter = "Bitmap do Windows (BMP) (*.bmp)|*.bmp"

        ' Define o filtro 2 -  se tiver mais de 2
        Ofd.FilterIndex = 2

        Ofd.RestoreDirectory = True

        ' Mostra a janela de procura defronte ao Form principal
        If Ofd.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            ' Exibe a imagem selecionada
            picFoto.Image = Image.FromFile(Ofd.FileName)
            ' File.Copy without overwrite throws when the target exists, so an older photo for
            ' this user is deleted first.
            If System.IO.File.Exists(PATH & "\Imagens\" & Me.txtCUsuario.Text.Trim & ".bmp") Then
                File.Delete(PATH & "\Imagens\" & Me.txtCUsuario.Text.Trim & ".bmp")
            End If
            System.IO.File.Copy(Ofd.FileName, PATH & "\Imagens\" & Me.txtCUsuario.Text.Trim & ".bmp")
            Me.txtFoto.Text = PATH & "\Imagens\" & Me.txtCUsuario.Text.Trim & ".bmp"
        Else
            ' On cancel the default logo is shown and recorded instead, even if the user already
            ' had a photo.
            picFoto.ImageLocation = PATH & "\Imagens\minhaLogo.bmp"
            Me.txtFoto.Text = PATH & "\Imagens\minhaLogo.bmp"
        End If
    End Sub
    ''' <summary>
    ''' Only resets the form to the default logo; the copied &lt;CUsuario&gt;.bmp stays on disk.
    ''' </summary>
    Private Sub btnRemoveImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveImagem.Click
        Dim PATH As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim.ToUpper)
        Me.txtFoto.Text = ""
        picFoto.ImageLocation = PATH & "\Imagens\minhaLogo.bmp"
    End Sub

#End Region

End Class
