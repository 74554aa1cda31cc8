' Adds the product currently typed into the entry form as a new row of the product grid. It first
' checks that an internal operation (dtCOI) and a recipient (dtPessoa) have been chosen. It then
' reads each text box, turns non-numeric entries into zero and writes formatted values into named
' grid cells, taking the factory and origin from the first row of dtProduto. Errors are logged to
' a file, and one specific HResult makes the method rebind the grid to dgvProdutosTMP and start
' over from the Retentar label. btnNovo is re-enabled on every exit.
Imports View.Compras.ImportarNFe
Imports View.Compras.ImportarNFeBLL
Imports Solar.Form.Base
Imports Solar.Core
Imports Compras.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments and returns nothing. All input comes from the form's text boxes, combos
    ''' and data tables. Besides the new grid row, it also changes txtVTotal, may fill txtNCM and
    ''' may move cboPIS.
    ''' </summary>
    Sub AdicionaProdutoNoGrid()
        Dim bRetentar As Boolean = False
        ' Target of the GoTo in the Catch block. bRetentar is True only when control jumps back
        ' here after the retryable error.
        Retentar:
        If bRetentar Then
            ' This is the retry path. It empties the bound table, unbinds the grid and points the
            ' dgvProdutos field at dgvProdutosTMP, so every later use of dgvProdutos, in this
            ' method and elsewhere in the class, reaches that grid.
            dtProdutosDGV.Clear()
            dgvProdutos.DataSource = Nothing
            dgvProdutos = dgvProdutosTMP
            ' Any exception from clearing rows is swallowed so that rebinding to dtProdutosDGV
            ' still happens.
            Try
                dgvProdutos.Rows.Clear()
            Catch exLimpar As Exception
            End Try
            dgvProdutos.Refresh()
            dgvProdutos.DataSource = dtProdutosDGV
            ' Cleared so the rebuild runs once for each jump back.
            bRetentar = False
        End If
        Try
            qRowSelecionada = 99999
            If dtCOI.Rows.Count = 0 Then
                ' Both checks stop before any row is added. Exit Sub inside the Try still runs the
                ' Finally block, so btnNovo is re-enabled.
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha da Operação interna é essencial para iniciar um documento e deve vir antes da escolha do produto. ", Icones.Aviso, TipoBotao.Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.cboCOi.Focus()
                Me.cboCOi.SelectAll()
                Exit Sub
            ElseIf dtPessoa.Rows.Count = 0 Then
                frmModalGlobal = New MetroMessageBox("Mais atenção !!!", "A Escolha de PARA QUEM a nota fiscal será emitida é essencial para iniciar um documento e deve vir antes da escolha do produto. ", Icones.Aviso, TipoBotao.Ok, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.txtCClifor.Focus()
                Me.txtCClifor.SelectAll()
                Exit Sub
            ElseIf txtNCM.Text.Trim() = "" Then

                ' This check is reached only when both tables have rows. An empty NCM gets a fixed
                ' default instead of a prompt.
                txtNCM.Text = "84329000"
            End If
            Dim mOk As Integer = 0

            txtVTotal.Text = FormatNumber(0, 2)


            With dgvProdutos
                ' Rows.Add returns the index of the new row, and every cell below is addressed
                ' through that index.
                Dim nRowAqui As Integer = .Rows.Add
                Dim stOkIPI As Boolean = False, stOKICMS As Boolean = True
                Dim ICMSOk As Boolean = False
                ' Select Case takes the first matching Case, so 500, which is listed in both, sets
                ' stOkIPI and leaves stOKICMS True.
                Select Case Val(txtCST.Text.Trim)
                    Case 10, 30, 60, 70, 90, 201, 202, 203, 500, 900
                        stOkIPI = True
                    Case 40, 41, 101, 102, 500
                        stOKICMS = False
                End Select


                Select Case Val(txtCST.Text.Trim)
                    Case 20, 120, 220
                        ICMSOk = True
                    Case Else

                End Select

                If Not IsNumeric(txtvBC.Text.Trim()) Then

                    txtvBC.Text = "0,00"

                End If

                ' Runs after the block above has put a zero value into txtvBC when its text was
                ' not numeric, so the conversion receives a number.
                If CDbl(txtvBC.Text.Trim()) > 0 Then

                    If stOkIPI Then

                        stOkIPI = False


                    End If

                End If

                If Not IsNumeric(txtvBC_IPI.Text) Then


                    txtvBC_IPI.Text = "0,00"


                End If

                .Rows(nRowAqui).Cells("Fabrica").Value = dtProduto.Rows(0)("Fabrica").ToString.Trim
                .Rows(nRowAqui).Cells("CProd").Value = txtCProd.Text.Trim.ZeroFill(5)
                .Rows(nRowAqui).Cells("Ref").Value = txtRef.Text.Trim
                .Rows(nRowAqui).Cells("NCM").Value = txtNCM.Text.Trim
                .Rows(nRowAqui).Cells("NProd").Value = txtNProd.Text.Trim
                .Rows(nRowAqui).Cells("UN").Value = txtUN2.Text.Trim
                ' A non-numeric quantity or unit price becomes 0. The quantity keeps 4 decimals
                ' and the price keeps 10.
                .Rows(nRowAqui).Cells("qCOM").Value = FormatNumber(If(IsNumeric(txtQuant.Text.Trim()), CDbl(txtQuant.Text.Trim()), 0), 4)
                .Rows(nRowAqui).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(txtvUnCOM.Text.Trim), CDbl(txtvUnCOM.Text.Trim), 0), 10)
                ' vProd is computed from the formatted cell text, not from the text boxes. For
                ' example, quantity 2.5 and price 3 give 2.5000 × 3.0000000000 = 7.5, stored with
                ' 10 decimals.
                Dim nvProduto As Double = (If(IsNumeric(.Rows(nRowAqui).Cells("qCOM").Value.ToString()), CDbl(.Rows(nRowAqui).Cells("qCOM").Value.ToString()), 0)) * (If(IsNumeric(.Rows(nRowAqui).Cells("vUnCom").Value.ToString), CDbl(.Rows(nRowAqui).Cells("vUnCom").Value.ToString), 0))
                .Rows(nRowAqui).Cells("vProd").Value = FormatNumber(nvProduto, 10)
                .Rows(nRowAqui).Cells("CST").Value = txtCST.Text.Trim.ZeroFill(3)
                .Rows(nRowAqui).Cells("CFOP").Value = txtCFOP.Text.Trim
                .Rows(nRowAqui).Cells("DescANP").Value = ""
                .Rows(nRowAqui).Cells("qEmb").Value = FormatNumber(If(IsNumeric(txtQEmb.Text.Trim), CDbl(txtQEmb.Text.Trim), 0), 4)
                Dim rr As String = .Rows(nRowAqui).Cells("CFOP").Value.ToString.Trim

                Dim indOrigem As String = .Rows(nRowAqui).Cells("CFOP").Value.ToString.Trim

                ' The taxable quantity and unit value repeat the commercial ones but are stored as
                ' raw Doubles, not as formatted strings.
                .Rows(nRowAqui).Cells("Qtrib").Value = If(IsNumeric(txtQuant.Text.Trim()), CDbl(txtQuant.Text.Trim()), 0)
                .Rows(nRowAqui).Cells("VUnTrib").Value = If(IsNumeric(txtvUnCOM.Text.Trim()), CDbl(txtvUnCOM.Text.Trim()), 0)

                .Rows(nRowAqui).Cells("CEST").Value = txtCest.Text.ToString().Trim.ZeroFill(7)
                .Rows(nRowAqui).Cells("cEANTrib").Value = ""
                .Rows(nRowAqui).Cells("cEAN").Value = ""
                .Rows(nRowAqui).Cells("uTrib").Value = txtUN2.Text.Trim
                .Rows(nRowAqui).Cells("vFrete").Value = FormatNumber(If(IsNumeric(txtvFrete.Text.Trim), CDbl(txtvFrete.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vDesc").Value = FormatNumber(If(IsNumeric(txtvDesc.Text.Trim), CDbl(txtvDesc.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vSeg").Value = 0
                .Rows(nRowAqui).Cells("vOutro").Value = FormatNumber(If(IsNumeric(txtvOutro.Text.Trim), CDbl(txtvOutro.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("MI").Value = 0
                ' CUSTO and LUCRO are written here as Doubles. They are overwritten further down
                ' with two-decimal strings taken from the same text boxes.
                .Rows(nRowAqui).Cells("CUSTO").Value = If(IsNumeric(txtvFrete2.Text.Trim), CDbl(txtvFrete2.Text.Trim), 0)
                .Rows(nRowAqui).Cells("LUCRO").Value = If(IsNumeric(txtvICMSST2.Text.Trim), CDbl(txtvICMSST2.Text.Trim), 0)
                .Rows(nRowAqui).Cells("FEDERAIS").Value = 0
                ' CMC takes the same unit price as vUnCom, but without formatting.
                .Rows(nRowAqui).Cells("CMC").Value = If(IsNumeric(txtvUnCOM.Text.Trim), CDbl(txtvUnCOM.Text.Trim), 0)
                .Rows(nRowAqui).Cells("indTot").Value = "1"
                .Rows(nRowAqui).Cells("vTotTrib").Value = "0"
                .Rows(nRowAqui).Cells("pMVAST").Value = "0"
                ' The origin, like Fabrica, comes from the first row of dtProduto rather than from
                ' a text box.
                .Rows(nRowAqui).Cells("orig").Value = dtProduto.Rows(0)("ORIG_MERC").ToString.Trim

                .Rows(nRowAqui).Cells("vBC").Value = FormatNumber(If(IsNumeric(txtvBC.Text.Trim), CDbl(txtvBC.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("pICMS").Value = FormatNumber(If(IsNumeric(txtpICMS.Text.Trim), CDbl(txtpICMS.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vBCST").Value = FormatNumber(If(IsNumeric(txtvBCST.Text.Trim), CDbl(txtvBCST.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vICMS").Value = FormatNumber(If(IsNumeric(txtvICMS.Text.Trim), CDbl(txtvICMS.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("pICMSST").Value = FormatNumber(If(IsNumeric(txtpICMSST.Text.Trim), CDbl(txtpICMSST.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vICMSST").Value = FormatNumber(If(IsNumeric(txtvICMSST.Text.Trim), CDbl(txtvICMSST.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("Origem1").Value = ""


                .Rows(nRowAqui).Cells("pRedBC").Value = 0
                .Rows(nRowAqui).Cells("pRedBCST").Value = 0
                .Rows(nRowAqui).Cells("cEnq").Value = "999"

                ';new IPI

                .Rows(nRowAqui).Cells("vBCIPI").Value = FormatNumber(If(IsNumeric(txtvBC_IPI.Text.Trim), CDbl(txtvBC_IPI.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("pIPI").Value = FormatNumber(If(IsNumeric(txtpIPI.Text.Trim), CDbl(txtpIPI.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vIPI").Value = FormatNumber(If(IsNumeric(txtvIPI.Text.Trim), CDbl(txtvIPI.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("qUnid").Value = "0"


                .Rows(nRowAqui).Cells("vUnid").Value = "0"

                ' Replaces the raw values set earlier, so the cells end up holding formatted text.
                .Rows(nRowAqui).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(txtvFrete2.Text.Trim), CDbl(txtvFrete2.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(txtvICMSST2.Text.Trim), CDbl(txtvICMSST2.Text.Trim), 0), 2)
                .Rows(nRowAqui).Cells("vBCPis").Value = FormatNumber(0, 2)
                .Rows(nRowAqui).Cells("pPis").Value = FormatNumber(0, 2)
                .Rows(nRowAqui).Cells("VPis").Value = FormatNumber(0, 2)

                .Rows(nRowAqui).Cells("vBCCOFINS").Value = FormatNumber(0, 2)
                .Rows(nRowAqui).Cells("pCOFINS").Value = FormatNumber(0, 2)
                .Rows(nRowAqui).Cells("vCOFINS").Value = FormatNumber(0, 2)
                ' When cboPIS has a selection past index 0, both CST cells take the combo text cut
                ' by ExtencaoSolar.Left to length 2. Otherwise both take the product's CSTCOFINS
                ' column.
                .Rows(nRowAqui).Cells("CSTCOFINS").Value = If(cboPIS.SelectedIndex > 0, ExtencaoSolar.Left(cboPIS.Text.Trim(), 2), dtProduto.Rows(0)("CSTCOFINS").ToString.Trim)
                .Rows(nRowAqui).Cells("CSTPIs").Value = If(cboPIS.SelectedIndex > 0, ExtencaoSolar.Left(cboPIS.Text.Trim(), 2), dtProduto.Rows(0)("CSTCOFINS").ToString.Trim)
                If cboPIS.SelectedIndex > 0 Then
                    .Rows(nRowAqui).Cells("CSTCOFINS").Value = ExtencaoSolar.Left(cboPIS.Text.Trim(), 2)
                    .Rows(nRowAqui).Cells("CSTPIs").Value = ExtencaoSolar.Left(cboPIS.Text.Trim(), 2)
                Else
                    ' With no selection, the combo moves to index 1, so the next product added
                    ' takes its CSTs from the combo instead of from the product row.
                    cboPIS.SelectedIndex = 1
                End If


                ' These destination-state cells are left as empty strings, not zero.
                .Rows(nRowAqui).Cells("vBCUFDest").Value = ""
                .Rows(nRowAqui).Cells("pFCPUFDest").Value = ""
                .Rows(nRowAqui).Cells("pICMSUFDest").Value = ""
                .Rows(nRowAqui).Cells("pICMSInter").Value = ""
                .Rows(nRowAqui).Cells("pICMSInterPart").Value = ""
                .Rows(nRowAqui).Cells("vFCPUFDest").Value = ""
                .Rows(nRowAqui).Cells("vICMSUFDest").Value = ""
                .Rows(nRowAqui).Cells("vICMSUFRemet").Value = ""
                .Rows(nRowAqui).Cells("cEANTrib").Value = ""


                ' Scrolls so the newly added last row is visible.
                dgvProdutos.FirstDisplayedScrollingRowIndex = dgvProdutos.Rows.Count - 1

            End With

        Catch ex As Exception
            ' The log entry holds the origin name, message, stack trace, user code and name,
            ' Windows user and timestamp, separated by pipes. It is written to the "Erros
            ' View.Compras" folder under the LOG path of _pathApp.
            _log = New Key.LOG.KeyLog
            Dim _logFolder As String = "Erros View.Compras"
            msgLog = "Erro Origem " & "AdicionarProdutosNoGrid" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & "|" &
                     usuario.CUsuario & "-" & usuario.NUsuario & "|" &
                     Environment.UserName & "|" &
                     FormatDateTime(Date.Now(), DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, _logFolder)
            _log = Nothing

            GC.Collect()

            ' Only this HResult triggers the grid rebuild and a full rerun of the method. Leaving
            ' the Catch by GoTo still runs Finally. Any other error is shown to the user in a
            ' message box.
            If ex.HResult = -2146233079 Then
                bRetentar = True
                GoTo Retentar
            End If

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Icones.OK, TipoBotao.Ok, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit, including the validation Exit Sub paths, normal completion and
            ' caught errors.
            If btnNovo.Enabled = False Then btnNovo.Enabled = True
        End Try

    End Sub

End Class
