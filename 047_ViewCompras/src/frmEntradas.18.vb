' Applies a stock movement for one product of an entry document and records it, and draws row
' numbers in two product grids. AtualizarEstoque builds a product entity from its arguments and
' from form state: the first row of dtCOI, the supplier text box and the document text box. It
' passes that entity to the stock business object with a "+" or "-" sign, writes a log line,
' computes the new physical and fiscal balances and sends them to the inventory business object.
' The shared fields it fills are cleared in its Finally block. The two RowPostPaint handlers draw
' zero-padded row numbers in the row headers.
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    '-----------Objetos Auxiliares ----------
#Region " Variaveis "


#End Region

    ''' <summary>
    ''' sTipo "E" adds aQuant and any other value subtracts it. oFisico and oFiscal choose which
    ''' balance moves. FAnt and FIAnt are the balances before the movement and are used only for the
    ''' log and the inventory record.
    ''' </summary>
    Public Sub AtualizarEstoque(ByVal sTipo As String, ByVal oFisico As Boolean,
                          ByVal oFiscal As Boolean, ByVal cProd As Integer, ByVal aQuant As Double, ByVal nProd As String,
                          ByVal FAnt As Double, ByVal FIAnt As Double,
                          Optional ByVal _mdtProduto As DataTable = Nothing,
                          Optional ByVal UVenda As Double = 0,
                          Optional ByVal UFabrica As Double = 0,
                          Optional ByVal _odoc As String = "",
                          Optional ByVal DUCom As Date? = Nothing, Optional ByVal sUN As String = "", Optional ByVal QEmb As Double? = Nothing)
        Try
            '----- Estoque------- 
            _Atualizar_AlterarEstoqueProduto = New Cadastro.BLL.AlterarEstoqueProdutoBo
            _Produto = New Key.Entidades.PRODUTO
            _Produto.CProd = cProd
            _Produto.UVenda = UVenda


            ' dtCOI must have at least one row. For an operation that is not a return, diverse or
            ' transfer, the factory price is read from the first row of _mdtProduto, so that table
            ' needs a row in that case.
            If Not CBool(dtCOI.Rows(0)("Devol")) Then
                If Not CBool(dtCOI.Rows(0)("Diverso")) AndAlso Not CBool(dtCOI.Rows(0)("Transf")) Then
                    _Produto.UFabrica = ExtencaoSolar.isNumero(_mdtProduto.Rows(0)("fABRICA").ToString)
                    _Produto.Fabrica = UFabrica
                End If
            End If
            ' Val reads the leading digits of the first five characters, so "00123 - Supplier"
            ' gives 123.
            _Produto.CCliFor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            If DUCom.HasValue Then
                _Produto.DUCom = FormatDateTime(DUCom, DateFormat.ShortDate)
            End If

            If QEmb.HasValue Then
                _Produto.QEmb = FormatNumber(QEmb, 2)
            End If
            If Not sUN.Trim = "" Then
                _Produto.Un = sUN.Trim
            End If
            If oFisico Then
                _Produto.Fisico = aQuant
            End If
            If oFiscal Then
                _Produto.Fiscal = aQuant
            End If
            _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto

            ' The sign is "+" only when the trimmed sTipo is "E". "S" or any other value gives
            ' "-".
            retorno = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, IIf(sTipo.Trim = "E", "+", "-"), _mdtProduto, UVenda, UFabrica)

            ' A false result is turned into an exception. The outer handler then skips the log and
            ' inventory steps and reports the error instead.
            If Not retorno Then
                Throw New AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & IIf(sTipo.Trim = "E", "+", "-"))
            End If
            _log = New KeyLog
            Dim ErroOpera As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Atualizou Estoque do Produto : " & cProd.ToString.ZeroFill(5) & "-" & nProd &
                " em " & IIf(sTipo.Trim = "E", "+", "-") & " : " &
                aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, ErroOpera)
            _log = Nothing : GC.Collect()

            ' New balances start at the old ones and change only for the selected kinds. For
            ' example, FAnt 10, aQuant 3, sTipo "E" and oFisico True give NFAnt 13. With oFiscal
            ' False, NFIAnt stays equal to FIAnt.
            Dim NFAnt As Double = FAnt
            Dim NFIAnt As Double = FIAnt
            If oFisico Then
                If sTipo.Trim = "E" Then
                    NFAnt = FAnt + aQuant
                Else
                    NFAnt = FAnt - aQuant
                End If
            End If
            If oFiscal Then
                If sTipo.Trim = "E" Then
                    NFIAnt = FIAnt + aQuant
                Else
                    NFIAnt = FIAnt - aQuant
                End If
            End If
            Try
                '-----------Atualiza o Inventário--------
                _AtualizarInventarioBo = New AtualizarInventarioBo
                ' The movement type is "E" or "S". A balance that was not selected is recorded
                ' with a quantity of 0, so its old and new values match.
                retorno = _AtualizarInventarioBo.AtualizarInventario(cProd,
                                CDate(FormatDateTime(Date.Now, DateFormat.ShortDate)),
                                txtDoc.Text.Trim,
                                IIf(sTipo.Trim = "E", "E", "S"),
                                FAnt,
                                FIAnt,
                                IIf(oFisico = True, aQuant, 0),
                                IIf(oFiscal = True, aQuant, 0),
                                NFAnt,
                                NFIAnt, _odoc)
            Catch ex As AtualizarInventarioExceptions
                ' An inventory failure only shows a message. The stock change made above is not
                ' undone, and the method still ends normally.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try


        Catch ex As Exception
            ' Any other error, including a failed stock update, is logged with its message and
            ' stack trace under a fixed category and then shown to the user.
            _log = New KeyLog
            Dim ErroOpera As String = "Erros View.Fiscal_Fatura"
            msgLog = "Erro Origem : " & txtDoc.Text & vbNewLine &
                        ex.Message & vbNewLine &
                ex.StackTrace & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, ErroOpera)
            _log = Nothing : GC.Collect()

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' These steps run on success and on error alike, so the shared fields never keep a
            ' previous product or business object.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' The row number is padded to the digit count of RowCount, so with 120 rows the fifth row
    ''' shows "005". The header is widened to the text width plus 20 but never narrowed. Drawing
    ''' errors are swallowed.
    ''' </summary>
    Private Sub dgvProdutos2_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos2.RowPostPaint
        Try
            Dim index As String = (e.RowIndex + 1).ToString()

            While index.Length < dgvProdutos2.RowCount.ToString().Length
                index = "0" + index
            End While
            Dim aSize As SizeF = e.Graphics.MeasureString(index.ToString, Font)

            If dgvProdutos2.RowHeadersWidth < CInt(aSize.Width + 20) Then
                dgvProdutos2.RowHeadersWidth = CInt(aSize.Width + 20)
            End If
            Dim drawBrush As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(index, Font, drawBrush, e.RowBounds.Location.X + 15,
            e.RowBounds.Location.Y + ((e.RowBounds.Height - aSize.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This works the same way as the dgvProdutos2 handler. The number is drawn 15 pixels from the
    ''' row's left edge and centred vertically in the row.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim index As String = (e.RowIndex + 1).ToString()
            While index.Length < dgvProdutos.RowCount.ToString().Length
                index = "0" + index
            End While
            Dim aSize As SizeF = e.Graphics.MeasureString(index.ToString, Font)

            If dgvProdutos.RowHeadersWidth < CInt(aSize.Width + 20) Then
                dgvProdutos.RowHeadersWidth = CInt(aSize.Width + 20)
            End If
            Dim drawBrush As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(index, Font, drawBrush, e.RowBounds.Location.X + 15,
            e.RowBounds.Location.Y + ((e.RowBounds.Height - aSize.Height) / 2))
        Catch ex As Exception
        End Try
    End Sub

End Class
