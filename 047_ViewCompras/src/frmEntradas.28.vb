' Event handlers of the purchase entry form. They attach a file to a supplier's fiscal document,
' prepare the attachment and freight tabs when those tabs are selected, open a price calculator
' form, and spread an ST ICMS amount or percentage over the product grid rows. They also show the
' stock of a clicked product, save an NCM change to the product record, and keep a list of GNRE
' guide numbers. The handlers share form-level state such as tobuscandoanexo, oPercentST2,
' frmModalGlobal, usuario and _pathApp, and the DialogResult of each modal MetroMessageBox decides
' which branch runs. Product edits and the financial choice are appended to a log file named after
' the user and the current date, under the application's LOG folder.
Imports System.Math
Imports System.Data

Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.IO
Imports System.Reflection
Imports Key.Entidades
Imports NFe.Classes
Imports NFe.Utils
Imports NFe.Components
Imports Cadastro.BLL
Imports Compras.BLL
Imports Key.BLL
Imports Key.LOG
Imports Key.Key_Critica
Imports Key.Utils
Imports Key.EmpresaBLL
Imports System.Xml.Serialization
Imports DFe.Classes
Imports GENERIC.BLL
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.Cadastros
Imports Financeiro.BLL
Imports Key.Caixa.BLL
Imports Vendas.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports ImportarNFe.BLL
Imports Wait.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick any file and add it as an attachment row, after checking the supplier
    ''' code, attachment type, fiscal document and document number. tobuscandoanexo is cleared at
    ''' the start and set to True only once a row has been added, so a cancelled dialog or a failed
    ''' check leaves it False.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        tobuscandoanexo = False

        Dim ofd As New OpenFileDialog()
        Dim strPAth As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location.Trim().ToUpper())
        ' define o nome da janela  
        ofd.Title = "Selecione um Arquivo."
        ofd.InitialDirectory = "C:\"
        ofd.Filter = "Arquivos de qualquer Tipo (*.*)|*.*"
        ofd.FilterIndex = 2
        ofd.RestoreDirectory = True

        ' se algo for escolhido  
        If ofd.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            ' tenta carregar o arquivo  
            If File.Exists(ofd.FileName.Trim) Then
                ' The supplier code is the first five characters of txtCCliforAnexo. For example,
                ' "00123 - NAME" gives Val("00123") = 123, which passes. A blank or non-numeric
                ' prefix gives 0 and stops here.
                If Val(ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5)) <= 0.0 Then
                    frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Fornecedor para continuar !!!", 6, 0)
                    frmModalGlobal.ShowDialog()
                    txtCCliforAnexo.SelectAll()
                    txtCCliforAnexo.Focus()
                    Exit Sub
                End If

                If cboTipoAnexo.Text.Trim = "TODOS" Then
                    frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um tipo de documento de anexo para continuar !!!", 6, 0)
                    frmModalGlobal.ShowDialog()
                    cboTipoAnexo.Focus()

                    Exit Sub
                End If

                If txtNFAnexo.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Documento Fiscal para continuar !!!", 6, 0)
                    frmModalGlobal.ShowDialog()
                    txtNFAnexo.SelectAll()
                    txtNFAnexo.Focus()
                    Exit Sub
                End If

                If txtDocAnexo.Text.Trim = "" Then
                    frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Código ou Número de Documento para continuar !!!", 6, 0)
                    frmModalGlobal.ShowDialog()
                    txtDocAnexo.SelectAll()
                    txtDocAnexo.Focus()
                    Exit Sub
                End If
                ' imagemScaneada is a form-level field that keeps the chosen path after this
                ' handler ends.
                imagemScaneada = ofd.FileName.Trim

                ' The second argument joins the supplier code and the fiscal document, e.g.
                ' "00123" & "4567" = "001234567". The attachment date is today's short date.
                AdicionaProdutoNoGrid(txtDocAnexo.Text.Trim, ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5) & txtNFAnexo.Text.Trim, imagemScaneada, FormatDateTime(Date.Now, DateFormat.ShortDate), cboTipoAnexo.Text.Trim, txtNFAnexo.Text.Trim, ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5))

                tobuscandoanexo = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' Every tab switch clears dgvProdutos2 and resets tobuscandoanexo. Each tab index then
    ''' prepares its own date ranges and starts its own timer.
    ''' </summary>
    Private Sub TabEntradas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabEntradas.SelectedIndexChanged

        dgvProdutos2.DataSource = Nothing
        Dim casos As Integer
        casos = TabEntradas.SelectedIndex
        Select Case casos
            ' Tabs after index 1 disable editing and deleting. Nothing in this handler turns them
            ' back on when the user returns to tab 0 or 1.
            Case Is > 1
                btnEditar.Enabled = False
                btnExcluir.Enabled = False
        End Select
        tobuscandoanexo = False
        ' Attachment tab: the range runs from the first day of the current month to the last day
        ' of the current month. When an entry is loaded and btnNovo shows "&Novo", the document,
        ' supplier and emission month are copied in first.
        If TabEntradas.SelectedIndex = 2 Then
            dtInicioAnexo.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
            If txtDoc.Text.Trim <> "" Then
                If btnNovo.Text = "&Novo" Then
                    txtNFAnexo.Text = txtDoc.Text.Trim
                    ' The start follows the emission month while the end stays at the current
                    ' month. For example, emission 15/03 with today in May gives 01/03 to 31/05.
                    dtInicioAnexo.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(dtEmis.Value), DateFormat.ShortDate)
                    txtCCliforAnexo.Text = txtCClifor.Text
                End If
            End If
            dtFimAnexo.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(Date.Now), DateFormat.ShortDate)

            ' VerificaAnexos runs after the dates and filters are set, so it sees the final range.
            VerificaAnexos()

            Timer5.Enabled = True
        ElseIf TabEntradas.SelectedIndex = 3 Then
            dtInicioFrete.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
            If txtDoc.Text.Trim <> "" Then
                If btnNovo.Text = "&Novo" Then
                    dtInicioFrete.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(dtEmis.Value), DateFormat.ShortDate)
                End If
            End If
            dtFinFrete.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(Date.Now), DateFormat.ShortDate)

            SolarComboBox_1.SelectedIndex = 0
            SolarDataPicker_1.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(Date.Now), DateFormat.ShortDate)
            ' DateAdd adds one month to the start, e.g. 01/03 becomes 01/04.
            SolarDataPicker_2.Value = FormatDateTime(DateAdd("m", 1, SolarDataPicker_1.Value), DateFormat.ShortDate)

            Timer6.Enabled = True
        ElseIf TabEntradas.SelectedIndex = 0 Then
            cboFiltrarPor.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Replaces any previous calculator with a new instance, copies the session, connection and
    ''' company data into it, and shows it without blocking this form.
    ''' </summary>
    Private Sub btnCalcularPreco_Click(sender As Object, e As EventArgs) Handles btnCalcularPreco.Click

        ' Dispose fails when no calculator has been created yet, and that error is ignored on
        ' purpose so the first click still works.
        Try
            oFormcalc.Dispose()

        Catch ex As Exception

        End Try

        Try
            oFormcalc = New frmCalcularPreco

        Catch ex As Exception

        End Try
        frmCalcularPreco.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormcalc.dtConfigGeral = dtConfigGeral
        oFormcalc._pathApp = _pathApp
        oFormcalc.permissaoUsuario = permissaoUsuario
        oFormcalc.usuario = usuario
        oFormcalc.DadosEmpresaLogada = DadosEmpresaLogada
        oFormcalc.LinhaConexao = LinhaConexao
        oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada

        ' A non-blank supplier box is taken to mean dtPessoa already holds that supplier in row 0.
        ' The emission date becomes both the start and the end of the calculator's range.
        If txtCClifor.Text.Trim <> "" Then
            oFormcalc.txtNClifor.Text = dtPessoa.Rows(0)("NClifor").ToString.Trim
            oFormcalc.txtParametro.Text = txtDoc.Text.Trim
            oFormcalc.dtInicio.Value = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            oFormcalc.dtFim.Value = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
        End If

        oFormcalc.Show()


    End Sub

    ''' <summary>
    ''' On Enter, text ending in "%" is treated as a percentage and any other text as a finished ST
    ''' amount. The user's answers then decide whether only the current item or every grid row is
    ''' updated.
    ''' </summary>
    Private Sub txtvICMSST2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtvICMSST2.KeyDown

        If e.KeyCode = Keys.Enter Then
            Dim LOtes As String = ""
            ' LOtes is the typed text with its percent signs removed, e.g. "12%" becomes "12". It
            ' stays "" when the text has no trailing "%".
            If Strings.Right(Trim(sender.text.ToString.Trim), 1) = "%" Then
                LOtes = sender.text.ToString.Trim
                LOtes = LOtes.Replace("%", "")
                LOtes = LOtes.Replace("%%", "")
                LOtes = LOtes.Replace("%%%", "")
                LOtes = LOtes.Replace("%%%%", "")
                LOtes = LOtes.Replace("%%%%%", "")
                LOtes = LOtes.Replace("%%%%%", "")
                LOtes = LOtes.Replace("%%%%%", "")
                LOtes = LOtes.Replace("%%%%%", "")
            End If

            If ExtencaoSolar.Right(txtvICMSST2.Text.Trim, 1) = "%" Then

                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja Este Percentual seja aplicado a todos os demais produtos desta relação ?", 5, 0)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    ' Refusing to apply the percentage to the other products clears oPercentST2,
                    ' so later plain amounts are not recalculated from an old percentage.
                    Case DialogResult.No
                        oPercentST2 = 0
                    Case Else
                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", 5, 0)
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case DialogResult.No

                                ' The percentage is kept in oPercentST2 and turned into an amount
                                ' for the current item. The base is package quantity × quantity ×
                                ' unit price, e.g. 2 × 5 × 10,00 = 100,00.
                                oPercentST2 = ExtencaoSolar.PegaNUmerodeumaString(txtvICMSST2.Text.Trim)
                                Dim Resultado2 As Double
                                Resultado2 = ExtencaoSolar.Percent(txtvICMSST2.Text.Trim, ExtencaoSolar.isNumero(txtQEmb.Text.Trim) * ExtencaoSolar.isNumero(txtQuant.Text.Trim) * ExtencaoSolar.isNumero(txtvUnCOM.Text.Trim))
                                txtvICMSST2.Text = FormatNumber(Resultado2, 2)
                                TotalizaItemResumido()

                            Case Else

                                ' The loop stops at the first row whose vProd is Nothing. Each
                                ' earlier row gets the percentage applied to its own QEmb × QCom ×
                                ' vUNCom, and the result is written to the LUCRO column.
                                For index5 As Integer = 0 To dgvProdutos.RowCount - 1

                                    If dgvProdutos.Rows(index5).Cells("vProd").Value Is Nothing Then
                                        Exit For
                                    Else


                                        Dim Fisico As Double

                                        ' The percentage text is stored into oPercentST2 through
                                        ' implicit conversion, e.g. "12" becomes 12.
                                        oPercentST2 = LOtes

                                        Fisico = ExtencaoSolar.Percent(LOtes, ExtencaoSolar.isNumero(dgvProdutos.Rows(index5).Cells("QEmb").Value.ToString.Trim) * ExtencaoSolar.isNumero(dgvProdutos.Rows(index5).Cells("QCom").Value.ToString.Trim) * ExtencaoSolar.isNumero(dgvProdutos.Rows(index5).Cells("vUNCom").Value.ToString.Trim))
                                        dgvProdutos.Rows(index5).Cells("LUCRO").Value = FormatNumber(Fisico, 2)

                                    End If
                                Next
                        End Select
                End Select

                ' Totals are recomputed once, after whichever branch ran.
                TotalizaItem(False)

            Else
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Quer que o sistema Calcule em todos os items do grid ?", 5, 0)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.No
                        ' A percentage remembered from an earlier entry replaces the typed amount.
                        ' For example, base 100,00 with oPercentST2 = 12 gives 100 × 12 / 100 =
                        ' 12,00. With oPercentST2 at 0 the typed amount is kept.
                        If oPercentST2 > 0 Then

                            Dim Resultado2 As Double
                            Dim Resultado4 As Double
                            Dim oTotalSt As String
                            Resultado2 = ExtencaoSolar.isNumero(txtQEmb.Text.Trim) * ExtencaoSolar.isNumero(txtQuant.Text.Trim) * ExtencaoSolar.isNumero(txtvUnCOM.Text.Trim)
                            Resultado4 = Resultado2 * oPercentST2 / 100

                            oTotalSt = FormatNumber(Resultado4, 2)
                            txtvICMSST2.Text = FormatNumber(oTotalSt, 2)

                        End If


                    Case Else

                        Dim vICMSST As Double
                        ' The typed amount is split evenly by RowCount, e.g. 30,00 over 3 rows
                        ' gives 10,00 in each LUCRO cell.
                        vICMSST = ExtencaoSolar.isNumero(txtvICMSST2.Text.Trim) / dgvProdutos.RowCount

                        For index5 As Integer = 0 To dgvProdutos.RowCount - 1
                            If dgvProdutos.Rows(index5).Cells("vProd").Value Is Nothing Then

                                Exit For

                            Else

                                dgvProdutos.Rows(index5).Cells("LUCRO").Value = FormatNumber(vICMSST, 2)
                            End If
                        Next


                End Select

                TotalizaItem(False)


            End If


        End If


    End Sub

    ''' <summary>
    ''' Shows the physical and fiscal stock of the clicked product. The boxes are reset to "0,00"
    ''' first, so they still read zero after a header click or when the lookup fails.
    ''' </summary>
    Private Sub dgvProdutos2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos2.CellClick
        Try
            txtEFiscal.Text = "0,00"
            txtEFisico.Text = "0,00"
            ' Header clicks, the new row and negative indexes are ignored.
            If e.RowIndex >= 0 AndAlso Not dgvProdutos2.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                Dim obRelacao As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
                ' The product is searched only by the CProd2 code. Every other filter is left
                ' blank or zero.
                dtProduto = obRelacao.ObterRelacaoProdutos(LinhaConexao, "",
                                                                     Val(dgvProdutos2.Rows(e.RowIndex).Cells("CProd2").Value.ToString.Trim),
                                                                     "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                obRelacao = Nothing
                GC.Collect()

                ' An empty result makes Rows(0) throw. The empty Catch then leaves both boxes at
                ' "0,00".
                txtEFisico.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fisico").ToString), 2)
                txtEFiscal.Text = FormatNumber(isNumero(dtProduto.Rows(0)("Fiscal").ToString), 2)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The calculator icon is red while the mouse is outside it and green while the mouse hovers
    ''' over it.
    ''' </summary>
    Private Sub picCalc1_MouseLeave(sender As Object, e As EventArgs) Handles picCalc1.MouseLeave
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(sender As Object, e As EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub

    ''' <summary>
    ''' Opens the Windows calculator minimized, without waiting for it to close.
    ''' </summary>
    Private Sub picCalc1_Click(sender As Object, e As EventArgs) Handles picCalc1.Click
        Shell("calc.exe", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' Only users whose Permis03 is set are asked, every time focus leaves the NCM box, whether to
    ''' save the NCM and name to the product record.
    ''' </summary>
    Private Sub txtNCM_Leave(sender As Object, e As EventArgs) Handles txtNCM.Leave
        If permissaoUsuario.Rows(0)("Permis03") Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Alterar no Banco de Dados. ?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult

                Case DialogResult.No
                    ' On refusal, btnExcluir.Tag is set to "nao" and focus moves to the form
                    ' itself.
                    btnExcluir.Tag = "nao"
                    Me.Select()
                Case Else
                    Try
                        Dim ALTERARPRODUTOCOMO2 As New AlterarProdutoBo

                        Dim vCprod As Double = Val(txtCProd.Text.Trim)

                        _Produto = New Key.Entidades.PRODUTO With {.CProd = vCprod}

                        ' Val of an empty or non-numeric code is 0. That throws here, and the
                        ' Catch below shows the message to the user.
                        If Val(vCprod) = 0 Then Throw New AlterarProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")

                        _Produto.NCM = txtNCM.Text.Trim
                        _Produto.NProd = txtNProd.Text.Trim
                        ALTERARPRODUTOCOMO2._PRODUTO = _Produto

                        ' Only the code, NCM and name are set on the new PRODUTO before
                        ' AlterarProduto is called.
                        retorno = ALTERARPRODUTOCOMO2.AlterarProduto

                        If retorno = True Then
                            _log = New KeyLog
                            Dim strNomeRelatorio As String
                            Dim texto As String
                            ' The log file name is the user code and name plus today's date passed
                            ' through PreparaStringNFe, so each user gets one file per day.
                            strNomeRelatorio = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                            ' Fields are separated by "|": the product, the application user, the
                            ' Windows user and the full timestamp.
                            texto = "Alterou dados do Produto : " & txtCProd.Text.Trim & "-" & txtNProd.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            _log.Log(_pathApp & "\LOG\", texto, strNomeRelatorio)
                            _log = Nothing
                            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0)
                            frmModalGlobal.ShowDialog()
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 6, 0)
                        frmModalGlobal.ShowDialog()

                    End Try

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds the trimmed text to the guide list only when that exact text is not already in it, so
    ''' repeated entries are skipped.
    ''' </summary>
    Private Sub btnAddGuiaST_Click(sender As Object, e As EventArgs) Handles btnAddGuiaST.Click
        Try
            If Not txtGuiaGNRE.Items.Contains(txtGuiaGNRE.Text.Trim) Then
                txtGuiaGNRE.Items.Add(txtGuiaGNRE.Text.Trim)
                txtGuiaGNRE.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the list item that matches the trimmed text. Text that matches no item leaves the
    ''' list unchanged.
    ''' </summary>
    Private Sub SolarUIButtonRodape6_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape6.Click

        Try
            If txtGuiaGNRE.Text.Trim <> "" Then
                txtGuiaGNRE.Items.Remove(txtGuiaGNRE.Text.Trim)
                txtGuiaGNRE.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Logs the user's choice each time the financial box is clicked: not generating when it is
    ''' unchecked, generating when it is checked. The file name and field layout are the same as for
    ''' the product edit log.
    ''' </summary>
    Private Sub chkFinanceiro_Click(sender As Object, e As EventArgs) Handles chkFinanceiro.Click
        If chkFinanceiro.Checked = False Then
            _log = New KeyLog

            Dim strNomeRelatorio As String
            Dim texto As String
            strNomeRelatorio = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            texto = "Optou por não gerar financeiro para o lançamento. :" & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", texto, strNomeRelatorio)
            _log = Nothing
        Else
            _log = New KeyLog

            Dim strNomeRelatorio As String
            Dim texto As String
            strNomeRelatorio = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            texto = "Optou por gerar financeiro para o lançamento. :" & txtDoc.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", texto, strNomeRelatorio)
            _log = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Allows only backspace, Enter, space, hyphen and digits in the guide box. Any other key is
    ''' discarded.
    ''' </summary>
    Private Sub txtGuiaGNRE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGuiaGNRE.KeyPress
        Select Case Asc(e.KeyChar)

            Case 8, 13, 32
            Case Else
                ' InStr("-", c) is non-zero only when c is the hyphen itself.
                If InStr("-", Chr(Asc(e.KeyChar))) = 0 Then
                    If InStr("1234567890", Chr(Asc(e.KeyChar))) = 0 Then
                        e.Handled = True
                    End If
                End If
        End Select
        ' Enter also adds the current text to the list. The add handler does not read its
        ' arguments, so Nothing is passed for both.
        If Asc(e.KeyChar) = 13 Then btnAddGuiaST_Click(Nothing, Nothing)
    End Sub

End Class
