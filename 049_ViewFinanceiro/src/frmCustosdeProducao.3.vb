' Lets the user move the window by dragging a picture box, a label or the menu bar, builds two
' kinds of report for the printer form, and styles and checks three launch grids. The nine drag
' handlers share the drag, mousex and mousey fields: MouseDown stores the cursor's offset from the
' form's top-left corner, MouseMove repositions the form by that offset, and MouseUp stops the
' drag. imprimirCp1 and imprimirBases each fill fresh company, parameter and cost tables, load a
' logo through carregaImagem, and put the tables in a DataSet. They pass that DataSet and a layout
' code (ops) to a new frmPrinterPG1, which they then show. VerificaDadosdvLancamentosOD shows or
' hides the "no data" label of whichever panel is visible.
Imports System.Drawing.Imaging
Imports System.IO
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmCustosdeProducao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the flag makes later MouseMove events leave the form where it is.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Subtracting the offset saved on MouseDown keeps the grabbed point under the cursor. Example:
    ''' the form is at Left 100 and is pressed at screen X 130, so mousex is 30; moving the cursor
    ''' to X 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Screen coordinates are used instead of e.X and e.Y, so the offset is measured from the
    ''' form's corner wherever the control sits inside the form.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as PictureBox1. The three controls share one drag flag and one offset.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' These handlers are wired to SolarBarraMenu through Handles, whatever their names say.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Decodes the bytes as an image, writes it to img.bmp in the application base directory and
    ''' returns that path. Any failure, such as a null array or data that is not an image, is
    ''' swallowed and the same path is still returned. The caller may then get a file left by an
    ''' earlier call, or no file at all. Each call overwrites the same file.
    ''' </summary>
    Private Function ImagemdeByte(img As Byte()) As String
        Try


            Dim stream As New MemoryStream(img)
            Dim myBitmap As Bitmap = Bitmap.FromStream(stream)
            ' The bitmap is saved before the stream is disposed, because an image loaded with
            ' FromStream needs its stream open for as long as it is used.
            myBitmap.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            myBitmap.Dispose()
            stream.Dispose()
        Catch ex As Exception

        End Try
        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Returns the raw bytes of an image file. The source is chosen in priority order: an existing
    ''' filePath, then img written to disk by ImagemdeByte, then the sem resource. Any exception
    ''' while reading is swallowed, and the function then ends without a Return, so the caller
    ''' receives Nothing.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img() As Byte = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim imageBytes() As Byte = Nothing

        Dim _img As Object
        ' With the default filePath of "", File.Exists is false, so the byte-array or resource
        ' branch is taken.
        If File.Exists(filePath) Then
            _img = filePath
        Else
            If img Is Nothing Then
                _img = My.Resources.sem
            Else
                _img = ImagemdeByte(img)
            End If


        End If

        Dim fs As System.IO.FileStream = Nothing
        Try

            ' -- Linha abaixo faz leitura no arquivo da figura selecionada
            fs = New System.IO.FileStream(_img, FileMode.Open, FileAccess.Read)
            Dim br As New System.IO.BinaryReader(fs)
            ' The whole file is read in one call, sized by the stream length. Convert.ToInt32
            ' throws for lengths above Int32.MaxValue, which the catch turns into a Nothing
            ' result.
            imageBytes = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
            Return imageBytes

        Catch ex As Exception

        Finally
            ' Runs on every exit, whether the read succeeded or failed.
            GC.Collect()

        End Try

    End Function
    ''' <summary>
    ''' Builds the production-cost report for the selected account from the rows of dtTMP. op
    ''' decides which source columns are copied into each row. ops, the layout code sent to the
    ''' printer form, starts at 7. It becomes 8, 9 or 10 from the account text, or 11 for op 4. op
    ''' is a Byte, so omitting it gives 0.
    ''' </summary>
    Sub imprimirCp1(Optional ByVal dtIni As Date? = Nothing, Optional ByVal dtFim As Date? = Nothing, Optional op As Byte = Nothing)

        Wait.BLL.Wait.Show("Aguarde... Processando informações.")
        ' Creates a printer form here when none exists, so that executavelUninfe can be set on it
        ' before it is replaced by the fully built instance further down.
        If oFormPrinter Is Nothing Then oFormPrinter = New RPT.Financeiro.Pagas_1.frmPrinterPG1

        Try

            ' New tables are created on every call. A DataTable can belong to only one DataSet,
            ' and the previous report's tables were already added to the previous dsR. Reusing
            ' them would also carry over old rows.
            dtCustoProducao = New RPT.Financeiro.Pagas_1.dsPagas.dtCustoProducaoDataTable
            dtEmpresa = New RPT.Financeiro.Pagas_1.dsPagas.dtEmpresaDataTable
            dtParametros = New RPT.Financeiro.Pagas_1.dsPagas.dtParametrosDataTable
            Dim dsR As New DataSet

            Dim dEm As DataRow

            dEm = dtEmpresa.NewRow
            dEm.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dEm.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dEm.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            dEm.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dEm.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dEm.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dEm.Item("Cep") = DadosEmpresaLogada.Cep.ToString.Trim.FormataCEP
            dEm.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dEm.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The CGC value is cleaned with PreparaStringNFe and tested with ValidaCNPJ. If it
            ' passes, it is formatted with FormataCNPJ; any other value is formatted with
            ' FormataCPF.
            If DadosEmpresaLogada.CGC.ToString.Trim.PreparaStringNFe(True, True).ValidaCNPJ() Then
                dEm.Item("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCNPJ
            Else
                dEm.Item("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCPF
            End If
            dEm.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dEm)
            dtEmpresa.AcceptChanges()

            Dim _pathImagens As String = _pathApp


            Dim dP As DataRow = dtParametros.NewRow

            ' The logo is looked up under _pathApp\Debug\Imagens, first as a file named after the
            ' CGC and then as minhaLogo.bmp. If neither exists, EmitLogo is left unset in the
            ' parameter row.
            Dim pathLogoEmitente As String = _pathImagens & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If Not (IO.File.Exists(pathLogoEmitente)) Then pathLogoEmitente = _pathImagens & "\Debug\Imagens\minhaLogo.bmp"
            If Not (IO.File.Exists(pathLogoEmitente)) Then pathLogoEmitente = ""
            If pathLogoEmitente.Trim <> "" Then dP.Item("EmitLogo") = carregaImagem(, pathLogoEmitente)

            ' Reads the first row of dtConta. If that table is empty, an exception is thrown here
            ' and the outer Catch reports it in the error dialog.
            dP.Item("modeloRPT") = dtConta.Rows(0)("CConta").ToString & "-" & dtConta.Rows(0)("NConta").ToString
            dP.Item("dtIni") = dtIni
            dP.Item("dtFim") = dtFim

            dtParametros.Rows.Add(dP)
            dtParametros.AcceptChanges()

            Dim dtBases As DataTable
            If dtContaX Is Nothing Then
                Dim confxxxx As String
                confxxxx = "1." & dtConta.Rows(0)("Nivel2").ToString & "." & dtConta.Rows(0)("Nivel3").ToString & ".0"
                dtBases = RelacionaContasx(confxxxx)

            End If


            ' ops is declared outside the loop and is never reset, so a value set for one row
            ' stays for the following rows and reaches the printer as the last value set.
            Dim ops As Integer = 7
            ' Each dtTMP row becomes one report row. The base and account code and name repeat on
            ' every row, taken from the first rows of dtContaX and dtConta.
            For Each row As DataRow In dtTMP.Rows

                dP = dtCustoProducao.NewRow

                dP.Item("Data") = row("Data").ToString
                dP.Item("CContaBase") = dtContaX.Rows(0)("CConta").ToString
                dP.Item("NCOntaBase") = dtContaX.Rows(0)("NConta").ToString
                dP.Item("CConta") = dtConta.Rows(0)("CConta").ToString
                dP.Item("NCOnta") = dtConta.Rows(0)("NConta").ToString
                ' Columns a branch does not copy are set to 0, so the report receives numbers
                ' rather than DBNull. Any op value outside 0–4 fills only Data and the account
                ' columns.
                Select Case op

                    Case 0
                        dP.Item("DESCRICAO") = row("DESCRICAO").ToString
                        dP.Item("VALOR_HA") = row("VALOR_HA").ToString
                        dP.Item("AREA_TOTAL") = row("AREA_TOTAL").ToString
                        dP.Item("Total") = row("Total").ToString
                        dP.Item("Preco") = 0
                        dP.Item("UNID_SC") = 0
                        dP.Item("HA") = 0
                        dP.Item("LITROS") = 0
                        dP.Item("QTD_HA") = 0
                        dP.Item("VALOR_SACA") = 0
                        dP.Item("VALOR_CONTRATADO") = 0

                    ' The layout is chosen by substrings of the account text, tested in this
                    ' order: planting machinery, harvest machinery, fuel. The first match wins.
                    ' With no match, ops keeps its current value.
                    Case 1, 2, 3
                        dP.Item("DESCRICAO") = row("DESCRICAO").ToString
                        dP.Item("Total") = row("Total").ToString
                        dP.Item("HA") = 0

                        dP.Item("VALOR_SACA") = 0
                        dP.Item("UNID_SC") = 0
                        dP.Item("VALOR_CONTRATADO") = 0
                        dP.Item("Preco") = 0
                        dP.Item("LITROS") = 0
                        dP.Item("VALOR_HA") = 0
                        dP.Item("AREA_TOTAL") = 0
                        dP.Item("QTD_HA") = 0


                        If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
                            ops = 8
                            dP.Item("HA") = row("HA").ToString

                            dP.Item("VALOR_SACA") = row("VALOR_SACA").ToString
                            dP.Item("UNID_SC") = row("UNID_SC").ToString

                        ElseIf txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
                            ops = 9
                            dP.Item("HA") = row("HA").ToString

                            dP.Item("VALOR_CONTRATADO") = row("VALOR_CONTRATADO").ToString

                        ElseIf txtCConta_OM.Text.Trim.Contains("COMBUSTÍVEL") Then
                            ops = 10
                            dP.Item("Preco") = row("Preco").ToString
                            dP.Item("LITROS") = row("LITROS").ToString

                        End If

                        ' If dtTMP lacks one of these columns, the lookup throws and the catch
                        ' ends the block. Assignments already made stay, the remaining columns
                        ' keep the zeros set above, and the row is still added.
                        Try
                            dP.Item("VALOR_HA") = row("VALOR_HA").ToString
                            dP.Item("AREA_TOTAL") = row("AREA_TOTAL").ToString
                            dP.Item("QTD_HA") = row("QTD_HA").ToString
                        Catch ex As Exception

                        End Try
                    ' op 4 always selects layout 11 and, where the columns exist, copies price,
                    ' total area and quantity per hectare.
                    Case 4
                        dP.Item("DESCRICAO") = row("DESCRICAO").ToString
                        dP.Item("Total") = row("Total").ToString
                        dP.Item("HA") = 0

                        dP.Item("VALOR_SACA") = 0
                        dP.Item("UNID_SC") = 0
                        dP.Item("VALOR_CONTRATADO") = 0
                        dP.Item("Preco") = 0
                        dP.Item("LITROS") = 0
                        dP.Item("VALOR_HA") = 0
                        dP.Item("AREA_TOTAL") = 0
                        dP.Item("QTD_HA") = 0

                        ops = 11

                        Try
                            dP.Item("Preco") = row("Preco").ToString
                            dP.Item("AREA_TOTAL") = row("AREA_TOTAL").ToString
                            dP.Item("QTD_HA") = row("QTD_HA").ToString
                        Catch ex As Exception

                        End Try
                End Select


                ' AcceptChanges after each Add marks the row as unchanged. The report only reads
                ' the values.
                dtCustoProducao.Rows.Add(dP)
                dtCustoProducao.AcceptChanges()
            Next

            ' The DataSet is rebuilt just before use, so it holds exactly the three tables created
            ' at the top of this call.
            dsR = Nothing
            dsR = New DataSet

            dsR.Tables.Add(dtEmpresa)
            dsR.Tables.Add(dtCustoProducao)
            dsR.Tables.Add(dtParametros)

            Wait.BLL.Wait.Show("Aguarde... Montando Formulário.")
            oFormPrinter.executavelUninfe = executavelUninfe
            ' Replaces the placeholder form with one built from the report DataSet, the date range
            ' and ops. The account code and name are passed both separately and joined as
            ' "code-name".
            oFormPrinter = New RPT.Financeiro.Pagas_1.frmPrinterPG1(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, dtConta.Rows(0)("CConta").ToString, dtConta.Rows(0)("NConta").ToString, dtConta.Rows(0)("CConta").ToString & "-" & dtConta.Rows(0)("NConta").ToString, True, dtConta.Rows(0)("CConta").ToString & "-" & dtConta.Rows(0)("NConta").ToString, Nothing, dtConfigGeral, dtIni, dtFim, dsR, False, RPT.Financeiro.Pagas_1.frmPrinterPG1.Ordem.NaoInformado, ops, 0)

            ' This report's window is kept off the taskbar; imprimirBases shows its own on the
            ' taskbar.
            oFormPrinter.ShowInTaskbar = False
            Wait.BLL.Wait.Close()
            oFormPrinter.Show()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, TipoModal.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The wait dialog is also closed in the Try and the Catch, so it is requested closed
            ' on every exit path, sometimes twice.
            Wait.BLL.Wait.Close()

        End Try
    End Sub

    Sub imprimirBases(Optional ByVal dtIni As Date? = Nothing, Optional ByVal dtFim As Date? = Nothing, Optional op As Byte = Nothing, Optional ByVal conta As String = "")

        Wait.BLL.Wait.Show("Aguarde... Processando informações.")
        If oFormPrinter Is Nothing Then oFormPrinter = New RPT.Financeiro.Pagas_1.frmPrinterPG1

        Try

            Dim dtBases As New DataTable

            Dim confxxxx As String = conta
            If confxxxx.Trim = "" Then
                confxxxx = "1.1.1"
                If op = 2 Then
                    confxxxx = "1.0.0"
                End If
            End If
            ' The first row of this result titles the report and the printer form. An empty result
            ' throws further down, and the Catch shows that error.
            dtBases = RelacionaContasx(confxxxx)

            ' New tables on every call, for the same DataSet-ownership reason as in imprimirCp1.
            dtCustoProducao = New RPT.Financeiro.Pagas_1.dsPagas.dtCustoProducaoDataTable
            dtEmpresa = New RPT.Financeiro.Pagas_1.dsPagas.dtEmpresaDataTable
            dtParametros = New RPT.Financeiro.Pagas_1.dsPagas.dtParametrosDataTable
            Dim dsR As New DataSet

            Dim dEm As DataRow

            dEm = dtEmpresa.NewRow
            dEm.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dEm.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dEm.Item("End") = DadosEmpresaLogada.End.ToString.Trim
            dEm.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dEm.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dEm.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dEm.Item("Cep") = DadosEmpresaLogada.Cep.ToString.Trim.FormataCEP
            dEm.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dEm.Item("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' CNPJ or CPF formatting, chosen exactly as in imprimirCp1.
            If DadosEmpresaLogada.CGC.ToString.Trim.PreparaStringNFe(True, True).ValidaCNPJ() Then
                dEm.Item("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCNPJ
            Else
                dEm.Item("CGC") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCPF
            End If
            dEm.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dEm)
            dtEmpresa.AcceptChanges()

            Dim _pathImagens As String = _pathApp


            Dim dP As DataRow = dtParametros.NewRow

            ' Same logo lookup order as imprimirCp1: a CGC-named file, then minhaLogo.bmp,
            ' otherwise no logo.
            Dim pathLogoEmitente As String = _pathImagens & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If Not (IO.File.Exists(pathLogoEmitente)) Then pathLogoEmitente = _pathImagens & "\Debug\Imagens\minhaLogo.bmp"
            If Not (IO.File.Exists(pathLogoEmitente)) Then pathLogoEmitente = ""
            If pathLogoEmitente.Trim <> "" Then dP.Item("EmitLogo") = carregaImagem(, pathLogoEmitente)

            dP.Item("modeloRPT") = dtBases.Rows(0)("CConta").ToString & "-" & dtBases.Rows(0)("NConta").ToString
            dP.Item("dtIni") = dtIni
            dP.Item("dtFim") = dtFim

            dtParametros.Rows.Add(dP)
            dtParametros.AcceptChanges()

            Dim ops As Integer = 7

            If conta.Trim = "1.1.1.1" Then
                conta = "1.1.1.0"
            End If
            If conta.Trim = "" Then
                conta = "1.0.0.0"
                op = 2
            End If
            Dim dtDadosBase As DataTable = DadosBase(conta, op)
            Dim cont As Integer = 0

            ' Each DadosBase row gives one report row, with the account code and name and
            ' SumOfTotal as Total. The base code and name are copied only when op is 2. All other
            ' columns stay DBNull.
            For Each row As DataRow In dtDadosBase.Rows
                dP = dtCustoProducao.NewRow
                If op = 2 Then
                    dP.Item("CContaBase") = row("CContaBase").ToString
                    dP.Item("NCOntaBase") = row("NCOntaBase").ToString
                End If

                dP.Item("CConta") = row("CConta").ToString
                dP.Item("NCOnta") = row("NConta").ToString
                dP.Item("Total") = row("SumOfTotal").ToString

                dtCustoProducao.Rows.Add(dP)
                dtCustoProducao.AcceptChanges()
            Next
            ' Set after the loop, so this report always uses layout 12 whatever op is.
            ops = 12

            dsR = Nothing
            dsR = New DataSet

            dsR.Tables.Add(dtEmpresa)
            dsR.Tables.Add(dtCustoProducao)
            dsR.Tables.Add(dtParametros)

            Wait.BLL.Wait.Show("Aguarde... Montando Formulário.")
            oFormPrinter.executavelUninfe = executavelUninfe
            oFormPrinter = New RPT.Financeiro.Pagas_1.frmPrinterPG1(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, dtBases.Rows(0)("CConta").ToString, dtBases.Rows(0)("NConta").ToString, dtBases.Rows(0)("CConta").ToString & "-" & dtBases.Rows(0)("NConta").ToString, True, dtBases.Rows(0)("CConta").ToString & "-" & dtBases.Rows(0)("NConta").ToString, Nothing, dtConfigGeral, dtIni, dtFim, dsR, False, RPT.Financeiro.Pagas_1.frmPrinterPG1.Ordem.NaoInformado, ops, 0)

            ' This report's window appears on the taskbar, unlike the one from imprimirCp1.
            oFormPrinter.ShowInTaskbar = True
            Wait.BLL.Wait.Close()
            oFormPrinter.Show()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, TipoModal.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Sets the look of the other-expenses grid. AutoGenerateColumns is off, so binding a data
    ''' source shows only the columns defined on the grid.
    ''' </summary>
    Private Sub PFormatadvLancamentosOD()
        With dvLancamentosOD
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With
            ' GridColor is assigned twice in this block; the later Silver is the value that stays.
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            ' Alternate rows take a system color, so their shade follows the Windows theme while
            ' the other colors are fixed.
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same styling as the other-expenses grid, applied to the OM grid. The three formatters must
    ''' be changed together to keep the grids alike.
    ''' </summary>
    Private Sub PFormatadvLancamentosOm()
        With dvLancamentosOM
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same styling again, for the ST grid.
    ''' </summary>
    Private Sub PFormatadvLancamentosST()
        With dvLancamentosST
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Checks the panels in order (OM, other expenses, ST) and updates only the first visible one.
    ''' It shows that panel's message label when its grid has no rows. If no panel is visible,
    ''' nothing changes.
    ''' </summary>
    Private Sub VerificaDadosdvLancamentosOD()
        If pnOM.Visible = True Then
            If dvLancamentosOM.RowCount = 0 Then
                lblMensagem_OM.Visible = True
            Else
                lblMensagem_OM.Visible = False
            End If

        ElseIf pnOutrasD.Visible = True Then
            If dvLancamentosOD.RowCount = 0 Then
                lblMensagem_OD.Visible = True
            Else
                lblMensagem_OD.Visible = False
            End If

        ElseIf pnST.Visible = True Then
            If dvLancamentosST.RowCount = 0 Then
                lblMensagem_ST.Visible = True
            Else
                lblMensagem_ST.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops DataGridView from showing its default
    ''' error dialog, so bad cell values in this grid are silently ignored.
    ''' </summary>
    Private Sub dvLancamentosOD_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dvLancamentosOD.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub
End Class
