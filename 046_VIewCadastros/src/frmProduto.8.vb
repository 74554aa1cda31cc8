' Handles several actions on the product form: showing a captured image, saving a product's fiscal
' fields, loading the stock analysis grids and chart, deleting a product with a log entry, and
' filling txtlegal_tbc from a CEST lookup. Each routine reads its inputs directly from the form's
' controls and class-level fields such as _produto, retorno, dv and frmModalGlobal. It creates a
' business object, calls it once, and reports success or errors through a MetroMessageBox dialog
' instead of rethrowing. The analysis and delete routines take the product code from the last five
' characters of lblCprod. After use, the business objects are set to Nothing and GC.Collect is
' called.
Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.LOG
Imports Solar.Core
Imports GENERIC.BLL
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmProduto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the frame's image in capturaImagem and shows it in both preview boxes, leaving
    ''' picFotoX visible and picFoto hidden.
    ''' </summary>
    Public Sub AtualizaImagem(ByVal frame As PictureBox)
        Try
            capturaImagem = frame.Image
            picFoto.Image = capturaImagem
            picFotoX.Image = capturaImagem
            picFotoX.Visible = True
            picFoto.Visible = False
        Catch ex As Exception
            ' If reading the frame fails, for example when frame is Nothing, only picFoto gets the
            ' placeholder and the visibility flags are left as they were.
            picFoto.Image = My.Resources.semFotoPreto128
        End Try

    End Sub
    ''' <summary>
    ''' Saves the form's fiscal fields for the product through AlterarProdutoBoCampoEspecifico, in
    ''' one of two modes chosen by ncm. A fresh PRODUTO is built, so it carries only the fields
    ''' assigned below and every other field keeps its default.
    ''' </summary>
    Sub AlterarDetalhesProdutoPesquisado(Optional alterarCst As Boolean = False, Optional ncm As Boolean = False)
        Dim _alterarProdutoBoCampoEspecifico As AlterarProdutoBoCampoEspecifico
        _alterarProdutoBoCampoEspecifico = New AlterarProdutoBoCampoEspecifico
        Try
            _produto = New PRODUTO
            If ncm Then
                ' The text goes through isNumero and FormatNumber rounds it to three decimal
                ' places, e.g. 12.3456 becomes 12.346.
                _produto.BCICMS_INT = FormatNumber(isNumero(txtBCICMS_INT.Text.Trim), 3)
                _produto.BCICMS_EXT = FormatNumber(isNumero(txtBCICMS_EXT.Text.Trim), 3)
                ' Left keeps only the leading code of each text: one character for the origin,
                ' three for the CST and two each for PIS and COFINS. The combo item texts must
                ' therefore begin with their code.
                _produto.ORIG_MERC = ExtencaoSolar.Left(cboOrigemMerc.Text.Trim, 1)
                _produto.CST = ExtencaoSolar.Left(txtCTri.Text.Trim, 3)
                _produto.CSTPIS = ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                _produto.CSTCOFINS = ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2)
                _produto.RETVD = txtlegal_tbc.Text.Trim
                _alterarProdutoBoCampoEspecifico._PRODUTO = _produto
                ' In this mode the CST is set on the PRODUTO, text30 goes as the first argument
                ' and the second argument is empty.
                retorno = _alterarProdutoBoCampoEspecifico.AlterarProduto(text30.Text.Trim, "")
                If retorno Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    ' A false result is turned into an exception so that the Catch below shows the
                    ' error dialog instead of the success message.
                    Throw New Exception("Não conseguimos concluir a atualualização !!!")
                End If

            Else
                _produto.ORIG_MERC = ExtencaoSolar.Left(cboOrigemMerc.Text.Trim, 1)
                _produto.CSTPIS = ExtencaoSolar.Left(cboPIS.Text.Trim, 2)
                _produto.CSTCOFINS = ExtencaoSolar.Left(cboCOFINS.Text.Trim, 2)
                _produto.RETVD = txtlegal_tbc.Text.Trim
                _produto.BCICMS_INT = CDbl(FormatNumber(isNumero(txtBCICMS_INT.Text.Trim), 3))
                _produto.BCICMS_EXT = CDbl(FormatNumber(isNumero(txtBCICMS_EXT.Text.Trim), 3))
                _alterarProdutoBoCampoEspecifico._PRODUTO = _produto
                ' Here the CST is not set on the PRODUTO; its first three characters are passed as
                ' the second argument instead, and the first argument is empty.
                retorno = _alterarProdutoBoCampoEspecifico.AlterarProduto("", ExtencaoSolar.Left(txtCTri.Text.Trim, 3))
                If retorno Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    Throw New Exception("Não conseguimos concluir a atualualização !!!")
                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The shared _produto field is cleared whatever the outcome, so no other routine can
            ' rely on it after this call.
            _produto = Nothing
            _alterarProdutoBoCampoEspecifico = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Loads the stock analysis of the current product into gridES, gridIVP and Chart4. The code is
    ''' the Val of the last five characters of lblCprod, e.g. "PROD 00042" gives 42; zero or
    ''' non-numeric text ends the routine. Unless imoib is True, the routine also runs only while
    ''' tab index 2 of tabProduto is selected.
    ''' </summary>
    Sub relacionaAnaliseProdutos(Optional imoib As Boolean = False)
        Dim possuiA3 As Boolean
        If Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5)) <= 0 Then
            Exit Sub
        End If
        If imoib Then
        Else
            If tabProduto.SelectedIndex <> 2 Then
                Exit Sub
            End If
        End If
        'Relaciona Dados de Analize
        Try
            possuiA3 = False
            ' possuiA3 comes from the shared dv setting row with key 412 and is True only when its
            ' Dados value is 1. The filter is left applied on dv after this routine.
            filtro = "CHAVE = 412"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If (Val(dv.Item(0).Row.Item("Dados").ToString) = 1) Then
                    possuiA3 = True
                Else
                    possuiA3 = False
                End If
            Else
                possuiA3 = False
            End If
            _ObterAnalisedoProduto = New ObterAnalisedoProdutoBo
            Dim result As DataSet = _ObterAnalisedoProduto.ObterAnalisedoProduto(CInt(Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5))), chkEntradas.Checked, chkSaidas.Checked, chkInvent.Checked, chkFisico.Checked, chkFiscal.Checked, chkOSAberta.Checked, chkAnaliseParalela.Checked, possuiA3, dtInicio.Value, dtFim.Value)
            Dim dTable As New DataTable
            Dim dTableIventario As New DataTable
            Dim dTableEntradaSaida As New DataTable
            ' Both grids are first bound to an empty table, so the previous product's rows
            ' disappear when the query returns nothing. Each grid is rebound below only if its
            ' table has rows.
            gridES.DataSource = dTableIventario
            gridIVP.DataSource = dTableIventario
            Try
                dTable = result.Tables(0)
            Catch ext As Exception

            End Try
            ' The table count decides the layout. With three or more tables, table 1 is the
            ' inventory and table 2 holds the monthly entry and exit sums; otherwise table 1 holds
            ' the monthly sums and no inventory is shown. A missing table is ignored and stays an
            ' empty DataTable.
            If result.Tables.Count > 2 Then
                Try
                    dTableIventario = result.Tables(1)
                Catch exti As Exception

                End Try

                Try
                    dTableEntradaSaida = result.Tables(2)
                Catch exies As Exception

                End Try
            Else
                Try
                    dTableEntradaSaida = result.Tables(1)
                Catch exies As Exception

                End Try
            End If


            If dTable.Rows.Count > 0 Then
                gridES.DataSource = dTable
            End If
            If dTableIventario.Rows.Count > 0 Then
                gridIVP.DataSource = dTableIventario
            End If
            ' The series are rebuilt on every call, and the loops address them by index 0, 1 and
            ' 2, so the Add order Entradas, Saídas, Abertas must stay the same.
            Chart4.Series.Clear()
            If dTableEntradaSaida.Rows.Count > 0 Then
                Chart4.Series.Add("Entradas")
                Chart4.Series("Entradas").Font = New Font(Chart4.Font, FontStyle.Bold)
                Chart4.Series("Entradas").BorderWidth = 3
                Chart4.Series("Entradas").ChartType = DataVisualization.Charting.SeriesChartType.Line
                Chart4.Series("Entradas").LabelForeColor = Color.Blue
                Chart4.Series.Add("Saídas")
                Chart4.Series("Saídas").Font = New Font(Chart4.Font, FontStyle.Bold)
                Chart4.Series("Saídas").BorderWidth = 3
                Chart4.Series("Saídas").ChartType = DataVisualization.Charting.SeriesChartType.Line
                Chart4.Series("Saídas").LabelForeColor = Color.Green
                Chart4.Series.Add("Abertas")
                Chart4.Series("Abertas").Font = New Font(Chart4.Font, FontStyle.Bold)
                Chart4.Series("Abertas").BorderWidth = 3
                Chart4.Series("Abertas").ChartType = DataVisualization.Charting.SeriesChartType.Line
                Chart4.Series("Abertas").LabelForeColor = Color.Green
                Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
                Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = False

                Dim somaEnt As Integer = 0
                Dim somaSd As Integer = 0
                Dim somaOsa As Integer = 0
                For Each row As DataRow In dTableEntradaSaida.Rows
                    ' MES is zero-filled to two digits (3 becomes "03") and turned into the month
                    ' text used as the X value. Months with a sum of zero or less are skipped, so
                    ' a series can have gaps.
                    Dim custo As String = (ExtencaoSolar.MesLiteral(ExtencaoSolar.ZeroFill(row.Item("MES").ToString, 2)))
                    If CDbl(row.Item("SOMA_ENTRADAS").ToString) > 0 Then
                        Chart4.Series(0).Points.AddXY(custo, row.Item("SOMA_ENTRADAS"))
                        Chart4.Series(0).IsValueShownAsLabel = True
                        somaEnt = somaEnt + CInt(row.Item("SOMA_ENTRADAS"))
                    End If
                Next
                For Each row As DataRow In dTableEntradaSaida.Rows
                    Dim custo As String = (ExtencaoSolar.MesLiteral(ExtencaoSolar.ZeroFill(row.Item("MES").ToString, 2)))
                    If CDbl(row.Item("SOMA_SAIDAS").ToString) > 0 Then
                        Chart4.Series(1).Points.AddXY(custo, row.Item("SOMA_SAIDAS"))
                        Chart4.Series(1).IsValueShownAsLabel = True
                        somaSd = somaSd + CInt(row.Item("SOMA_SAIDAS"))
                    End If
                Next
                For Each row As DataRow In dTableEntradaSaida.Rows
                    Dim custo As String = (ExtencaoSolar.MesLiteral(ExtencaoSolar.ZeroFill(row.Item("MES").ToString, 2)))
                    If CDbl(row.Item("SOMA_OSA").ToString) > 0 Then
                        Chart4.Series(2).Points.AddXY(custo, row.Item("SOMA_OSA"))
                        Chart4.Series(2).IsValueShownAsLabel = True
                        somaOsa = somaOsa + CInt(row.Item("SOMA_OSA"))
                    End If
                Next
                Chart4.Series("Entradas").LegendText = "Entradas"
                Chart4.Series("Saídas").LegendText = "Saídas"
                Chart4.Series("Abertas").LegendText = "O.S Abertas"

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Being in Finally, these checks also run after a query or chart error, but not after
            ' the early Exit Sub checks above the Try.
            VerificaDadosDataGridAnalise1()
            VerificaDadosDataGridAnalise2()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the current product and returns the shared retorno field, which is reset to False
    ''' first and becomes True only when ExcluirProdutoBo reports success.
    ''' </summary>
    Function ExcluirRegistro()
        retorno = False
        Try
            Dim cpr As String = ""
            ' The Val result is stored as text, e.g. "00042" becomes "42", and this is the code
            ' that appears in the log message.
            cpr = Val(ExtencaoSolar.Right(lblCprod.Text.Trim, 5))
            If Val(cpr) = 0 Then
                ' Exceptions of this type, including the failed-deletion one below, are shown with
                ' the "Faltam Informações" title instead of the generic error dialog.
                Throw New ExcluirProdutoExceptions("Você precisa selecionar antes um PRODUTO CADASTRADO para prosserguir !!!.")
            End If
            _ExcluirProdutoBo = New ExcluirProdutoBo
            _produto = New PRODUTO
            _produto.CProd = CInt(cpr)
            _ExcluirProdutoBo._PRODUTO = _produto
            retorno = _ExcluirProdutoBo.ExcluirProduto
            If Not retorno Then
                Throw New ExcluirProdutoExceptions("Não conseguimos completar a operação !!!.")
            End If
            ' Logging runs only after a successful delete. Because retorno is already True here,
            ' an exception while logging shows the error dialog but the function still returns
            ' True.
            _log = New KeyLog
            Dim identificacao As String = ""
            ' identificacao joins the user code, the user name and the short date passed through
            ' PreparaStringNFe. The message adds the product code and name, the Windows user name
            ' and a full timestamp, and is written under the LOG folder of _pathApp.
            identificacao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu PRODUTO " & cpr & "-" & txtNProd.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp + "\LOG\", msgLog, identificacao)
            _log = Nothing
            GC.Collect()

        Catch exc As ExcluirProdutoExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", exc.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
    Sub RelacionaCestNCM()
        Try
            ' The lookup runs only when txtlegal_tbc does not hold exactly seven characters (the
            ' empty test is already covered by the length test), so "12345" is replaced while a
            ' seven-character value is kept.
            If txtlegal_tbc.Text.Trim = "" OrElse txtlegal_tbc.Text.Trim.Length <> 7 Then
                _ObterRelacaoCEST = New ObterRelacaoCestBo
                Dim dt As New DataTable
                ' The text of text30 is the only filter, passed as the third argument.
                dt = _ObterRelacaoCEST.ObterRelacaoCest(0, "", text30.Text.Trim, "")
                ' If nothing is found, the field keeps its current text; otherwise only the first
                ' row's legal_tbc is used.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    txtlegal_tbc.Text = dt.Rows(0).Item("legal_tbc").ToString.Trim
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de CEST's.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCEST = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
