' Works out cost and sale prices for one product on a quick-pricing form. On load it reads rates,
' margins and the formula choice from the configuration table, fills the input boxes and, when
' AlterarPreco is set, loads the product. Leaving an input box or clicking an option runs
' Calcula_CMV. Calcula_CMV either hands off to another formula routine or fills an
' AlterarPrecoDeVendaBo, runs its calculation steps in order and writes the results back to the
' display boxes. The form-level fields it uses, such as formuladePreco, the mb5291 rates and
' oPreco, are shared across calls.
Imports Cadastro.BLL
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports Key.BLL
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.FuncoesGlobais
Imports System.Security.Permissions
Imports System.Security

Partial Public Class frmCalculoRapidoPreco
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes everything from the current box contents on each call. A new
    ''' AlterarPrecoDeVendaBo is built every time, so no result from an earlier run carries over.
    ''' Only AlterarPrecoDeVendaExxeptions is caught and shown in a message box. Any other exception
    ''' goes back to the event handler that made the call.
    ''' </summary>
    Public Sub Calcula_CMV()
        Try
            ' Combo indexes and formula codes differ. Index 2 runs Sebrae as code 2, index 1 runs
            ' Norlerel as code 3, and index 0 falls through to the default calculation below.
            Select Case cboFormula.SelectedIndex
                Case 2 'Formula do Sebrae 
                    ' formuladePreco is a shared field, so choosing a formula here also changes
                    ' the value the rest of the form sees.
                    formuladePreco = 2
                    Calcula_SEBRAE()
                    Exit Sub
                Case 1
                    formuladePreco = 3
                    Calcula_NORLEREL()
                    Exit Sub
            End Select

            ' Nothing is calculated while all four margin boxes (sale, installment, promotion,
            ' minimum) are blank. This lets the form load and take focus before any margin has
            ' been filled in.
            If txtMV.Text.Trim = "" AndAlso txtMPr.Text.Trim = "" AndAlso txtMP.Text.Trim = "" AndAlso txtMM.Text.Trim = "" Then
                Exit Sub
            End If

            oPreco = New AlterarPrecoDeVendaBo
            ' A factory value that isNumero reads as zero, including blank or non-numeric text,
            ' stops the calculation before any output box is touched.
            If isNumero(txtVFab.Text.Trim) = 0 Then
                Exit Sub
            End If

            ' The two mb5291 rates are copied only when they are positive. A zero rate leaves the
            ' business object's own value in place.
            If mb5291FE > 0 Then
                oPreco.b5291FE = mb5291FE
            End If
            If mb5291DE > 0 Then
                oPreco.b5291DE = mb5291DE
            End If

            oPreco.Federais = isNumero(txtAIF.Text.Trim)
            oPreco.Fabrica = isNumero(txtVFab.Text.Trim)
            oPreco.Desconto = isNumero(txtADesc.Text.Trim)
            ' Fabrica_Liquido runs only after Fabrica and Desconto are both set, because it works
            ' on those two values. Every later read of oPreco.Fabrica in this method happens after
            ' this call.
            oPreco.Fabrica_Liquido()
            If optStReais.Checked = True Then
                If isNumero(txtVtrib.Text.Trim) > 0 Then
                    oPreco.VALOR_ST = isNumero(txtVtrib.Text.Trim)
                End If
            End If
            oPreco.VALOR_ST = FormatNumber(isNumero(txtVtrib.Text.Trim), 3)
            txtVtrib2.Text = FormatNumber(oPreco.VALOR_ST, 2)
            oPreco.FORAESTADO = False

            ' The remaining rates and the four margins (minimum, installment, promotion, sale) are
            ' loaded before CALCULA_CMC runs.
            oPreco.RT = isNumero(txtART.Text.Trim)

            oPreco.ICMSC = isNumero(txtAICMSC.Text.Trim)
            oPreco.ICMSD = isNumero(txtAICMSD.Text.Trim)

            Dim dblFabLiquido As Double = FormatNumber(oPreco.Fabrica, 2)
            oPreco.IPI = isNumero(txtAIPI.Text.Trim)
            oPreco.Frete = isNumero(txtAFrete.Text.Trim)
            Text11.Text = FormatNumber(oPreco.Frete)

            oPreco.Outro = isNumero(txtAOutros.Text.Trim)
            txtAOutros.Text = isNumero(txtAOutros.Text)
            oPreco.Comissao = isNumero(txtACOmis.Text.Trim)
            oPreco.MLPMi = isNumero(txtMM.Text.Trim)
            oPreco.MLPRr = isNumero(txtMPr.Text.Trim)
            oPreco.MLPRz = isNumero(txtMP.Text.Trim)
            oPreco.MLPVi = isNumero(txtMV.Text.Trim)

            ' When the reais option is off, txtVtrib is read as a percentage of Fabrica + IPI +
            ' Frete, using the values stored in oPreco at this point. For example, 100 + 10 + 5 =
            ' 115, and at 20 this gives 115 × 20 / 100 = 23 for VALOR_ST. A zero or blank
            ' percentage keeps the VALOR_ST set earlier.
            If optStReais.Checked = False Then
                If isNumero(txtVtrib.Text.Trim) > 0 Then
                    Dim aux As Double = oPreco.Fabrica + oPreco.IPI + oPreco.Frete
                    Dim aux2 As Double = (aux * isNumero(txtVtrib.Text.Trim)) / 100
                    oPreco.VALOR_ST = aux2
                End If

            End If

            ' CALCULA_CMC must run before CALCULA_FEDERAIS, and both must run before any of the
            ' values below are read. The boxes that follow show the values those two steps
            ' produce.
            oPreco.CALCULA_CMC()
            oPreco.CALCULA_FEDERAIS()

            Text10.Text = FormatNumber(oPreco.Desconto, 2)
            txtVtrib2.Text = FormatNumber(oPreco.VALOR_ST, 2)
            Text9.Text = FormatNumber(oPreco.VALOR_RT_DO_CREDITO, 2) 'aliguota normal rt crédito 
            Text16.Text = FormatNumber(oPreco.VALOR_ICMSC, 2)
            Text11.Text = FormatNumber(oPreco.Frete, 2)
            Text13.Text = FormatNumber(oPreco.IPI, 2)
            Text17.Text = FormatNumber(oPreco.Outro, 2)
            Text12.Text = FormatNumber(oPreco.CARGA_MERIA_SIMPLIFICADA, 2)

            ' When the guaranteed-advance rate is positive, Text14 shows the advance value.
            ' Otherwise Text14 is filled after the result step with the ICMS to pay. Either way,
            ' exactly one of the two values ends up in the box.
            If isNumero(txtAGST.Text) > 0 Then
                Text14.Text = FormatNumber(oPreco.VALOR_ANTECIPADO_GARANTIDO, 2)
            End If

            txtVCVC.Text = FormatNumber(oPreco.VALOR_CMC, 2)
            txtValorPra.Text = FormatNumber(oPreco.PRECO_PRAZO, 2)
            txtValorMin.Text = FormatNumber(oPreco.PRECO_MINIMO, 2)
            txtValorVis.Text = FormatNumber(oPreco.PRECO_VISTA, 2)
            txtValorPro.Text = FormatNumber(oPreco.PRECO_PROMOCAO, 2)

            ' OPCAO has to be set before CALCULA_RESULTADO_E_DEBITOS_SAIDA. The checks run in a
            ' fixed order: Option10 gives 4, Option9 gives 2, Option7 gives 1 and Option8 gives 3.
            ' If none of them is checked, OPCAO is not assigned here.
            If Option10.Checked = True Then
                oPreco.OPCAO = 4
            ElseIf Option9.Checked = True Then
                oPreco.OPCAO = 2
            ElseIf Option7.Checked Then
                oPreco.OPCAO = 1
            ElseIf Option8.Checked Then
                oPreco.OPCAO = 3
            End If

            oPreco.CALCULA_RESULTADO_E_DEBITOS_SAIDA()
            Text8.Text = FormatNumber(oPreco.VALOR_IF_RECOLHER, 2)
            Text18.Text = FormatNumber(oPreco.VALOR_COMIS_PG, 2)
            If isNumero(txtAGST.Text) = 0 Then
                Text14.Text = FormatNumber(oPreco.VALOR_ICMS_PG, 2)
            End If

            ' These four profit boxes are filled only after the result step has run.
            txtPr.Text = FormatNumber(oPreco.LUCRO_PRA, 2)
            txtVI.Text = FormatNumber(oPreco.LUCRO_VIS, 2)
            txtPro.Text = FormatNumber(oPreco.LUCRO_PRO, 2)
            txtMI.Text = FormatNumber(oPreco.LUCRO_MIN, 2)
        Catch ex As AlterarPrecoDeVendaExxeptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Tentar Calcular Preço de Venda.", ex.Message, CustomMsgBoxIcon.ErrorIcon, CustomMsgBoxbtn.Ok)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Loads configuration into the form fields, picks the formula in the combo, fills the default
    ''' rates and margins, and then shows the form.
    ''' </summary>
    Private Sub frmCalculoRapidoPreco_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim indice As Integer
        indice = 0

        If SubTitle Is Nothing Then
            SubTitle = ""
        End If
        'Carrega as Aliquotas 
        Dim dw As New DataView(dtConfigGeral)

        Dim filtro = "CHAVE = 202"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            ' The key 202 rate is loaded only when dblASimples is not already positive, so a value
            ' set before loading takes precedence.
            If dblASimples <= 0 Then
                dblASimples = dw(0).Row.Item("Dados").ToString
            End If
        End If
        filtro = "CHAVE = 204"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblAComis = dw(0).Row.Item("Dados").ToString
        End If

        filtro = "CHAVE = 207"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblMAV = dw(0).Row.Item("Dados").ToString
        End If
        filtro = "CHAVE = 208"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblMAP = dw(0).Row.Item("Dados").ToString
        End If

        filtro = "CHAVE = 209"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblMin = dw(0).Row.Item("Dados").ToString
        End If

        filtro = "CHAVE = 210"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblMPromo = dw(0).Row.Item("Dados").ToString
        End If
        filtro = "CHAVE = 211"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblICMSUF = dw(0).Row.Item("Dados").ToString
        End If
        filtro = "CHAVE = 216"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblOutro = dw(0).Row.Item("Dados").ToString
        End If
        filtro = "CHAVE = 95"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            ' Key 95 is parsed with CBool, so its Dados text must convert to a Boolean or the load
            ' fails.
            bytOptanteSimplesNacional = CBool(dw(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 202"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            If dblASimples <= 0 Then
                dblASimples = isNumero(dw(0).Row.Item("Dados").ToString)
            End If
        End If

        filtro = "CHAVE = 1107"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            sAlicPISN = isNumero(dw(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 1109"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            sAlicCOFINSN = isNumero(dw(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 213"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblagSTPadaro = isNumero(dw(0).Row.Item("Dados").ToString)
        End If
        filtro = "CHAVE = 204"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            dblAComis = isNumero(dw(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 592"
        dw.RowFilter = filtro
        If dw.Count > 0 Then
            ' Only a positive key 592 value replaces formuladePreco. Zero or negative values leave
            ' the current value unchanged.
            If CInt(dw(0).Row.Item("Dados").ToString) > 0 Then
                formuladePreco = CInt(dw(0).Row.Item("Dados").ToString)
            End If
        End If

        ' When no formula is configured, the code tries to insert key 592 with the value 1. If the
        ' insert succeeds, formuladePreco stays 0, which the Select below treats the same as 1. If
        ' the insert fails or throws, a warning is shown and loading continues.
        If formuladePreco = 0 Then 'caso a chave não esteja preenchida.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo

                If _IncluirKey_SysBo.IncluirKey_SysBo(592, "USAR PARA CALCULO DE CUSTO 1-SYRILIO-PADRAO 2-AGRO MODELO-SEBRAE 3-NORLEREL-GARANTIDO", "1", False) = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592", "USAR PARA CALCULO DE CUSTO 1-SYRILIO-PADRAO 2-AGRO MODELO-SEBRAE 3-NORLEREL-GARANTIDO" & vbNewLine & "INCLUA MANUALMENTE.", CustomMsgBoxIcon.WarningIcon, CustomMsgBoxbtn.Ok)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, CustomMsgBoxIcon.ErrorIcon)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                ' The helper object is released and a collection is forced whether the insert
                ' worked or not.
                GC.Collect()
            End Try
        End If

        ' Formula codes are turned into combo indexes here, the reverse of the mapping in
        ' Calcula_CMV. Codes 0 and 1 both give index 0, code 2 gives index 2 and code 3 gives
        ' index 1. Any other code leaves the combo unchanged.
        Select Case formuladePreco
            Case 0 'Padrão Talvivex
                cboFormula.SelectedIndex = 0
            Case 1 'Padrão Talvivex
                cboFormula.SelectedIndex = 0
            Case 2 'Formula Sebrae
                cboFormula.SelectedIndex = 2
            Case 3 'Formula Norlerel
                ' For formula 3, the label is changed to a tax-substitution percentage.
                Label7.Text = "% S.T"
                cboFormula.SelectedIndex = 1
                ' The Norlerel formula prefills txtART with the DE rate, or with the FE rate when
                ' DE is zero.
                If mb5291DE > 0 OrElse mb5291FE > 0 Then
                    txtART.Text = FormatNumber(If(mb5291DE > 0, mb5291DE, mb5291FE), 2)
                End If
        End Select


        If CDbl(cstPisCofins) <= 0 Then
            cstPisCofins = 0
        End If

        Try
            ' A non-blank cstPisCofins that converts to a number replaces dblASimples. A
            ' conversion failure is ignored, and dblASimples keeps its loaded value.
            If Not cstPisCofins.Trim = "" Then
                dblASimples = CDbl(cstPisCofins)
            End If
        Catch ex As Exception

        End Try

        ' txtAIF is filled from dblASimples only when it has no numeric value yet, so a value
        ' already typed into it is kept.
        If isNumero(txtAIF.Text) = 0 Then
            txtAIF.Text = dblASimples
        End If

        ' Each configured value is rounded to two decimals before it reaches its text box; for
        ' example, 3.456 becomes 3.46.
        dblASimples = FormatNumber(dblASimples, 2)
        dblAComis = FormatNumber(dblAComis, 2)
        dblMAV = FormatNumber(dblMAV, 2)
        dblMAP = FormatNumber(dblMAP, 2)
        dblMin = FormatNumber(dblMin, 2)
        dblMPromo = FormatNumber(dblMPromo, 2)
        dblICMSUF = FormatNumber(dblICMSUF, 2)
        dblOutro = FormatNumber(dblOutro, 2)
        txtACOmis.Text = dblAComis
        txtAOutros.Text = dblOutro
        txtAICMSD.Text = dblICMSUF
        txtMP.Text = dblMAP
        txtMV.Text = dblMAV
        txtMM.Text = dblMin
        txtMPr.Text = dblMPromo

        ' The user number is appended to the label's existing text instead of replacing it.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim vr = My.Application.Info.Version

            ' If reading the logged-in company's data throws, the label falls back to showing only
            ' the assembly version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            vr = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' The product is loaded only in change-price mode, and in that mode the form is also
        ' resized.
        If AlterarPreco = True Then
            ObterDadosProduto()
            Me.Size = New Size(915, 518)
        End If

        ' The fade-in runs first. The timer then moves focus to the factory value box once the
        ' load is done.
        fade_in()
        tm1.Enabled = True

        'verifica se o usuario logado tem a permissao 07= BLOQUEIA ALTERACAO DE PRECO 
        If permissaoUsuario IsNot Nothing Then
            ' Permission 07 read as true on the first permission row locks all four price boxes.
            ' Users without it can still type prices.
            If permissaoUsuario.Rows(0).Item("Permis07") Then
                txtValorPra.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado_Completo_ComMsgPoupup
                txtValorMin.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado_Completo_ComMsgPoupup
                txtValorPro.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado_Completo_ComMsgPoupup
                txtValorVis.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.Bloqueado_Completo_ComMsgPoupup
            End If
        End If

    End Sub
    ''' <summary>
    ''' The timer fires only once. It disables itself and then gives focus to the factory value box.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtVFab.Focus()
    End Sub

    ''' <summary>
    ''' Opacity goes up in steps of 0.5 and the loop stops once the value passes 1.1. That gives
    ''' exactly three frames, at 0, 0.5 and 1, with a 2 ms pause after each.
    ''' </summary>
    Sub fade_in()

        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)

            i = i + 0.5
        Loop While i <= 1.1


    End Sub

    ''' <summary>
    ''' Every Leave and Click handler below recalculates the whole form, so each edit updates every
    ''' result box at once.
    ''' </summary>
    Private Sub txtVFab_Leave(sender As Object, e As EventArgs) Handles txtVFab.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtACOmis_Leave(sender As Object, e As EventArgs) Handles txtACOmis.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtaoutros_Leave(sender As Object, e As EventArgs) Handles txtAOutros.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtAICMSD_Leave(sender As Object, e As EventArgs) Handles txtAICMSD.Leave
        Calcula_CMV()
    End Sub


    Private Sub txtaipi_Leave(sender As Object, e As EventArgs) Handles txtAIPI.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtAGST_Leave(sender As Object, e As EventArgs) Handles txtAGST.Leave
        Calcula_CMV()
    End Sub

    ''' <summary>
    ''' The raw text is copied to txtVtrib2 before the recalculation. Calcula_CMV then overwrites it
    ''' with the formatted VALOR_ST.
    ''' </summary>
    Private Sub txtvtrib_Leave(sender As Object, e As EventArgs) Handles txtVtrib.Leave
        txtVtrib2.Text = txtVtrib.Text
        Calcula_CMV()
    End Sub

    Private Sub txtAFrete_Leave(sender As Object, e As EventArgs) Handles txtAFrete.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtadesc_Leave(sender As Object, e As EventArgs) Handles txtADesc.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtAICMSC_Leave(sender As Object, e As EventArgs) Handles txtAICMSC.Leave
        Calcula_CMV()
    End Sub
    ''' <summary>
    ''' A click also triggers a recalculation, even though Calcula_CMV reads only Option7 through
    ''' Option10 and optStReais.
    ''' </summary>
    Private Sub Option12_Click(sender As Object, e As EventArgs) Handles Option12.Click
        Calcula_CMV()
    End Sub
    Private Sub chkCM_Click(sender As Object, e As EventArgs) Handles chkCM.Click
        Calcula_CMV()
    End Sub

    Private Sub chkCMN_Click(sender As Object, e As EventArgs) Handles chkCMN.Click
        Calcula_CMV()
    End Sub

    Private Sub Check1_Click(sender As Object, e As EventArgs) Handles Check1.Click
        Calcula_CMV()
    End Sub

    Private Sub ChromeRadioButton1_Click(sender As Object, e As EventArgs) Handles ChromeRadioButton1.Click
        Calcula_CMV()
    End Sub

    Private Sub Option9_Click(sender As Object, e As EventArgs) Handles Option9.Click
        Calcula_CMV()
    End Sub

    Private Sub Option10_Click(sender As Object, e As EventArgs) Handles Option10.Click
        Calcula_CMV()
    End Sub

    Private Sub Option8_Click(sender As Object, e As EventArgs) Handles Option8.Click
        Calcula_CMV()
    End Sub

    Private Sub Option7_Click(sender As Object, e As EventArgs) Handles Option7.Click
        Calcula_CMV()
    End Sub

    Private Sub txtART_Leave(sender As Object, e As EventArgs) Handles txtART.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtAIF_Leave(sender As Object, e As EventArgs) Handles txtAIF.Leave
        Calcula_CMV()
    End Sub

    ''' <summary>
    ''' The margin boxes also start the recalculation. This is the first point at which Calcula_CMV
    ''' can get past its check that all margins are blank.
    ''' </summary>
    Private Sub txtMP_Leave(sender As Object, e As EventArgs) Handles txtMP.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtMM_Leave(sender As Object, e As EventArgs) Handles txtMM.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtMPr_Leave(sender As Object, e As EventArgs) Handles txtMPr.Leave
        Calcula_CMV()
    End Sub

    Private Sub txtMV_Leave(sender As Object, e As EventArgs) Handles txtMV.Leave
        Calcula_CMV()
    End Sub


End Class
