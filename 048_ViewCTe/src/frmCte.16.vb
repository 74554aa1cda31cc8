' Event handlers for the CT-e form cover configuration writes, tooltips for the parties, start and
' end locality choices for the service, grid export and toggles for emission type and environment.
' Most configuration handlers follow the same path: they write a value to a numbered key through
' AlterarValorKey_SysBo, re-read the shared dtConfigGeral through ObterValorChaveConfigBo, and
' rebuild the dv view over it, so the write must come before the reload. The hover handlers build
' tooltips from row 0 of dtExpeditor, dtRecebedor, dtRemetente and dtDestinatario. The locality
' options keep the shared outro...IPS and outro...FPS fields in step with the chosen radio,
' filling them from frmInicioFimPS. The label double-clicks flip tpEmis or AmbienteCodigo on row 0
' of dt_uninfeEmpresaSelecionada and append a log line.
Imports CTe.Classes
Imports Solar.Fiscal.CTe
Imports System.Xml
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Partial Class frmCte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the number typed in txtTMedio to configuration key 606 when the field loses focus,
    ''' then refreshes the shared configuration table and view.
    ''' </summary>
    Private Sub txtTMedio_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTMedio.Leave
        Try
            ' Val reads only the leading numeric part, so "12abc" gives 12 and is saved as "12".
            ' Text such as "abc", "0" or "-5" yields 0 or less, and the write is skipped.
            If Val(txtTMedio.Text) > 0 Then

                Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

                ' The saved text is the parsed number converted back to a string, not the raw
                ' text, so trailing characters never reach the key.
                Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(CStr(Val(txtTMedio.Text)), 606)

                If _resposta = False Then
                    ' The Throw is inside the Try, so a failed write goes to the Catch below and
                    ' shows the modal instead of leaving the handler.
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If

                Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

                dtConfigGeral = New DataTable

                ' The reload comes after the write, so dtConfigGeral holds the new value for the
                ' other handlers that read configuration.
                dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")


                _buscarValorChaveConfig = Nothing
                _alterarValorKey = Nothing
                GC.Collect()
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Precisa selecionar um CT-e.", "Se sua intenção é fazer uma carta de correção de um CT-e, você precisa selecionar ele antes de clicar aqui.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        ' This sits outside the Try, so dv is rebuilt on every focus loss, even when the write was
        ' skipped or failed. In those cases it wraps whatever dtConfigGeral holds at that moment.
        dv = New DataView(dtConfigGeral)
    End Sub

    ''' <summary>
    ''' Builds a multi-line tooltip for the expedidor from row 0 of dtExpeditor. Nothing is set when
    ''' that table has no rows.
    ''' </summary>
    Private Sub PictureBox8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox8.MouseHover
        If dtExpeditor.Rows.Count > 0 Then
            Dim Texto As String = "Dados do Expedidor : " & txtCExped.Text & vbCrLf
            Try
                ' The CGC column takes precedence. A blank or whitespace value such as "   " trims
                ' to empty, so CPF is shown instead.
                If dtExpeditor.Rows(0).Item("CGC").ToString.Trim <> "" Then
                    Texto += dtExpeditor.Rows(0).Item("CGC").ToString & vbCrLf
                Else
                    Texto += dtExpeditor.Rows(0).Item("CPF").ToString & vbCrLf
                End If
            Catch ex As Exception
                ' If reading CGC throws, for example because the table has no CGC column, CPF is
                ' used as the document line.
                Texto += dtExpeditor.Rows(0).Item("CPF").ToString & vbCrLf
            End Try
            Texto += "---------------------------------------------------" & vbCrLf
            Texto += dtExpeditor.Rows(0).Item("End").ToString & vbCrLf
            Texto += dtExpeditor.Rows(0).Item("Bair").ToString & vbCrLf
            ' City and state share one line, joined by a hyphen.
            Texto += dtExpeditor.Rows(0).Item("Cid").ToString & "-" & dtExpeditor.Rows(0).Item("UF").ToString & vbCrLf
            Texto += dtExpeditor.Rows(0).Item("Fone1").ToString & vbCrLf
            Texto += "---------------------------------------------------"
            ' The text is reassigned on every hover, so it picks up changes to row 0 since the
            ' last hover.
            ToolTip1.SetToolTip(PictureBox8, Texto)
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip layout as the expedidor one, built from row 0 of dtRecebedor and attached to
    ''' PictureBox9.
    ''' </summary>
    Private Sub PictureBox9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox9.MouseHover
        If dtRecebedor.Rows.Count > 0 Then
            Dim Texto As String = "Dados do Recebedor : " & txtCReceb.Text & vbCrLf
            Try
                If dtRecebedor.Rows(0).Item("CGC").ToString.Trim <> "" Then
                    Texto += dtRecebedor.Rows(0).Item("CGC").ToString & vbCrLf
                Else
                    Texto += dtRecebedor.Rows(0).Item("CPF").ToString & vbCrLf
                End If
            Catch ex As Exception
                Texto += dtRecebedor.Rows(0).Item("CPF").ToString & vbCrLf
            End Try
            Texto += "---------------------------------------------------" & vbCrLf
            Texto += dtRecebedor.Rows(0).Item("End").ToString & vbCrLf
            Texto += dtRecebedor.Rows(0).Item("Bair").ToString & vbCrLf
            Texto += dtRecebedor.Rows(0).Item("Cid").ToString & "-" & dtRecebedor.Rows(0).Item("UF").ToString & vbCrLf
            Texto += dtRecebedor.Rows(0).Item("Fone1").ToString & vbCrLf
            Texto += "---------------------------------------------------"
            ToolTip1.SetToolTip(PictureBox9, Texto)
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip layout, built from row 0 of dtRemetente and attached to picInfoCoi.
    ''' </summary>
    Private Sub picInfoCoi_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfoCoi.MouseHover
        If dtRemetente.Rows.Count > 0 Then
            Dim Texto As String = "Dados do Remetente : " & txtCRemet.Text & vbCrLf
            Try
                If dtRemetente.Rows(0).Item("CGC").ToString.Trim <> "" Then
                    Texto += dtRemetente.Rows(0).Item("CGC").ToString & vbCrLf
                Else
                    Texto += dtRemetente.Rows(0).Item("CPF").ToString & vbCrLf
                End If
            Catch ex As Exception
                Texto += dtRemetente.Rows(0).Item("CPF").ToString & vbCrLf
            End Try
            Texto += "---------------------------------------------------" & vbCrLf
            Texto += dtRemetente.Rows(0).Item("End").ToString & vbCrLf
            Texto += dtRemetente.Rows(0).Item("Bair").ToString & vbCrLf
            Texto += dtRemetente.Rows(0).Item("Cid").ToString & "-" & dtRemetente.Rows(0).Item("UF").ToString & vbCrLf
            Texto += dtRemetente.Rows(0).Item("Fone1").ToString & vbCrLf
            Texto += "---------------------------------------------------"
            ToolTip1.SetToolTip(picInfoCoi, Texto)
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip layout, built from row 0 of dtDestinatario and attached to PictureBox6.
    ''' </summary>
    Private Sub PictureBox6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseHover
        If dtDestinatario.Rows.Count > 0 Then
            Dim Texto As String = "Dados do Destinatário : " & txtCDest.Text & vbCrLf
            Try
                If dtDestinatario.Rows(0).Item("CGC").ToString.Trim <> "" Then
                    Texto += dtDestinatario.Rows(0).Item("CGC").ToString & vbCrLf
                Else
                    Texto += dtDestinatario.Rows(0).Item("CPF").ToString & vbCrLf
                End If
            Catch ex As Exception
                Texto += dtDestinatario.Rows(0).Item("CPF").ToString & vbCrLf
            End Try
            Texto += "---------------------------------------------------" & vbCrLf
            Texto += dtDestinatario.Rows(0).Item("End").ToString & vbCrLf
            Texto += dtDestinatario.Rows(0).Item("Bair").ToString & vbCrLf
            Texto += dtDestinatario.Rows(0).Item("Cid").ToString & "-" & dtDestinatario.Rows(0).Item("UF").ToString & vbCrLf
            Texto += dtDestinatario.Rows(0).Item("Fone1").ToString & vbCrLf
            Texto += "---------------------------------------------------"
            ToolTip1.SetToolTip(PictureBox6, Texto)
        End If
    End Sub

    ''' <summary>
    ''' Stores 1 in key 608 (1 and 2 map as the comment below states) and then reloads the
    ''' configuration table and view.
    ''' </summary>
    Private Sub optUninfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUninfe.Click
        'UNINFE = 1
        'ZEUS = 2
        Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

        Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(1, 608)

        If _resposta = False Then
            ' Nothing here catches this exception, so a false result leaves the click handler, and
            ' dtConfigGeral and dv are not refreshed.
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")


        _buscarValorChaveConfig = Nothing
        _alterarValorKey = Nothing
        GC.Collect()

        ' The view is rebuilt over the new table so readers of dv see the value just written.
        dv = New DataView(dtConfigGeral)

        _alterarValorKey = Nothing
        GC.Collect()
    End Sub

    Private Sub optZeusfrx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZeusfrx.CheckedChanged

    End Sub

    ''' <summary>
    ''' Stores 2 in key 608, the counterpart of optUninfe_Click, with the same reload sequence.
    ''' </summary>
    Private Sub optZeus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZeus.Click

        'UNINFE = 1
        'ZEUS = 2
        Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

        Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(2, 608)

        If _resposta = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")


        _buscarValorChaveConfig = Nothing
        _alterarValorKey = Nothing
        GC.Collect()

        dv = New DataView(dtConfigGeral)

        _alterarValorKey = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Stores 2 in key 609. optUnidanfe_Click stores 1 in the same key.
    ''' </summary>
    Private Sub optZeusfrx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optZeusfrx.Click
        Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

        Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(2, 609)

        If _resposta = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

        dtConfigGeral = New DataTable

        dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")


        _buscarValorChaveConfig = Nothing
        _alterarValorKey = Nothing
        GC.Collect()

        dv = New DataView(dtConfigGeral)

        _alterarValorKey = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Choosing this start option unchecks optIPRemetente and clears the three start overrides
    ''' (outroUFIPS, outroMunIPS, outroIBGEIPS).
    ''' </summary>
    Private Sub optinipS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optinipS.Click
        optIPRemetente.Checked = False
        optinipS.Checked = True
        outroUFIPS = ""
        outroMunIPS = ""
        outroIBGEIPS = ""
    End Sub

    ''' <summary>
    ''' The end-side mirror of optinipS_Click: it unchecks optTPDestinatario and clears outroUFFPS,
    ''' outroMunFPS and outroIBGEFPS.
    ''' </summary>
    Private Sub optinFpS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optinFpS.Click
        optTPDestinatario.Checked = False
        optinFpS.Checked = True
        outroUFFPS = ""
        outroMunFPS = ""
        outroIBGEFPS = ""
    End Sub

    ''' <summary>
    ''' One handler serves both neutral buttons. Each side's overrides are cleared only while that
    ''' side's remetente or destinatario option is checked, so the two sides are tested
    ''' independently.
    ''' </summary>
    Private Sub optiniPS_Neutro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optiniPS_Neutro.Click, optinFpS_Neutro.Click

        If optIPRemetente.Checked = True Then
            outroUFIPS = ""
            outroMunIPS = ""
            outroIBGEIPS = ""
        End If

        If optTPDestinatario.Checked = True Then
            outroUFFPS = ""
            outroMunFPS = ""
            outroIBGEFPS = ""
        End If

    End Sub

    ''' <summary>
    ''' Stores 1 in key 609 and then reloads the configuration table and view.
    ''' </summary>
    Private Sub optUnidanfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnidanfe.Click

        Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

        Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(1, 609)

        If _resposta = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If

        Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

        dtConfigGeral = New DataTable
        dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")

        _buscarValorChaveConfig = Nothing
        _alterarValorKey = Nothing
        GC.Collect()

        dv = New DataView(dtConfigGeral)

        _alterarValorKey = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Opens frmInicioFimPS modally so the user can pick a start locality. The form's fields are
    ''' read after it closes.
    ''' </summary>
    Private Sub optIPOutros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIPOutros.Click

        frmIFPS = New frmInicioFimPS
        frmIFPS.ShowDialog()

        ' Both neutral options are checked before the result is examined, whatever the user did in
        ' the dialog.
        optiniPS_Neutro.Checked = True
        optinFpS_Neutro.Checked = True
        ' When txtIBGE is Nothing, the start overrides are cleared and the choice falls back to
        ' optIPRemetente.
        If frmIFPS.txtIBGE Is Nothing Then
            outroUFIPS = ""
            outroMunIPS = ""
            outroIBGEIPS = ""
            optIPRemetente.Checked = True
        Else
            ' A non-blank IBGE value stores the trimmed UF, city and IBGE. A blank one changes
            ' nothing, so earlier override values stay in place.
            If frmIFPS.txtIBGE.Trim <> "" Then
                outroUFIPS = frmIFPS.txtUF2.Trim
                outroMunIPS = frmIFPS.Cidade.Trim
                outroIBGEIPS = frmIFPS.txtIBGE.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' The end-side mirror of optIPOutros_Click. It fills outroUFFPS, outroMunFPS and outroIBGEFPS,
    ''' or falls back to optTPDestinatario when txtIBGE is Nothing.
    ''' </summary>
    Private Sub optFPOutros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFPOutros.Click

        frmIFPS = New frmInicioFimPS
        frmIFPS.ShowDialog()

        optiniPS_Neutro.Checked = True
        optinFpS_Neutro.Checked = True

        If frmIFPS.txtIBGE Is Nothing Then
            outroUFFPS = ""
            outroMunFPS = ""
            outroIBGEFPS = ""
            optTPDestinatario.Checked = True
        Else
            If frmIFPS.txtIBGE.Trim <> "" Then
                outroUFFPS = frmIFPS.txtUF2.Trim
                outroMunFPS = frmIFPS.Cidade.Trim
                outroIBGEFPS = frmIFPS.txtIBGE.Trim
            End If
        End If
    End Sub

    Private Sub optTPDestinatario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTPDestinatario.CheckedChanged

    End Sub

    ''' <summary>
    ''' Picking the remetente as start checks the neutral start option and drops any start override
    ''' chosen earlier.
    ''' </summary>
    Private Sub optIPRemetente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIPRemetente.Click
        optiniPS_Neutro.Checked = True
        outroUFIPS = ""
        outroMunIPS = ""
        outroIBGEIPS = ""
    End Sub

    ''' <summary>
    ''' Picking the destinatario as end checks the neutral end option and drops any end override
    ''' chosen earlier.
    ''' </summary>
    Private Sub optTPDestinatario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTPDestinatario.Click
        optinFpS_Neutro.Checked = True
        outroUFFPS = ""
        outroMunFPS = ""
        outroIBGEFPS = ""
    End Sub


    ''' <summary>
    ''' Entering txtBase with an empty gridInfQ runs the SolarUIButtonRodape6 click handler
    ''' directly. Both arguments are Nothing, so that handler must not rely on sender or e.
    ''' </summary>
    Private Sub txtBase_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBase.Enter
        If gridInfQ.Rows.Count < 1 Then
            SolarUIButtonRodape6_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtDOIP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOIP.TextChanged

    End Sub

    ''' <summary>
    ''' Exports the visible cells of gridCtes to a spreadsheet XML file chosen by the user, then
    ''' opens that file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If gridCtes.RowCount = 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Aviso .", "Não existem registros para EXPORTAR.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Plexiglass(frmModalGlobal)
            Me.Select()
        Else
            'Excel
            Dim saveFile1 As New SaveFileDialog()
            saveFile1.InitialDirectory = 0
            saveFile1.Filter = "Arquivo Excel|*.xls"
            saveFile1.Title = "Salvar Como Arquivo do Excel"
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, and the
            ' test below catches that case.
            saveFile1.ShowDialog()

            If saveFile1.FileName.Equals("") Then
                Exit Sub
            End If

            ' Passing False for append overwrites any existing file at the chosen path.
            Dim SW As New StreamWriter(saveFile1.FileName, False)

            Try
                'Write The Headers
                SW.WriteLine("<?xml version=""1.0""?>")
                SW.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                SW.WriteLine("<ss:Workbook xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")

                'Style for the Table Header ( Optional )
                SW.WriteLine("    <ss:Styles>")
                SW.WriteLine("        <ss:Style ss:ID=""1"">")
                SW.WriteLine("           <ss:Font ss:Bold=""1""/>")
                SW.WriteLine("           <ss:FontName=""Courier New""/>")
                SW.WriteLine("        </ss:Style>")
                SW.WriteLine("    </ss:Styles>")
                SW.WriteLine("    <ss:Worksheet ss:Name=""Sheet1"">")
                SW.WriteLine("        <ss:Table>")
                'Write Columns, for Setting with of each Column ( Optional )
                'Write the Column Names, Add ss:StyleID="1", if you wish to set the table Header 

                For iHeader As Int32 = 2 To gridCtes.Columns.Count - 7
                    ' Only columns 2 through Count - 7 are considered, which skips the first two
                    ' and the last six. With 20 columns, indices 2 to 13 are used. With fewer than
                    ' 9 columns, the loop does not run.
                    If gridCtes.Columns(iHeader).Visible = True Then 'add filtro para nao exportar a coluna invisivel
                        SW.WriteLine("            <ss:Column ss:Width=""{0}""/>", gridCtes.Columns(iHeader).Width)
                    End If
                Next

                SW.WriteLine("            <ss:Row ss:StyleID=""1"">")

                ' The header row must use the same index range and visibility test as the width
                ' loop above and the data loop below, so header cells line up with data cells.
                For iHeader As Int32 = 2 To gridCtes.Columns.Count - 7
                    If gridCtes.Columns(iHeader).Visible = True Then 'add filtro para nao exportar a coluna invisivel

                        SW.WriteLine("                <ss:Cell>")
                        SW.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", gridCtes.Columns(iHeader).HeaderText))
                        SW.WriteLine("</ss:Cell>")
                    End If
                Next

                SW.WriteLine("            </ss:Row>")

                For rowCounter As Int32 = 0 To Me.gridCtes.RowCount - 1
                    ' Each spreadsheet row copies the pixel height of its grid row.
                    SW.WriteLine(String.Format("            <ss:Row ss:Height =""{0}"">", gridCtes.Rows(rowCounter).Height))

                    For cellCounter As Int32 = 2 To gridCtes.Columns.Count - 7
                        If gridCtes.Columns(cellCounter).Visible Then 'add filtro para nao exportar a coluna invisivel

                            SW.WriteLine("                <ss:Cell>")
                            ' Cell values are written as String type. A cell whose Value is
                            ' Nothing makes ToString throw, which sends control to the Catch and
                            ' leaves a partial file.
                            SW.WriteLine(String.Format("                   <ss:Data ss:Type=""String"">{0}</ss:Data>", Me.gridCtes.Item(cellCounter, rowCounter).Value.ToString))
                            SW.WriteLine("                </ss:Cell>")
                        End If
                    Next

                    SW.WriteLine("            </ss:Row>")
                Next

                SW.WriteLine("        </ss:Table>")
                SW.WriteLine("    </ss:Worksheet>")
                SW.WriteLine("</ss:Workbook>")

                SW.Close()
                SW.Dispose()
                SW = Nothing
                ' Opens the saved file with the application associated to its extension.
                System.Diagnostics.Process.Start(saveFile1.FileName)
            Catch ex As Exception
                ' The writer is closed before the message so the partly written file is not left
                ' locked.
                SW.Close()
                SW.Dispose()
                SW = Nothing
                MessageBox.Show("Error While Exporting Data To Excel. Error : " + ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the dialog modally over a full-screen, 45% opaque black form on the screen that
    ''' contains the dialog's location. The dialog is owned by that form and centred on it, and the
    ''' form is disposed when the dialog closes. Any exception is swallowed, and the function then
    ''' returns DialogResult.None.
    ''' </summary>
    Public Function Plexiglass(ByVal dialog As Form) As DialogResult
        Try
            Using back As New Form
                back.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Dim r = Screen.FromPoint(dialog.Location).Bounds
                back.Bounds = r
                back.StartPosition = FormStartPosition.Manual
                back.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
                back.ShowInTaskbar = False
                back.BackColor = Color.Black
                back.Opacity = 0.45
                back.TopMost = True
                back.Show()

                dialog.StartPosition = Windows.Forms.FormStartPosition.CenterParent
                ' Returning from inside Using still disposes the backdrop, so the dimming
                ' disappears as soon as the dialog is closed.
                Return dialog.ShowDialog(back)
            End Using
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' When txtRNTRC is left with non-blank text, the user is asked to confirm before the trimmed
    ''' value is written to key 600.
    ''' </summary>
    Private Sub txtRNTRC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRNTRC.Leave
        If txtRNTRC.Text.Trim <> "" Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Quer que esta informação seja alterada nas configurações do sistema ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            ' The answer is read from the modal's DialogResult property after ShowDialog returns.
            ' Any answer other than Yes leaves configuration untouched.
            Dim Resultado As DialogResult = frmModalGlobal.DialogResult
            If Resultado = DialogResult.Yes Then

                Dim _alterarValorKey As New Key.BLL.AlterarValorKey_SysBo

                Dim _resposta As Boolean = _alterarValorKey.AlterarValorKey_Sys(txtRNTRC.Text.Trim, 600)

                If _resposta = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If

                Dim _buscarValorChaveConfig As New Key.BLL.ObterValorChaveConfigBo

                dtConfigGeral = New DataTable
                ' dtConfigGeral is reloaded here but dv is not rebuilt, so dv keeps wrapping the
                ' table that was loaded earlier.
                dtConfigGeral = _buscarValorChaveConfig.ObterDadosChave("", "")

                _buscarValorChaveConfig = Nothing
                _alterarValorKey = Nothing
                GC.Collect()

            Else

            End If

        End If
    End Sub

    Private Sub lblTipoEmissao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTipoEmissao.Click

        '1-Normal
        '3-Contingência SCAN
    End Sub

    ''' <summary>
    ''' Double-clicking toggles between normal and contingency emission, keeps Label28 and
    ''' lblTipoEmissao showing the same text, and records the change.
    ''' </summary>
    Private Sub Label28_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label28.DoubleClick
        ' "1-Normal" is tested first. Text containing neither "1-Normal" nor "SCAN" changes
        ' nothing and writes no log.
        If Label28.Text.Trim.Contains("1-Normal") Then
            Label28.Text = "Emissão: 3-Contingência SCAN"
            lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"

            ' Only the in-memory row 0 of dt_uninfeEmpresaSelecionada changes here. It must exist,
            ' or the indexer throws.
            dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis") = "3"
            _log = New Key.LOG.KeyLog
            ' The user code and name joined with the output of PreparaStringNFe on today's short
            ' date are passed as the third argument of KeyLog.Log.
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            ' The log line is pipe-separated: action, user code and name, Windows user name, then
            ' the current date and time.
            msgLog = "Alterou TIPO de Transmissão para SCAN. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            ' Log files go under the LOG folder beneath _pathApp.
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()

        ElseIf Label28.Text.Trim.Contains("SCAN") Then
            Label28.Text = "Emissão: 1-Normal"
            lblTipoEmissao.Text = "Emissão: 1-Normal"

            ' Switching back writes "1" to tpEmis and logs the return to normal emission.
            dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis") = "1"
            _log = New Key.LOG.KeyLog
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            msgLog = "Alterou TIPO de Transmissão para NORMAL. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()
        End If
    End Sub

    Private Sub optIPOutros_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIPOutros.CheckedChanged

    End Sub

    Private Sub optFPOutros_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFPOutros.CheckedChanged

    End Sub

    Private Sub optIPRemetente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIPRemetente.CheckedChanged

    End Sub

    Private Sub lblAmbiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAmbiente.Click

    End Sub

    ''' <summary>
    ''' Same toggle as Label28_DoubleClick, started from lblTipoEmissao, and it updates both labels
    ''' in the same way.
    ''' </summary>
    Private Sub lblTipoEmissao_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTipoEmissao.DoubleClick

        If lblTipoEmissao.Text.Trim.Contains("1-Normal") Then
            lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
            Label28.Text = "Emissão: 3-Contingência SCAN"
            dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis") = "3"
            _log = New Key.LOG.KeyLog
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            msgLog = "Alterou TIPO de Transmissão para SCAN. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()

        ElseIf lblTipoEmissao.Text.Trim.Contains("SCAN") Then
            lblTipoEmissao.Text = "Emissão: 1-Normal"
            Label28.Text = "Emissão: 1-Normal"
            dt_uninfeEmpresaSelecionada.Rows(0)("tpEmis") = "1"
            _log = New Key.LOG.KeyLog
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            msgLog = "Alterou TIPO de Transmissão para NORMAL. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking toggles AmbienteCodigo between "1" and "2" on row 0 of
    ''' dt_uninfeEmpresaSelecionada. No confirmation is asked, and the change is logged.
    ''' </summary>
    Private Sub lblAmbiente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAmbiente.DoubleClick

        ' The production test matches the full "Ambiente: 1-Produção" text, while the reverse test
        ' only looks for "Homologação". A label matching neither stays unchanged.
        If lblAmbiente.Text.Trim.Contains("Ambiente: 1-Produção") Then
            lblAmbiente.Text = "Ambiente: 2-Homologação"
            dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo") = "2"
            _log = New Key.LOG.KeyLog
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            msgLog = "Alterou TIPO de Ambiente Homologação. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()

        ElseIf lblAmbiente.Text.Trim.Contains("Homologação") Then
            lblAmbiente.Text = "Ambiente: 1-Produção"
            ' Nothing in this handler writes the row back to storage. The code is held only in the
            ' in-memory table.
            dt_uninfeEmpresaSelecionada.Rows(0)("AmbienteCodigo") = "1"
            _log = New Key.LOG.KeyLog
            Dim fuso As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)


            msgLog = "Alterou TIPO  de Ambiente Produção. |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, fuso)
            _log = Nothing
            GC.Collect()

        End If
    End Sub

    Private Sub txtCFOP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFOP.Enter
        Try
            ' Selecting all on focus lets typing replace the whole CFOP value.
            txtCFOP.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entering txtProdutoP while dgDocumentos is empty and txtDocumento holds text runs the
    ''' SolarUIButtonRodape7 click handler, passing Nothing for both arguments.
    ''' </summary>
    Private Sub txtProdutoP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdutoP.Enter
        If dgDocumentos.Rows.Count < 1 Then
            If txtDocumento.Text.Trim <> "" Then
                SolarUIButtonRodape7_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub picCalc1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc1.MouseLeave
        ' The red image is restored when the pointer leaves, undoing the green image set on hover.
        picCalc1.Image = My.Resources.calculadora32Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora32Verde
    End Sub

    Private Sub picCalc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalc1.Click
        ' Launches the system calculator minimized with focus. The call does not wait for it to
        ' close.
        Call Shell("calc.exe", AppWinStyle.MinimizedFocus)
    End Sub


    Private Sub gridCtes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCtes.CellContentClick

    End Sub

    Private Sub txtSerie_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerie.TextChanged

    End Sub

    Private Sub chkSinc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSinc.CheckedChanged

    End Sub

    ''' <summary>
    ''' Same rule as txtBase_Enter: entering txtxObs with an empty gridInfQ runs
    ''' SolarUIButtonRodape6_Click with Nothing arguments.
    ''' </summary>
    Private Sub txtxObs_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtxObs.Enter
        If gridInfQ.Rows.Count < 1 Then
            SolarUIButtonRodape6_Click(Nothing, Nothing)
        End If
    End Sub

End Class
