' Handles the main menu's background-worker completion, the chart and panel animations, and the
' buttons that open other forms. Each form-opening handler runs the same steps in order. It
' refuses when ClienteBloqueado is True, shows the wait message and builds the target form. It
' then loads the company's configuration XML into that form's shared dt_uninfeEmpresaSelecionada
' table, copies this menu's session fields onto the new form, shows it, closes the wait message
' and calls controlaPanelsSubMenu(Nothing). The refresh picture clears and repositions Chart1 to
' Chart4 and starts BackAvisos, whose completion handler turns the graph tables into the display
' flags.
Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread once BackAvisos finishes and turns the graph tables it filled into
    ''' four display flags. Each flag is True only when its table has a first row carrying a value
    ''' above zero. A table with no rows gives False.
    ''' </summary>
    Private Sub BackAvisos_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackAvisos.RunWorkerCompleted
        ' Reused as a scratch flag for each table in turn, so it is reset to False before every
        ' new check.
        Dim isFim As Boolean = False


        If dtGrafico.Rows.Count > 0 Then
            ' TOTAL_ANO must convert to an integer. CInt raises an exception on DBNull or
            ' non-numeric text instead of treating it as zero.
            If CInt(dtGrafico.Rows(0)("TOTAL_ANO")) > 0 Then
                isFim = True
            End If
        End If

        If isFim Then
            mostrarGrafivoV1 = True
        Else
            mostrarGrafivoV1 = False
        End If

        isFim = False

        If dtGraficoFAR.Rows.Count > 0 Then
            ' Val reads leading digits and returns 0 for empty or non-numeric text, so a row whose
            ' columns 1 to 3 are all zero, blank or text leaves the flag False. Column 0 is never
            ' checked. For example, values "0", "", "12.5" give True because 12.5 > 0.
            If Val(dtGraficoFAR.Rows(0)(1)) > 0 OrElse Val(dtGraficoFAR.Rows(0)(2)) > 0 OrElse Val(dtGraficoFAR.Rows(0)(3)) > 0 Then
                isFim = True
            End If
        End If

        If isFim Then
            mostrarGraficoF1 = True
        Else
            mostrarGraficoF1 = False
        End If

        isFim = False

        If dtGraficoFAP.Rows.Count > 0 Then
            ' Same rule as the table above: any of columns 1, 2 or 3 of the first row above zero
            ' enables the second graph.
            If Val(dtGraficoFAP.Rows(0)(1)) > 0 OrElse Val(dtGraficoFAP.Rows(0)(2)) > 0 OrElse Val(dtGraficoFAP.Rows(0)(3)) > 0 Then
                isFim = True
            End If
        End If

        If isFim Then
            mostrarGraficoF2 = True
        Else
            mostrarGraficoF2 = False
        End If

        isFim = False

        ' Unlike the other tables, any row at all is enough here; the values are not inspected.
        If dtGraficoPRMM.Rows.Count > 0 Then
            mostrarGraficoF3 = True
        Else
            mostrarGraficoF3 = False
        End If

    End Sub

    ''' <summary>
    ''' Passes Nothing for both arguments, so btnSair_Click must not rely on sender or e.
    ''' </summary>
    Private Sub NsControlButton1_Click_2(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        btnSair_Click(Nothing, Nothing)
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' Target left edge for the panel: PrevisaoDoTempo1.Left plus txtBusca.Width plus a 1-pixel
        ' gap. For example, 900 + 250 + 1 = 1151.
        Dim x = PrevisaoDoTempo1.Left + txtBusca.Width + 1
        

        ' Slides the panel to that position with an accelerating 500-ms animation; the call
        ' returns before the movement ends.
        Transitions.Transition.run(pncareceber, "Left", _
                       x, New Transitions.TransitionType_Acceleration(500))


    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click

        ' Same target as Button12_Click, so both panels end up at the same left edge.
        Dim x = PrevisaoDoTempo1.Left + txtBusca.Width + 1


        Transitions.Transition.run(pnapagar, "Left", _
                       x, New Transitions.TransitionType_Acceleration(500))


    End Sub

    Private Sub btnMmAPagar_Click(sender As System.Object, e As System.EventArgs) Handles btnMmAPagar.Click

    End Sub

    Private Sub btnApagar_Click(sender As System.Object, e As System.EventArgs) Handles btnApagar.Click
        ' Blocked clients get a modal message and the form is never created.
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        ' The wait message stays up while the form is built and is closed only after Show, so an
        ' exception in between leaves it open.
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.Financeiro.minhasuperrola
        ' complementoPastaUninfe is a field: it becomes "\nfse" when serviconouninfe is "02" and
        ' otherwise keeps whatever value it already held.
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        ' The path is folder, then "\", then CGC, then the suffix, then "\UniNfeConfig.xml". For
        ' example, folder F, CGC C and suffix "\nfse" give F\C\nfse\UniNfeConfig.xml.
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        ' The shared table is set to Nothing when either the folder check or the file check fails,
        ' so the new form never sees a table left from an earlier opening.
        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                ' ReadXml infers the schema from the file; an unreadable or malformed file raises
                ' an exception here, with the wait message still shown.
                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                ' Tables("Empresa") returns Nothing when the file has no Empresa element, so the
                ' shared table can still be Nothing after a successful read.
                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                ' The executable path is handed to the form only when the configuration file
                ' exists.
                telaSuperRola.executavelUninfe = executavelUninfe

                ' dt_uninfeEmpresaSelecionada is set through the class name, so it is shared by
                ' every instance of the form and must be set before Show.
                View.Financeiro.minhasuperrola.dt_uninfeEmpresaSelecionada = New DataTable
                View.Financeiro.minhasuperrola.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.Financeiro.minhasuperrola.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Financeiro.minhasuperrola.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' The session fields are copied from this menu before Show, so the form has them when it
        ' loads.
        telaSuperRola._converter = False
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada


        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada

        telaSuperRola.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub Chart1_Click(sender As System.Object, e As System.EventArgs) Handles Chart1.Click

    End Sub

    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click

        Chart2.Visible = True
        Chart3.Visible = True
        Dim larguraForm = Me.Size.Width
        ' The chart width follows the form width minus 900. For example, a 1600-pixel form gives
        ' 700 × 164.
        Chart4.Size = New Size((larguraForm - 900), 164)
        Chart4.Left = Label1.Left + 500

        ' Chart1.Width - Chart1.Width + 500 is always 500, so Chart1 moves to x = 500 over 500 ms
        ' whatever its width.
        Transitions.Transition.run(Chart1, "Left", _
                       Chart1.Width - Chart1.Width + 500, New Transitions.TransitionType_CriticalDamping(500))

        ' The targets depend on each chart's own width. For example, a 300-wide Chart3 goes to
        ' 1380 and a 300-wide Chart2 goes to 1100.
        Transitions.Transition.run(Chart3, "Left", _
                       (Chart3.Width + 1080), New Transitions.TransitionType_CriticalDamping(700))

        Transitions.Transition.run(Chart2, "Left", _
                       Chart2.Width + 800, New Transitions.TransitionType_CriticalDamping(1000))

        Transitions.Transition.run(Chart4, "Left", _
                               Chart4.Width - Chart4.Width + 500, New Transitions.TransitionType_CriticalDamping(400))

        ' Places Chart3 below twice Chart2's height plus 50. For example, height 166 gives 382.
        ' Chart4 then sits 20 pixels below Chart3.
        Chart3.Top = Chart2.Height + Chart2.Height + 50

        Chart4.Top = Chart3.Top + Chart3.Height + 20

    End Sub

    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click


        ' The charts are made visible before animating so the slide is seen.
        Chart2.Visible = True
        Chart3.Visible = True

        ' Targets are offsets from txtBusca.Left - txtBusca.Width. For example, Left 600 and Width
        ' 200 give 1200 for Chart3 and Chart4 and 800 for Chart2.
        Transitions.Transition.run(Chart3, "Left", _
               (txtBusca.Left - txtBusca.Width) + 800, New Transitions.TransitionType_CriticalDamping(900))

        Transitions.Transition.run(Chart2, "Left", _
               (txtBusca.Left - txtBusca.Width) + 400, New Transitions.TransitionType_CriticalDamping(1000))

        Transitions.Transition.run(Chart4, "Left", _
               (txtBusca.Left - txtBusca.Width) + 800, New Transitions.TransitionType_CriticalDamping(600))

    End Sub

    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        ' statusComando records whether executacomando reported success, and the status thread is
        ' started in both cases. In the success branch it starts before statusComando is updated,
        ' and in the failure branch after.
        If executacomando("TEAMVIEWERQS.EXE") = True Then
            StartThread_AlterarStatusComando()
            statusComando = True
        Else
            statusComando = False
            StartThread_AlterarStatusComando()
        End If
        ' Blocks the handler until comandoExecutado becomes True, pumping messages with DoEvents
        ' so the form keeps repainting. If the flag never turns True, the handler never returns.
        Do While Me.comandoExecutado = False
            Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' Same opening sequence as btnApagar_Click, but for the report parameter form, which also gets
    ''' parametrosPelaTela = True.
    ''' </summary>
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click

        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New RPT.Financeiro.Apagar_1.frmParametro
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                RPT.Financeiro.Apagar_1.frmParametro.dt_uninfeEmpresaSelecionada = New DataTable
                RPT.Financeiro.Apagar_1.frmParametro.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                RPT.Financeiro.Apagar_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            RPT.Financeiro.Apagar_1.frmParametro.dt_uninfeEmpresaSelecionada = Nothing
        End If

        ' Set before Show so the parameter form knows it was opened from the menu screen.
        telaSuperRola.parametrosPelaTela = True
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada

        telaSuperRola.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    Private Sub PictureBox7_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox7.Click

        ' Opens the address in the system's default handler through the shell.
        System.Diagnostics.Process.Start(New ProcessStartInfo("http://www.empresa-software.example/"))

    End Sub

    ''' <summary>
    ''' Opens the point-of-sale form; apart from the steps shared with the other openers, it also
    ''' passes the open-state flag and the cash-register and PDV codes.
    ''' </summary>
    Private Sub btnPDV_Click(sender As System.Object, e As System.EventArgs) Handles btnPDV.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.Fiscal.frmPontoDeVendas

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = New DataTable
                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        ' uninfeJaAberto works as a latch here: it is copied from FuncoesLocal only when that is
        ' True and is never reset to False, so once set it stays set for later openings.
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If
        telaSuperRola.uninfeJaAberto = uninfeJaAberto
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        ' The first seller row supplies the codes: CGru becomes codigoCaixa and CList becomes
        ' codigoPDV. With no rows, both are 0. CInt raises an exception on DBNull values.
        If dtVendedor.Rows.Count > 0 Then
            telaSuperRola.codigoCaixa = CInt(dtVendedor.Rows(0).Item("CGru"))
            telaSuperRola.codigoPDV = CInt(dtVendedor.Rows(0).Item("CList"))
        Else
            telaSuperRola.codigoCaixa = 0
            telaSuperRola.codigoPDV = 0
        End If
        telaSuperRola.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)


    End Sub

    ''' <summary>
    ''' Opens the same point-of-sale form as btnPDV_Click with the same steps, from a second button.
    ''' </summary>
    Private Sub btnPDV2_Click(sender As System.Object, e As System.EventArgs) Handles btnPDV2.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.Fiscal.frmPontoDeVendas
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = New DataTable
                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Fiscal.frmPontoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If
        telaSuperRola.uninfeJaAberto = uninfeJaAberto
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        If dtVendedor.Rows.Count > 0 Then
            telaSuperRola.codigoCaixa = CInt(dtVendedor.Rows(0).Item("CGru"))
            telaSuperRola.codigoPDV = CInt(dtVendedor.Rows(0).Item("CList"))
        Else
            telaSuperRola.codigoCaixa = 0
            telaSuperRola.codigoPDV = 0
        End If

        telaSuperRola.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub btnMmAPagar_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnMmAPagar.MouseHover
        ' Hovering shows the payables submenu panel through the finance submenu routine.
        controlaPanelsSubMenu_Financeiro(pnSubFinanceiroAP)
    End Sub

    Private Sub btnCadastros_Click(sender As System.Object, e As System.EventArgs) Handles btnCadastros.Click

    End Sub

    Private Sub PictureBox8_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox8.Click

        ' Disabled so a second click cannot call RunWorkerAsync while BackAvisos is still busy,
        ' which BackgroundWorker rejects with an exception.
        PictureBox8.Enabled = False

        Transitions.Transition.run(Chart1, "Left", _
                       (txtBusca.Left - txtBusca.Width) + 800, New Transitions.TransitionType_CriticalDamping(500))
        ' Clearing the series empties each chart before the worker reloads the graph tables.
        Chart1.Series.Clear()


        Transitions.Transition.run(Chart2, "Left", _
       (txtBusca.Left - txtBusca.Width) + 1000, New Transitions.TransitionType_CriticalDamping(1000))
        Chart2.Series.Clear()

        Transitions.Transition.run(Chart3, "Left", _
             (txtBusca.Left - txtBusca.Width) + 1000, New Transitions.TransitionType_CriticalDamping(900))
        Chart3.Series.Clear()

        Transitions.Transition.run(Chart4, "Left", _
            (txtBusca.Left - txtBusca.Width) + 1000, New Transitions.TransitionType_CriticalDamping(500))
        Chart4.Series.Clear()


        ' Starts the worker on a background thread and returns at once;
        ' BackAvisos_RunWorkerCompleted sets the display flags once it ends.
        BackAvisos.RunWorkerAsync()

        Transitions.Transition.run(Chart1, "Left", _
                     (txtBusca.Left - txtBusca.Width) + 800, New Transitions.TransitionType_CriticalDamping(500))
        Chart1.Series.Clear()


        ' Chart1.Left is read when this call runs, before Chart1.Left is reassigned below, so
        ' these targets use Chart1's old position.
        Transitions.Transition.run(Chart2, "Left", _
       Chart1.Left, New Transitions.TransitionType_CriticalDamping(1000))
        Chart2.Series.Clear()

        Transitions.Transition.run(Chart3, "Left", _
             Chart1.Left, New Transitions.TransitionType_CriticalDamping(900))
        Chart3.Series.Clear()

        Transitions.Transition.run(Chart4, "Left", _
            Chart1.Left, New Transitions.TransitionType_CriticalDamping(500))
        Chart4.Series.Clear()

        Dim larguraForm = Me.Size.Width
        ' Chart1 and Chart4 are as wide as the form minus 700, and Chart2 and Chart3 are fixed at
        ' 300 × 166. For example, a 1600-pixel form gives 900 × 164.
        Chart1.Size = New Size((larguraForm - 700), 164)
        Chart1.Left = Label1.Left + 500

        Chart4.Size = New Size((larguraForm - 700), 164)
        Chart4.Left = Chart1.Left

        Chart2.Size = New Size(300, 166)
        Chart2.Left = Chart1.Left

        Chart3.Size = New Size(300, 166)
        Chart3.Left = Chart1.Left

        ' Chart3 sits below twice Chart2's height plus 70. For example, 166 gives 402.
        Chart3.Top = Chart2.Height + Chart2.Height + 70

    End Sub

    Private Sub btnPDV_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPDV.MouseHover
        ' Hovering over the point-of-sale button shows the billing submenu panel.
        controlaPanelsSubMenu(pnFaturamento)
    End Sub

    Private Sub PictureBox8_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox8.MouseHover
        ' Hover and leave swap between the blue and grey refresh icons.
        PictureBox8.Image = My.Resources.atualizar32Azul
    End Sub

    ''' <summary>
    ''' Opens the non-fiscal point-of-sale form with the same steps and seller codes as
    ''' btnPDV_Click.
    ''' </summary>
    Private Sub btnPDV3_Click(sender As System.Object, e As System.EventArgs) Handles btnPDV3.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.NaoFiscal.frmPontodeVendasNaoFiscal

        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"

        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                View.NaoFiscal.frmPontodeVendasNaoFiscal.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.frmPontodeVendasNaoFiscal.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.NaoFiscal.frmPontodeVendasNaoFiscal.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.NaoFiscal.frmPontodeVendasNaoFiscal.dt_uninfeEmpresaSelecionada = Nothing
        End If
        If FuncoesLocal.uninfeJaAberto = True Then
            uninfeJaAberto = True
        End If

        telaSuperRola.uninfeJaAberto = uninfeJaAberto
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada
        If dtVendedor.Rows.Count > 0 Then
            telaSuperRola.codigoCaixa = CInt(dtVendedor.Rows(0).Item("CGru"))
            telaSuperRola.codigoPDV = CInt(dtVendedor.Rows(0).Item("CList"))
        Else
            telaSuperRola.codigoCaixa = 0
            telaSuperRola.codigoPDV = 0
        End If
        telaSuperRola.Show()

        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    Private Sub btnEstoque_Click(sender As System.Object, e As System.EventArgs) Handles btnEstoque.Click

    End Sub

    ''' <summary>
    ''' Opens the price calculation form; unlike the sales forms it gets no seller codes or
    ''' open-state flag.
    ''' </summary>
    Private Sub btnCalcularPreco_Click(sender As System.Object, e As System.EventArgs) Handles btnCalcularPreco.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.Compras.frmCalcularPreco
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                View.Compras.frmCalcularPreco.dt_uninfeEmpresaSelecionada = New DataTable
                View.Compras.frmCalcularPreco.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.Compras.frmCalcularPreco.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.Compras.frmCalcularPreco.dt_uninfeEmpresaSelecionada = Nothing
        End If
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada

        telaSuperRola.Show()

        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)

    End Sub

    ''' <summary>
    ''' Opens the sales order form with the shared steps and session fields only.
    ''' </summary>
    Private Sub btnPedidoDeVendas_Click(sender As System.Object, e As System.EventArgs) Handles btnPedidoDeVendas.Click
        If ClienteBloqueado = True Then
            frmModalGlobal = New Core.MetroMessageBox("Permissões de Usuário", "Usuário sem níveis de permissões para completar a autenticação !!!", Core.MetroMessageBox.caixas.Asterisco, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return
        End If
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim telaSuperRola As New View.NaoFiscal.frmPedidoDeVendas
        If serviconouninfe = "02" Then
            complementoPastaUninfe = "\nfse"
        End If
        Dim uninfeEmpresaSelecionada As String = pastaUninfedaEmpresaSelecionada & "\" & CGC & complementoPastaUninfe & "\UniNfeConfig.xml"
        Dim executavelUninfe As String = pastaUninfedaEmpresaSelecionada & "\uninfe.exe"

        If Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.VerificaPastaUninfe(pastaUninfedaEmpresaSelecionada) Then
            If IO.File.Exists(uninfeEmpresaSelecionada) Then

                Dim dsUninfeEmpresaSelecionada As New DataSet
                Dim dtUninfeEmpresaSelecionada As New DataTable

                dsUninfeEmpresaSelecionada.ReadXml(uninfeEmpresaSelecionada)

                dtUninfeEmpresaSelecionada = dsUninfeEmpresaSelecionada.Tables("Empresa")

                telaSuperRola.executavelUninfe = executavelUninfe

                View.NaoFiscal.frmPedidoDeVendas.dt_uninfeEmpresaSelecionada = New DataTable
                View.NaoFiscal.frmPedidoDeVendas.dt_uninfeEmpresaSelecionada = dtUninfeEmpresaSelecionada
            Else
                View.NaoFiscal.frmPedidoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
            End If

        Else
            View.NaoFiscal.frmPedidoDeVendas.dt_uninfeEmpresaSelecionada = Nothing
        End If
        telaSuperRola.dtConfigGeral = Me.dtConfigGeral
        telaSuperRola._pathApp = Me._pathApp
        telaSuperRola.permissaoUsuario = Me.permissaoUsuario
        telaSuperRola.usuario = Me.usuario
        telaSuperRola.DadosEmpresaLogada = Me.DadosEmpresaLogada
        telaSuperRola.LinhaConexao = Me.LinhaConexao
        telaSuperRola.pastaUninfedaEmpresaSelecionada = Me.pastaUninfedaEmpresaSelecionada

        telaSuperRola.Show()
        Wait.BLL.Wait.Close()
        controlaPanelsSubMenu(Nothing)
    End Sub

    Private Sub PictureBox8_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox8.MouseLeave
        PictureBox8.Image = My.Resources.Atualizar32cinza
    End Sub

    Private Sub btnVendas_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnVendas.MouseHover
        ' Hovering over the sales button shows the sales submenu panel.
        controlaPanelsSubMenu(pnVendas)

    End Sub

    ''' <summary>
    ''' Finds the element named after the NFe type, "NFe", in the XML file and deserializes its text
    ''' into an NFe object, which it returns.
    ''' </summary>
    Public Function CarregarNFDeXML(versoes As Global.NFe.Classes.NFe, arquivoXml As String) As Global.NFe.Classes.NFe
        Return Global.Solar.Fiscal.FuncoesXml.XmlStringParaClasse(Of Global.NFe.Classes.NFe)(Global.Solar.Fiscal.FuncoesXml.ObterNodeDeArquivoXml(GetType(Global.NFe.Classes.NFe).Name, arquivoXml))
    End Function

End Class
