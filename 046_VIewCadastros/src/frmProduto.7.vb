' Loads one product from the in-memory table dtProduto into the frmProduto controls. The integer
' argument is matched against the CProd column, and the matching row is copied into dtProdutoTmp,
' which every later read uses as row 0. With paginar False only the summary controls (mostly those
' whose names end in an underscore) are filled, and the method stops there. Otherwise the form
' switches to edit mode, fills the editing fields, combo boxes, photo and flags, calls DadosDaCST
' and RelacionaProdutosXML, and moves to the second tab. In both paths the stock boxes are painted
' green-yellow when Bitola is "C", and otherwise red or blue depending on whether each value reads
' as zero.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Solar.Core
Imports System.IO
Imports Cadastro.BLL
Imports Solar.Fiscal
Imports Newtonsoft.Json
Imports Extencoes_Solar
Imports Solar.Extencao.ExtencaoSolar
Imports System.Threading
Imports System.Data
Imports Generic.BLL
Imports NFe

Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Despite its name, linha is used as a product code in the row filter below, not as a grid row
    ''' index. Negative values return quietly, zero shows a "no record selected" dialog, and only
    ''' values of 1 and up are looked up.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaSemCamadasGrid(linha As Integer, Optional paginar As Boolean = True)
        ' Text colors are reset before any exit test, so even the early returns leave the four
        ' stock boxes with black text.
        txtFiscal_.ForeColor = Color.Black
        txtFiscal.ForeColor = Color.Black
        txtFisico.ForeColor = Color.Black
        txtFisico_.ForeColor = Color.Black
        ' With an empty grid nothing past the color reset happens, not even the dialog for zero.
        If dgProdutos.Rows.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub

            ' SolarUIButton1 is enabled as soon as the argument is non-negative, before the
            ' product is found.
            SolarUIButton1.Enabled = True

            Dim SelectedRowIndex As Integer
            SelectedRowIndex = linha

            If Val(SelectedRowIndex) > 0 Then
                Try
                    ' An empty dtProduto throws the typed exception further down, which the Catch
                    ' turns into an error dialog.
                    If dtProduto.Rows.Count > 0 Then

                        Dim _dataView As New DataView(dtProduto)
                        ' The filter text is built by concatenation, so a code of 42 gives "Cprod
                        ' = 42" and matches rows whose CProd equals 42.
                        Dim _consultaCampos As String = "Cprod = " & linha
                        _dataView.RowFilter = _consultaCampos
                        ' When no row matches, dtProdutoTmp is not replaced and keeps whatever it
                        ' held before, so the fields below are filled from those contents.
                        If _dataView.Count > 0 Then
                            dtProdutoTmp = _dataView.ToTable
                        End If
                        _dataView.RowFilter = ""
                        _dataView.Dispose()
                        GC.Collect()

                        ' In summary mode the fields are first set to blanks or placeholder masks,
                        ' so a conversion error partway through leaves placeholders instead of
                        ' another product's values.
                        If paginar = False Then
                            txtUltReajuste.Text = "__/__/____"
                            txtCProd_.Text = ""
                            txtRef_.Text = ""
                            txtOriginal_.Text = ""
                            txtUltimoFornecedor.Text = ""
                            txtGrupo_.Text = ""
                            txtSubGrupo.Text = ""
                            txtSecao_.Text = ""
                            txtUN_.Text = ""
                            txtLocal_.Text = ""
                            txtMinimo_.Text = "0, 0"
                            txtMinimo_.Text = "0, 0"
                            txtFiscal_.Text = "0, 0"
                            txtFisico_.Text = "0, 0"
                            txtVencimento_.Text = "__/__/____"
                            txtNCM_.Text = ""
                            txtSTCOFINS_.Text = ""
                            txtSTICMS_.Text = ""
                            txtSTPIS_.Text = ""
                            txtVPrazo_.Text = "0, 0"
                            txtVVista_.Text = "0, 0"
                            txtVMinimo_.Text = "0, 0"
                            txtVPromo_.Text = "0, 0".PadLeft(5, "0")
                            txtDeposito.Text = "0, 0"
                            txtConsignado.Text = "0, 0"
                            txtEmprestado.Text = "0, 0"
                            txtReserva.Text = "0, 0"

                            ' Obs on the filtered copy gets a 20000-character limit before any of
                            ' its values are read into the form.
                            dtProdutoTmp.Columns("Obs").MaxLength = 20000

                            ' The column text is converted to Boolean implicitly: "True" or
                            ' "False" parse directly, and numeric text such as "1" gives True. An
                            ' empty value, which is what a DBNull becomes after ToString, raises
                            ' InvalidCastException; this is not the caught exception type, so it
                            ' leaves the method.
                            If dtProdutoTmp.Rows(0).Item("MPreco").ToString Then
                                chkTledo.Checked = True
                            Else
                                chkTledo.Checked = False
                            End If
                            If dtProdutoTmp.Rows(0).Item("CPerc").ToString Then
                                chkFilizola.Checked = True
                            Else
                                chkFilizola.Checked = False
                            End If

                            ' PadLeft pads the code to five characters, so CProd 42 shows as
                            ' "00042"; codes with five or more digits are unchanged.
                            txtCProd_.Text = dtProdutoTmp.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0")
                            txtRef_.Text = dtProdutoTmp.Rows(0).Item("Ref").ToString.Trim
                            txtOriginal_.Text = dtProdutoTmp.Rows(0).Item("Original").ToString.Trim

                            ' The last supplier is shown as its code passed through ZeroFill with
                            ' width 5, a hyphen, and the supplier name.
                            txtUltimoFornecedor.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CClifor").ToString.Trim, 5) + "-" + dtProdutoTmp.Rows(0).Item("NClifor").ToString.Trim

                            txtGrupo_.Text = dtProdutoTmp.Rows(0).Item("NGru").ToString.Trim
                            txtSubGrupo.Text = dtProdutoTmp.Rows(0).Item("NSub").ToString.Trim
                            txtSecao_.Text = dtProdutoTmp.Rows(0).Item("NSec").ToString.Trim
                            txtUN_.Text = dtProdutoTmp.Rows(0).Item("UN").ToString.Trim
                            txtLocal_.Text = dtProdutoTmp.Rows(0).Item("Local").ToString.Trim
                            ' FormatNumber with 2 gives two decimals and group separators in the
                            ' current culture, so 12.5 shows as 12.50 (or 12,50 in a comma-decimal
                            ' culture). Non-numeric text makes FormatNumber throw.
                            txtMaximo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("QMaximo").ToString.Trim, 2)
                            txtMinimo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("QMinimo").ToString.Trim, 2)
                            txtObs_.Text = dtProdutoTmp.Rows(0).Item("Obs").ToString.Trim
                            ' Fiscal and physical stock are shown with eight decimals, so 3
                            ' becomes 3.00000000 in the current culture's notation.
                            txtFiscal_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Fiscal").ToString.Trim, 8)
                            txtFisico_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Fisico").ToString.Trim, 8)
                            txtVPrazo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Venda").ToString.Trim, 2)
                            txtVVista_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VVista").ToString.Trim, 2)
                            txtVMinimo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VMinimo").ToString.Trim, 2)
                            txtVPromo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VPromo").ToString.Trim, 2)
                            ' FormatDateTime converts the text to a date first; an empty or
                            ' invalid DUReaj throws, and the Catch restores the blank date mask.
                            Try
                                txtUltReajuste.Text = FormatDateTime(dtProdutoTmp.Rows(0).Item("DUReaj").ToString, DateFormat.ShortDate)
                            Catch ex As Exception
                                txtUltReajuste.Text = "__/__/____"
                            End Try
                            ' The cost and price-history fields go through isNumero before
                            ' formatting, unlike the quantity fields above, which are formatted
                            ' straight from the column text.
                            txtCMC_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2)
                            txtUCompra_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2)
                            txtUVen_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)
                            txtFabrica_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2)
                            ' The Peso column is copied as raw trimmed text, without any date or
                            ' number formatting.
                            txtVencimento_.Text = dtProdutoTmp.Rows(0).Item("Peso").ToString.Trim
                            txtNCM_.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                            txtSTCOFINS_.Text = dtProdutoTmp.Rows(0).Item("CSTCOFINS").ToString.Trim
                            txtSTICMS_.Text = dtProdutoTmp.Rows(0).Item("CST").ToString.Trim
                            txtSTPIS_.Text = dtProdutoTmp.Rows(0).Item("CSTPIS").ToString.Trim
                            txtDeposito.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Depos").ToString.Trim, 2)
                            txtConsignado.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Consig").ToString.Trim, 2)
                            txtEmprestado.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Empres").ToString.Trim, 2)


                            txtReserva.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Reserva").ToString.Trim, 2)

                            ' Bitola "C" paints all four stock boxes green-yellow with black text
                            ' and marks Check4. estadoOld mirrors the checked state that was
                            ' loaded.
                            If dtProdutoTmp.Rows(0).Item("Bitola").ToString.Trim = "C" Then
                                Check4.Checked = True
                                estadoOld = True
                                txtFiscal_.BackColor = Color.GreenYellow
                                txtFisico_.BackColor = Color.GreenYellow
                                txtFiscal.BackColor = Color.GreenYellow
                                txtFisico.BackColor = Color.GreenYellow
                                txtFiscal_.ForeColor = Color.Black
                                txtFiscal.ForeColor = Color.Black
                                txtFisico.ForeColor = Color.Black
                                txtFisico_.ForeColor = Color.Black
                            Else

                                ' Each stock box turns red when Val reads its text as zero and
                                ' blue otherwise. Val stops at the first character it cannot read,
                                ' so "12,00" gives 12 and "0,50" gives 0.
                                If Val(txtFiscal.Text.Trim) = 0 Then
                                    txtFiscal.BackColor = Color.Red
                                Else
                                    txtFiscal.BackColor = Color.Blue
                                End If

                                txtFiscal.Refresh()

                                ' Both possible backgrounds here are dark, so the text is switched
                                ' to white after the repaint.
                                If txtFiscal.BackColor = Color.Red Or txtFiscal.BackColor = Color.Blue Then
                                    txtFiscal.ForeColor = Color.White
                                End If

                                If Val(txtFisico_.Text.Trim) = 0 Then
                                    txtFisico.BackColor = Color.Red
                                Else
                                    txtFisico.BackColor = Color.Blue
                                End If

                                txtFisico.Refresh()

                                If txtFisico.BackColor = Color.Red Or txtFisico.BackColor = Color.Blue Then
                                    txtFisico.ForeColor = Color.White
                                End If


                                If Val(txtFiscal_.Text.Trim) = 0 Then
                                    txtFiscal_.BackColor = Color.Red
                                Else
                                    txtFiscal_.BackColor = Color.Blue
                                End If

                                txtFiscal_.Refresh()

                                If txtFiscal_.BackColor = Color.Red Or txtFiscal_.BackColor = Color.Blue Then
                                    txtFiscal_.ForeColor = Color.White
                                End If

                                If Val(txtFisico_.Text.Trim) = 0 Then
                                    txtFisico_.BackColor = Color.Red
                                Else
                                    txtFisico_.BackColor = Color.Blue
                                End If

                                txtFisico_.Refresh()

                                If txtFisico_.BackColor = Color.Red Or txtFisico_.BackColor = Color.Blue Then
                                    txtFisico_.ForeColor = Color.White
                                End If

                                estadoOld = False
                                Check4.Checked = False

                            End If

                            ' Summary mode ends here, so the favorite icon, button states, editing
                            ' fields, RelacionaProdutosXML and the tab switch are only reached
                            ' when paginar is True.
                            Exit Sub
                        End If

                        ' MCF is compared with Nothing before it is used as a Boolean. Any failure
                        ' while reading it, for example an unset _produto, falls back to the black
                        ' favorite icon. Tag is set to "v" only in the marked case and is not
                        ' cleared in the other branches.
                        Try
                            If _produto.MCF IsNot Nothing Then
                                If _produto.MCF Then
                                    PictureBox3.Tag = "v"
                                    PictureBox3.Image = My.Resources.favoritoVerde16
                                Else
                                    PictureBox3.Image = My.Resources.favoritoPreto16
                                End If
                            Else
                                PictureBox3.Image = My.Resources.favoritoPreto16
                            End If
                        Catch ex As Exception
                            PictureBox3.Image = My.Resources.favoritoPreto16
                        End Try

                        ' These settings put the form in edit mode for an existing product: no new
                        ' record, edit, delete and repeat are enabled, and the edit button is
                        ' relabelled "&Salvar", where the ampersand makes S its access key.
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"
                        btnRepetir.Enabled = True

                        lblCprod.Text = "Produto Código :  " & dtProdutoTmp.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0")
                        txtRef.Text = dtProdutoTmp.Rows(0).Item("Ref").ToString.Trim
                        txtNOrig.Text = dtProdutoTmp.Rows(0).Item("Original").ToString.Trim
                        ' Group, subgroup and section each show their code, passed through
                        ' ZeroFill with width 5, then two spaces and the name.
                        txtCGru.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CGru").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NGru").ToString.Trim
                        txtCSub.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CSub").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NSub").ToString.Trim
                        txtCSec.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CSec").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NSec").ToString.Trim
                        txtUN1.Text = dtProdutoTmp.Rows(0).Item("UN").ToString.Trim
                        txtUN2.Text = dtProdutoTmp.Rows(0).Item("UNC").ToString.Trim
                        txtLocal.Text = dtProdutoTmp.Rows(0).Item("Local").ToString.Trim
                        ' The editing fields all pass through isNumero before FormatNumber, so the
                        ' edit path reads the numeric columns the same way for every field.
                        txtEmax.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QMaximo").ToString.Trim), 2)
                        txtEmin.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QMinimo").ToString.Trim), 2)
                        txtFiscal.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fiscal").ToString.Trim), 8)
                        txtFisico.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fisico").ToString.Trim), 8)

                        Try

                            ' The custom format is set before the text is assigned. If assigning
                            ' the Peso text throws, the format becomes a single space so the
                            ' picker shows blank instead of a stale date.
                            Me.txtVencimento.CustomFormat = "dd/mm/yyyy"
                            txtVencimento.Text = dtProdutoTmp.Rows(0).Item("Peso").ToString.Trim

                        Catch ex As Exception
                            Me.txtVencimento.CustomFormat = " "
                        End Try

                        txtCMC.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2)
                        txtUCompra.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2)
                        txtUVen.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)
                        txtFabrica.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2)
                        txtCMC_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2)
                        txtUCompra_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2)
                        txtUVen_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)
                        txtFabrica_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2)
                        text30.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                        Dim i As Integer
                        ' FindString returns the first item that starts with the given text,
                        ' ignoring case, or -1 when none does. A SelectedIndex of -1 clears the
                        ' selection and leaves Text empty.
                        i = cboPIS.FindString(dtProdutoTmp.Rows(0).Item("CSTPIS").ToString.Trim)
                        cboPIS.SelectedIndex = i
                        i = cboCOFINS.FindString(dtProdutoTmp.Rows(0).Item("CSTCOFINS").ToString.Trim)
                        cboCOFINS.SelectedIndex = i
                        ' If the CST code was not found, the selection falls back to the first
                        ' item of each list.
                        If cboPIS.Text = "" Then
                            cboPIS.SelectedIndex = 0
                        End If
                        If cboCOFINS.Text = "" Then
                            cboCOFINS.SelectedIndex = 0
                        End If
                        ' The tax code is passed through ZeroFill with width 3 and then handed to
                        ' DadosDaCST, which receives the same text shown in txtCTri.
                        txtCTri.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CST").ToString.Trim, 3)
                        DadosDaCST(txtCTri.Text.Trim)
                        txtVPrazo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Venda").ToString.Trim), 2)
                        txtVVista.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VVista").ToString.Trim), 2)
                        txtVMinimo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VMinimo").ToString.Trim), 2)
                        txtVPromo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VPromo").ToString.Trim), 2)
                        txtQEmb.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QEmb").ToString.Trim), 2)
                        ' RetVN goes to FormatNumber without isNumero, so non-numeric content
                        ' there throws out of the method.
                        Text1.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("RetVN").ToString.Trim, 2)
                        txtComiAP.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("AComisAP").ToString.Trim), 2)
                        txtBCICMS_INT.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("BCICMS_INT").ToString.Trim), 3)
                        txtBCICMS_EXT.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("BCICMS_EXT").ToString.Trim), 3)
                        txtMarca.Text = dtProdutoTmp.Rows(0).Item("Marca").ToString.Trim
                        txtCForn.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CClifor").ToString.Trim, 5) + "-" + dtProdutoTmp.Rows(0).Item("NClifor").ToString.Trim
                        txtANP.Text = dtProdutoTmp.Rows(0).Item("CprodForn").ToString.Trim
                        txtNProd.Text = dtProdutoTmp.Rows(0).Item("NProd").ToString.Trim
                        txtObs.Text = dtProdutoTmp.Rows(0).Item("Obs").ToString.Trim
                        txtBarr.Text = dtProdutoTmp.Rows(0).Item("CBarra").ToString.Trim
                        txtBarras2.Text = dtProdutoTmp.Rows(0).Item("Espe").ToString.Trim
                        txtlegal_tbc.Text = dtProdutoTmp.Rows(0).Item("RETVD").ToString.Trim

                        ' caminhoImagem keeps the stored photo path for the rest of the form, and
                        ' is cleared below when the file does not exist.
                        caminhoImagem = dtProdutoTmp.Rows(0).Item("Foto").ToString.Trim

                        text30.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                        ' File.Exists returns False for an empty path too, so products with no
                        ' photo get the placeholder image in both picture boxes. Otherwise both
                        ' boxes load the image from the path through ImageLocation.
                        If File.Exists(caminhoImagem) = False Then
                            caminhoImagem = ""
                            txtFoto.Text = ""
                            picFoto.Image = My.Resources.semFotoPreto128
                            picFotoX.Image = My.Resources.semFotoPreto128
                        Else
                            picFoto.ImageLocation = caminhoImagem
                            picFotoX.ImageLocation = caminhoImagem
                        End If

                        ' IsDate is False for DBNull or unparsable values, and in that case
                        ' today's date is shown as the registration date.
                        If IsDate(dtProdutoTmp.Rows(0).Item("DCad")) Then
                            lblDCad.Text = FormatDateTime(dtProdutoTmp.Rows(0).Item("DCad").ToString, DateFormat.ShortDate)
                        Else
                            lblDCad.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        End If


                        Dim ii As Integer
                        ' The origin is looked up by ORIG_MERC first, then by ClFisc, and finally
                        ' defaults to the first list item.
                        ii = cboOrigemMerc.FindString(dtProdutoTmp.Rows(0).Item("ORIG_MERC").ToString.Trim)
                        cboOrigemMerc.SelectedIndex = ii

                        If cboOrigemMerc.Text.Trim = "" Then
                            ii = cboOrigemMerc.FindString(dtProdutoTmp.Rows(0).Item("ClFisc").ToString.Trim)
                            cboOrigemMerc.SelectedIndex = ii
                        End If

                        If cboOrigemMerc.Text.Trim = "" Then
                            cboOrigemMerc.SelectedIndex = 0
                        End If

                        ' In edit mode a "C" product also gets Check4 disabled, so the flag cannot
                        ' be unchecked from the form. Other products re-enable Check4 and clear
                        ' it.
                        If dtProdutoTmp.Rows(0).Item("Bitola").ToString.Trim = "C" Then
                            Check4.Checked = True
                            Check4.Enabled = False
                            estadoOld = True
                            txtFiscal_.BackColor = Color.GreenYellow
                            txtFisico_.BackColor = Color.GreenYellow
                            txtFiscal.BackColor = Color.GreenYellow
                            txtFisico.BackColor = Color.GreenYellow
                            txtFisico_.ForeColor = Color.Black
                            txtFiscal.ForeColor = Color.Black
                            txtFiscal.ForeColor = Color.Black
                            txtFisico.ForeColor = Color.Black
                        Else
                            estadoOld = False
                            Check4.Enabled = True
                            Check4.Checked = False

                            ' The same zero test as in summary mode applies here, each box checked
                            ' against its own text: red for zero, blue otherwise, with white text
                            ' on both.
                            If Val(txtFiscal.Text.Trim) = 0 Then
                                txtFiscal.BackColor = Color.Red
                            Else
                                txtFiscal.BackColor = Color.Blue
                            End If

                            txtFiscal.Refresh()

                            If txtFiscal.BackColor = Color.Red Or txtFiscal.BackColor = Color.Blue Then
                                txtFiscal.ForeColor = Color.White
                            End If


                            If Val(txtFisico.Text.Trim) = 0 Then
                                txtFisico.BackColor = Color.Red
                            Else
                                txtFisico.BackColor = Color.Blue
                            End If

                            txtFisico.Refresh()

                            If txtFisico.BackColor = Color.Red Or txtFisico.BackColor = Color.Blue Then
                                txtFisico.ForeColor = Color.White
                            End If


                            If Val(txtFiscal_.Text.Trim) = 0 Then
                                txtFiscal_.BackColor = Color.Red
                            Else
                                txtFiscal_.BackColor = Color.Blue
                            End If

                            txtFiscal_.Refresh()

                            If txtFiscal_.BackColor = Color.Red Or txtFiscal_.BackColor = Color.Blue Then
                                txtFiscal_.ForeColor = Color.White
                            End If


                            If Val(txtFisico_.Text.Trim) = 0 Then
                                txtFisico_.BackColor = Color.Red
                            Else
                                txtFisico_.BackColor = Color.Blue
                            End If

                            txtFisico_.Refresh()

                            If txtFisico_.BackColor = Color.Red Or txtFisico_.BackColor = Color.Blue Then
                                txtFisico_.ForeColor = Color.White
                            End If

                        End If

                        ' The flags are inverted when shown: a True NEstoque leaves optEs
                        ' unchecked. CBool on a DBNull value raises InvalidCastException, which is
                        ' not caught here.
                        If CBool(dtProdutoTmp.Rows(0).Item("NEstoque")) Then
                            optEs.Checked = False
                        Else
                            optEs.Checked = True
                        End If

                        ' Desab and Lock both drive optHa. Lock is evaluated second, so its value
                        ' decides the final state of optHa.
                        If CBool(dtProdutoTmp.Rows(0).Item("Desab")) Then
                            optHa.Checked = False
                        Else
                            optHa.Checked = True
                        End If

                        If CBool(dtProdutoTmp.Rows(0).Item("Lock")) Then
                            optHa.Checked = False
                        Else
                            optHa.Checked = True
                        End If

                        ' Promo and AEspec map directly to their check boxes.
                        If Not CBool(dtProdutoTmp.Rows(0).Item("Promo")) Then
                            chkPromo.Checked = False
                        Else
                            chkPromo.Checked = True
                        End If

                        If Not CBool(dtProdutoTmp.Rows(0).Item("AEspec")) Then
                            chkAEspec.Checked = False
                        Else
                            chkAEspec.Checked = True
                        End If

                        ' RelacionaProdutosXML runs only after every field has been filled from
                        ' dtProdutoTmp.
                        RelacionaProdutosXML()

                        ' paginar is always True at this point, because summary mode already
                        ' returned. pnCadastros was enabled above, so tm2 is always enabled here.
                        If paginar = True Then
                            If pnCadastros.Enabled = True Then
                                tm2.Enabled = True
                            End If

                            ' Index 1 selects the second tab of tabProduto.
                            tabProduto.SelectedIndex = 1
                        End If


                    Else
                        ' Only this exception type is caught below. Conversion errors from other
                        ' lines leave the method after Finally has run.
                        Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoProdutosExceptions
                    ' The dialog reports a lookup failure and does not include the exception's own
                    ' message.
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto Escolhido.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    ' A garbage collection is forced on every exit from the Try, whether normal or
                    ' by exception.
                    GC.Collect()
                End Try
            Else
                ' Reached when the argument is zero while the grid has rows.
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.",
                                                     "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub


End Class
