' Loads one product's record into the product form, in one of two modes picked by the paginar
' flag. The row whose Cprod equals the given code is filtered out of the form's dtProduto table
' and copied into dtProdutoTmp. With paginar False, the read-only boxes whose names end in an
' underscore are filled. With paginar True, the editing controls are filled, the form's buttons
' are switched into editing, and the second tab is shown. Both modes colour the Fiscal and Fisico
' stock boxes from the Bitola column and store the result in estadoOld, and both call
' DadosDaFornecedor with a different second argument.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports VIew.Modelos.Connpress
Imports Solar.WindowsAPI.FileIO
Imports System.Xml.XPath
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
Imports Cadastro.BLL
Imports Solar.Fiscal
Imports Cadastro.BLL.ProdutoController
Imports Key.Entidades
Imports System.Deployment.Application
Imports System.Windows.Forms.DataVisualization.Charting
Imports Key.BLL.Componentes.CaixaAlerta
Imports Key.BLL.Componentes
Imports Key.BLL.Database
Imports Key.BLL.Componentes.OrdenacaoColunas
Imports VIew.BLL.Modelos
Imports Financeiro.BLL.DefinicoesPadraoController
Imports Vendas.BLL.Entidades
Imports Key.BLL.Componentes.DBDatatableSolar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmProduto
    Inherits Form

    ''' <summary>
    ''' The linha parameter is used as a product code and matched against the Cprod column; it is
    ''' not a list position. Nothing happens when lstResultado is empty or linha is negative. A code
    ''' of 0 shows the "no record selected" message, and only a positive code loads data.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal paginar As Boolean = True)
        '*****************************************************************************
        '**********Garantir uma cor reta e padronizada para as caixas                 *
        txtFiscal_.ForeColor = Color.Black
        txtFiscal.ForeColor = Color.Black
        txtFisico.ForeColor = Color.Black
        txtFisico_.ForeColor = Color.Black
        '*****************************************************************************
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub
            ' This button is enabled as soon as the list has items and the code is not negative,
            ' which includes the code-0 path that only shows a message.
            SolarUIButton1.Enabled = True
            Dim cProd As Integer = linha
            If Val(cProd) > 0 Then
                Try
                    ' An empty source table raises ObterRelacaoProdutosExceptions, which the Catch
                    ' below turns into a message box. Only that exception type is caught. Any
                    ' other exception, for example from a failed conversion further down, goes to
                    ' the caller after Finally has run.
                    If dtProduto.Rows.Count > 0 Then

                        Dim dv As New DataView(dtProduto)
                        Dim st As String

                        ' The code is joined into the filter string as a plain number, so a code
                        ' of 42 gives the filter "Cprod = 42".
                        st = "Cprod = " & linha
                        dv.RowFilter = st
                        ' dtProdutoTmp is replaced only when a row matches. Rows(0) below always
                        ' reads whatever dtProdutoTmp holds at that point, so if nothing matches
                        ' it is the table left by an earlier call.
                        If dv.Count > 0 Then
                            dtProdutoTmp = dv.ToTable()
                        End If
                        ' Clears the filter and disposes the view once the match has been copied
                        ' out with ToTable. The copy does not depend on the view.
                        dv.RowFilter = ""
                        dv.Dispose()
                        GC.Collect()
                        ' The summary branch only writes the underscore-suffixed boxes and the two
                        ' check boxes. It does not change button states, tabs or the picture.
                        If paginar = False Then

                            ' Puts the mask placeholders and zero texts back first. txtUltReajuste
                            ' keeps its placeholder only when the date conversion further down
                            ' fails. Most of the other boxes are overwritten by the record's
                            ' values a few lines later.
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
                            ' "0, 0" has four characters, so padding to width 5 with zeros gives
                            ' "00, 0". The value is replaced again at the VPromo assignment below.
                            txtVPromo_.Text = "0, 0".PadLeft(5, "0"c)

                            txtDeposito.Text = "0, 0"
                            txtConsignado.Text = "0, 0"
                            txtEmprestado.Text = "0, 0"
                            txtReserva.Text = "0, 0"

                            ' Raises the maximum length of the Obs column in the copied table to
                            ' 20000 characters before its text is read.
                            dtProdutoTmp.Columns("Obs").MaxLength = 20000

                            ' The column text is turned into a Boolean by Visual Basic's implicit
                            ' conversion, so only texts such as "True" or "False" decide the check
                            ' box. The same applies to CPerc and chkFilizola.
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

                            ' PadLeft pads to five characters with leading zeros, so code "42"
                            ' shows as "00042". A code that already has five or more digits is
                            ' left unchanged.
                            txtCProd_.Text = dtProdutoTmp.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0"c)
                            txtRef_.Text = dtProdutoTmp.Rows(0).Item("Ref").ToString.Trim

                            txtOriginal_.Text = dtProdutoTmp.Rows(0).Item("Original").ToString.Trim

                            ' The supplier code is padded with ZeroFill to width 5 and then read
                            ' back with Val for DadosDaFornecedor. For example, "00012" becomes
                            ' 12. The second argument is 1 here and 0 in the editing branch.
                            txtUltimoFornecedor.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CClifor").ToString.Trim, 5)
                            DadosDaFornecedor(CInt(Val(txtUltimoFornecedor.Text.Trim)), 1)

                            txtGrupo_.Text = dtProdutoTmp.Rows(0).Item("NGru").ToString.Trim
                            txtSubGrupo.Text = dtProdutoTmp.Rows(0).Item("NSub").ToString.Trim
                            txtSecao_.Text = dtProdutoTmp.Rows(0).Item("NSec").ToString.Trim
                            txtUN_.Text = dtProdutoTmp.Rows(0).Item("UN").ToString.Trim

                            txtLocal_.Text = dtProdutoTmp.Rows(0).Item("Local").ToString.Trim
                            ' Quantities and prices use two decimals. The Fiscal and Fisico stock
                            ' values below use eight.
                            txtMaximo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("QMaximo").ToString.Trim, 2)
                            txtMinimo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("QMinimo").ToString.Trim, 2)

                            txtObs_.Text = dtProdutoTmp.Rows(0).Item("Obs").ToString.Trim

                            txtFiscal_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Fiscal").ToString.Trim, 8)
                            txtFisico_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Fisico").ToString.Trim, 8)

                            txtVPrazo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Venda").ToString.Trim, 2)
                            txtVVista_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VVista").ToString.Trim, 2)
                            txtVMinimo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VMinimo").ToString.Trim, 2)
                            txtVPromo_.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("VPromo").ToString.Trim, 2)
                            Try
                                ' CDate throws on an empty or unreadable DUReaj. The Catch then
                                ' restores the date mask instead of ending the load.
                                txtUltReajuste.Text = FormatDateTime(CDate(dtProdutoTmp.Rows(0).Item("DUReaj").ToString), DateFormat.ShortDate)
                            Catch ex As Exception
                                txtUltReajuste.Text = "__/__/____"
                            End Try

                            ' These cost fields go through isNumero before FormatNumber, unlike
                            ' the quantity and price fields just above.
                            txtCMC_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2) 'Fabrica

                            txtUCompra_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2)  'Ultima Compra
                            txtUVen_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)   'Ultima Venda

                            txtFabrica_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2) 'CMC

                            ' txtVencimento_ is filled from the Peso column, which is the same
                            ' column the editing branch uses for txtVencimento.
                            txtVencimento_.Text = dtProdutoTmp.Rows(0).Item("Peso").ToString.Trim

                            txtNCM_.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                            txtSTCOFINS_.Text = dtProdutoTmp.Rows(0).Item("CSTCOFINS").ToString.Trim
                            txtSTICMS_.Text = dtProdutoTmp.Rows(0).Item("CST").ToString.Trim
                            txtSTPIS_.Text = dtProdutoTmp.Rows(0).Item("CSTPIS").ToString.Trim

                            txtDeposito.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Depos").ToString.Trim, 2)
                            txtConsignado.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Consig").ToString.Trim, 2)
                            txtEmprestado.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Empres").ToString.Trim, 2)
                            txtReserva.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("Reserva").ToString.Trim, 2)

                            ' Bitola "C" marks all four stock boxes GreenYellow with black text
                            ' and records True in estadoOld. Any other value colours each box from
                            ' its own number instead.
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

                                ' txtFiscal and txtFisico are not filled in this branch, so their
                                ' colour comes from whatever text the editing boxes already hold.
                                ' Val stops at the first comma, so with comma decimals only the
                                ' integer part counts: "0,50000000" is treated as zero (red) and
                                ' "12,50000000" as 12 (blue).
                                If Val(txtFiscal.Text.Trim) = 0 Then
                                    txtFiscal.BackColor = Color.Red
                                Else
                                    txtFiscal.BackColor = Color.Blue
                                End If
                                txtFiscal.Refresh()
                                ' The If/Else just above always leaves Red or Blue, so this test
                                ' always passes and both zero and non-zero boxes get white text.
                                If txtFiscal.BackColor = Color.Red OrElse txtFiscal.BackColor = Color.Blue Then
                                    txtFiscal.ForeColor = Color.White
                                End If

                                If Val(txtFisico.Text.Trim) = 0 Then
                                    txtFisico.BackColor = Color.Red
                                Else
                                    txtFisico.BackColor = Color.Blue

                                End If
                                txtFisico.Refresh()

                                If txtFisico.BackColor = Color.Red OrElse txtFisico.BackColor = Color.Blue Then
                                    txtFisico.ForeColor = Color.White
                                End If


                                If Val(txtFiscal_.Text.Trim) = 0 Then
                                    txtFiscal_.BackColor = Color.Red
                                Else
                                    txtFiscal_.BackColor = Color.Blue
                                End If
                                txtFiscal_.Refresh()

                                If txtFiscal_.BackColor = Color.Red OrElse txtFiscal_.BackColor = Color.Blue Then
                                    txtFiscal_.ForeColor = Color.White
                                End If
                                If Val(txtFisico_.Text.Trim) = 0 Then
                                    txtFisico_.BackColor = Color.Red
                                Else
                                    txtFisico_.BackColor = Color.Blue
                                End If
                                txtFisico_.Refresh()
                                If txtFisico_.BackColor = Color.Red OrElse txtFisico_.BackColor = Color.Blue Then
                                    txtFisico_.ForeColor = Color.White
                                End If
                                ' Records that the product was loaded without the "C" marker, and
                                ' unchecks Check4 to match.
                                estadoOld = False

                                Check4.Checked = False
                            End If

                        Else
                            ' The favourite icon is green when _produto.MCF is True. Any exception
                            ' while reading it, such as _produto being Nothing, falls back to the
                            ' black icon. Tag is set to "v" only in the green case; the black case
                            ' leaves Tag unchanged.
                            Try
                                If _produto.MCF = True Then
                                    PictureBox3.Tag = "v"
                                    PictureBox3.Image = My.Resources.favoritoVerde16
                                Else
                                    PictureBox3.Image = My.Resources.favoritoPreto16
                                End If
                            Catch ex As Exception
                                PictureBox3.Image = My.Resources.favoritoPreto16
                            End Try

                            ' Puts the form into editing for an existing record. New is disabled;
                            ' Edit, Delete and Repeat are enabled; and the Edit button's caption
                            ' becomes Salvar, with the "&" making S its access key.
                            btnPesquisar.Tag = "sim"
                            btnNovo.Enabled = False
                            btnEditar.Enabled = True
                            btnEditar.Tag = "sim"
                            btnNovo.Tag = "nao"
                            btnExcluir.Enabled = True
                            pnCadastros.Enabled = True
                            btnEditar.Text = "&Salvar"
                            btnRepetir.Enabled = True


                            lblCprod.Text = "Produto Código :  " & dtProdutoTmp.Rows(0).Item("CProd").ToString.Trim.PadLeft(5, "0"c)
                            txtRef.Text = dtProdutoTmp.Rows(0).Item("Ref").ToString.Trim
                            txtNOrig.Text = dtProdutoTmp.Rows(0).Item("Original").ToString.Trim
                            ' Group, subgroup and section each show their code padded by ZeroFill
                            ' to width 5, followed by two spaces and the name.
                            txtCGru.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CGru").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NGru").ToString.Trim

                            txtCSub.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CSub").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NSub").ToString.Trim
                            txtCSec.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CSec").ToString.Trim, 5) & "  " & dtProdutoTmp.Rows(0).Item("NSec").ToString.Trim
                            txtUN1.Text = dtProdutoTmp.Rows(0).Item("UN").ToString.Trim
                            txtUN2.Text = dtProdutoTmp.Rows(0).Item("UNC").ToString.Trim
                            txtLocal.Text = dtProdutoTmp.Rows(0).Item("Local").ToString.Trim
                            txtEmax.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QMaximo").ToString.Trim), 2)
                            txtEmin.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QMinimo").ToString.Trim), 2)
                            ' The editing stock boxes are filled here, before the Bitola block
                            ' further down reads them to choose their colours.
                            txtFiscal.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fiscal").ToString.Trim), 8)
                            txtFisico.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fisico").ToString.Trim), 8)

                            ' The picker's Text setter parses the Peso text as a date. A value it
                            ' cannot parse raises an exception, and the single-space custom format
                            ' then makes the picker show blank.
                            Try
                                txtVencimento.CustomFormat = "dd/mm/yyyy"
                                txtVencimento.Text = dtProdutoTmp.Rows(0).Item("Peso").ToString.Trim
                            Catch ex As Exception
                                txtVencimento.CustomFormat = " "
                            End Try

                            txtCMC.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2) 'Fabrica

                            txtUCompra.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2) 'Ultima Compra
                            txtUVen.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)  'Ultima Venda

                            txtFabrica.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2) 'CMC


                            ' Fills the underscore-suffixed cost boxes as well, so the summary and
                            ' editing views show the same cost values after an edit load.
                            txtCMC_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("CMC").ToString.Trim), 2) 'Fabrica

                            txtUCompra_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UFabrica").ToString.Trim), 2)  'Ultima Compra
                            txtUVen_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("UVenda").ToString.Trim), 2)   'Ultima Venda

                            txtFabrica_.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Fabrica").ToString.Trim), 2) 'CMC

                            text30.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim
                            ' FindString returns the first item that starts with the stored CST
                            ' text, or -1 when none does. A -1 clears the selection, leaving the
                            ' Text empty, and the lines just below then fall back to item 0.
                            Dim nIndexCST As Integer = cboPIS.FindString(dtProdutoTmp.Rows(0).Item("CSTPIS").ToString.Trim)
                            cboPIS.SelectedIndex = nIndexCST
                            nIndexCST = cboCOFINS.FindString(dtProdutoTmp.Rows(0).Item("CSTCOFINS").ToString.Trim)
                            cboCOFINS.SelectedIndex = nIndexCST

                            If cboPIS.Text = "" Then cboPIS.SelectedIndex = 0
                            If cboCOFINS.Text = "" Then cboCOFINS.SelectedIndex = 0

                            ' The tax code is padded with ZeroFill to width 3 before DadosDaCST
                            ' receives the same text.
                            txtCTri.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CST").ToString.Trim, 3)
                            DadosDaCST(txtCTri.Text.Trim)

                            txtVPrazo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("Venda").ToString.Trim), 2)
                            txtVVista.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VVista").ToString.Trim), 2)
                            txtVMinimo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VMinimo").ToString.Trim), 2)
                            txtVPromo.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("VPromo").ToString.Trim), 2)
                            txtQEmb.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("QEmb").ToString.Trim), 2)
                            ' RetVN is formatted without isNumero, using the default settings for
                            ' leading digit, parentheses and grouping.
                            Text1.Text = FormatNumber(dtProdutoTmp.Rows(0).Item("RetVN").ToString.Trim, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            txtComiAP.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("AComisAP").ToString.Trim), 2)

                            txtBCICMS_INT.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("BCICMS_INT").ToString.Trim), 3)
                            txtBCICMS_EXT.Text = FormatNumber(isNumero(dtProdutoTmp.Rows(0).Item("BCICMS_EXT").ToString.Trim), 3)
                            txtMarca.Text = dtProdutoTmp.Rows(0).Item("Marca").ToString.Trim
                            txtCForn.Text = ZeroFill(dtProdutoTmp.Rows(0).Item("CClifor").ToString.Trim, 5)
                            ' Same supplier lookup as in the summary branch, but with 0 as the
                            ' second argument and using the editing box's code.
                            DadosDaFornecedor(CInt(Val(txtCForn.Text.Trim)), 0)


                            ' txtANP is filled from the CprodForn column.
                            txtANP.Text = dtProdutoTmp.Rows(0).Item("CprodForn").ToString.Trim
                            txtNProd.Text = dtProdutoTmp.Rows(0).Item("NProd").ToString.Trim
                            txtObs.Text = dtProdutoTmp.Rows(0).Item("Obs").ToString.Trim
                            txtBarr.Text = dtProdutoTmp.Rows(0).Item("CBarra").ToString.Trim
                            '2020.03.13 Re-uso do campo "Espe" para os códigos de barra adicionais incluídos na versao 1.2
                            '- 28.12.2020: itens incluídos (na lista) - Re-uso do campo "espe" (256 Caracteres)
                            'lista com códigos de barras adicionais (vinculados ao mesmo item de estoque)

                            txtBarras2.Text = dtProdutoTmp.Rows(0).Item("Espe").ToString.Trim
                            ' txtlegal_tbc is filled from the RETVD column.
                            txtlegal_tbc.Text = dtProdutoTmp.Rows(0).Item("RETVD").ToString.Trim

                            ' The stored photo path is kept in caminhoImagem for the rest of the
                            ' form.
                            caminhoImagem = dtProdutoTmp.Rows(0).Item("Foto").ToString.Trim

                            text30.Text = dtProdutoTmp.Rows(0).Item("NCM").ToString.Trim

                            ' File.Exists returns False both for an empty path and for a file that
                            ' is not there. In either case the path is cleared and both picture
                            ' boxes show the no-photo image. Otherwise both boxes load the file
                            ' through ImageLocation.
                            If File.Exists(caminhoImagem) = False Then
                                caminhoImagem = ""


                                txtFoto.Text = ""
                                picFoto.Image = My.Resources.semFotoPreto128
                                picFotoX.Image = My.Resources.semFotoPreto128
                            Else
                                picFoto.ImageLocation = caminhoImagem
                                picFotoX.ImageLocation = caminhoImagem
                            End If
                            ' A record without a valid registration date shows today's date
                            ' instead.
                            If IsDate(dtProdutoTmp.Rows(0).Item("DCad")) = True Then
                                lblDCad.Text = FormatDateTime(CDate(dtProdutoTmp.Rows(0).Item("DCad").ToString), DateFormat.ShortDate)
                            Else
                                lblDCad.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            End If

                            ' The origin combo is matched on ORIG_MERC first. If that finds no
                            ' item, it is matched on ClFisc, and if that also fails, the first
                            ' item is selected.
                            Dim nIndexOrigemMerc As Integer = cboOrigemMerc.FindString(dtProdutoTmp.Rows(0).Item("ORIG_MERC").ToString.Trim)
                            cboOrigemMerc.SelectedIndex = nIndexOrigemMerc


                            If cboOrigemMerc.Text.Trim = "" Then


                                nIndexOrigemMerc = cboOrigemMerc.FindString(dtProdutoTmp.Rows(0).Item("ClFisc").ToString.Trim)
                                cboOrigemMerc.SelectedIndex = nIndexOrigemMerc
                            End If
                            If cboOrigemMerc.Text.Trim = "" Then
                                cboOrigemMerc.SelectedIndex = 0
                            End If
                            '********mudança bitola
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

                                ' Here the editing boxes' text was set from this record a few
                                ' lines above, so red means a stock value whose integer part is 0,
                                ' and blue means any other value.
                                If Val(txtFiscal.Text.Trim) = 0 Then
                                    txtFiscal.BackColor = Color.Red
                                Else
                                    txtFiscal.BackColor = Color.Blue
                                End If
                                txtFiscal.Refresh()
                                If txtFiscal.BackColor = Color.Red OrElse txtFiscal.BackColor = Color.Blue Then
                                    txtFiscal.ForeColor = Color.White
                                End If

                                If Val(txtFisico.Text.Trim) = 0 Then
                                    txtFisico.BackColor = Color.Red
                                Else
                                    txtFisico.BackColor = Color.Blue

                                End If
                                txtFisico.Refresh()

                                If txtFisico.BackColor = Color.Red OrElse txtFisico.BackColor = Color.Blue Then
                                    txtFisico.ForeColor = Color.White
                                End If


                                If Val(txtFiscal_.Text.Trim) = 0 Then
                                    txtFiscal_.BackColor = Color.Red
                                Else
                                    txtFiscal_.BackColor = Color.Blue
                                End If
                                txtFiscal_.Refresh()

                                If txtFiscal_.BackColor = Color.Red OrElse txtFiscal_.BackColor = Color.Blue Then
                                    txtFiscal_.ForeColor = Color.White
                                End If
                                If Val(txtFisico_.Text.Trim) = 0 Then
                                    txtFisico_.BackColor = Color.Red
                                Else
                                    txtFisico_.BackColor = Color.Blue
                                End If
                                txtFisico_.Refresh()
                                If txtFisico_.BackColor = Color.Red OrElse txtFisico_.BackColor = Color.Blue Then
                                    txtFisico_.ForeColor = Color.White
                                End If
                            End If
                            ' The check box is the inverse of the column: NEstoque True leaves
                            ' optEs unchecked, and False checks it.
                            If CBool(dtProdutoTmp.Rows(0).Item("NEstoque")) Then
                                optEs.Checked = False
                            Else
                                optEs.Checked = True
                            End If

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

                            ' Promo and AEspec map directly onto their check boxes. CBool requires
                            ' the column to hold a value that converts to Boolean.
                            If CBool(dtProdutoTmp.Rows(0).Item("Promo")) = False Then
                                chkPromo.Checked = False
                            Else
                                chkPromo.Checked = True
                            End If

                            If CBool(dtProdutoTmp.Rows(0).Item("AEspec")) = False Then
                                chkAEspec.Checked = False
                            Else
                                chkAEspec.Checked = True
                            End If

                            ' Called last, after every editing control holds this record's values.
                            RelacionaProdutosXML()

                        End If
                        ' When paginar is True, the editing branch has already enabled
                        ' pnCadastros, so a successful load starts timer tm2 and switches to tab
                        ' index 1.
                        If paginar Then
                            If pnCadastros.Enabled Then
                                tm2.Enabled = True
                            End If
                            tabProduto.SelectedIndex = 1
                        End If
                    Else
                        ' The thrown text is not shown to the user. The Catch displays its own
                        ' fixed title and message instead.
                        Throw New ObterRelacaoProdutosExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As ObterRelacaoProdutosExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto Escolhido.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally

                    ' Runs after a successful load, after the handled exception, and also when any
                    ' other exception propagates.
                    GC.Collect()
                End Try
            Else
                ' Reached when the code is 0 and the list is not empty.
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub
End Class
