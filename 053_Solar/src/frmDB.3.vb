' Code-behind for a borderless form that lists "lançamentos" in a grid, deletes and adds records
' through Cadastro.BLL business objects, and prepares print data and dashboard totals. Each data
' method creates its business object in a form field, calls it, reports success or any exception
' through the shared frmModalGlobal MetroMessageBox, and clears the field in Finally.
' RelacionaLancamentos fills dvLancamentos and the total, and VerificaDadosDataGrid then updates
' the result labels. PreparaImpressaoGERAL reads back the grid rows that the search produced, so a
' search must run before printing. The drag handlers share the drag flag and the mousex/mousey
' offsets.
Imports System.Drawing.Printing
Imports System.IO
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmDB

    Inherits System.Windows.Forms.Form
#Region "Menu Registro"

    ''' <summary>
    ''' Releasing the button on the title label ends the drag that MouseDown started, so later
    ''' MouseMove events no longer move the form.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' The form follows the cursor while keeping the offset taken at MouseDown. For example,
    ''' pressing 30 px right of the form's left edge keeps Left at cursor X minus 30.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' The cursor's offset from the form's top-left corner is stored here, so the form doesn't jump
    ''' so that its corner lands under the cursor when dragging starts.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' SolarBarraMenu repeats the title label's three drag handlers, so either control can move the
    ''' form, and both share one drag flag and one offset pair.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region
#Region "codigo grid"


    ''' <summary>
    ''' Sets only the look of dvLancamentos (header, row and alternating colours, fonts, row
    ''' height). It changes no data or columns.
    ''' </summary>
    Private Sub PFormataGridView()

        With dvLancamentos
            ' With column generation off, binding a DataTable adds no columns, so only the columns
            ' already defined on the grid appear. Their names (_nomealdeia, _periodo, Valor, and
            ' so on) are what PreparaImpressaoGERAL reads.
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.FromArgb(23, 132, 97)
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With
            .GridColor = Color.FromArgb(23, 132, 97)
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(23, 160, 97)
            ' This second GridColor assignment comes after the first, so the grid lines end up
            ' Silver rather than green.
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
    ''' Steps Opacity through 0.0, 0.5 and 1.0, since the next 1.5 passes the 1.1 limit. That gives
    ''' three repaints with a 2 ms pause each, all on the UI thread.
    ''' </summary>
    Public Sub fade_in()
        For op As Double = 0.0 To 1.1 Step 0.5
            Me.Opacity = op
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    Public Sub CentralizaForm()
        ' Centres the form on the primary screen only, whatever screen it is on. With a 1920x1080
        ' screen and an 800x600 form, Top = 240 and Left = 560. The Double result of "/" is
        ' rounded when it is stored, so 239.5 becomes 240.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Takes the size from the working area of the screen that contains the form's top-left corner,
    ''' so the taskbar is left uncovered, then moves the form to the point (0,0).
    ''' </summary>
    Private Sub Maximizar()
        ' Pegue a tela em que o formulário está:
        Dim s As Screen = Screen.FromPoint(Me.Location)

        ' Agora é só ajustar o tamanho e o local X e Y do formulário:
        Me.Size = s.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Reads the filter controls, asks ObterRelacaoLancamentosBo for matching rows, binds them to
    ''' dvLancamentos and totals the Valor column. Errors are shown in a dialog, and the total and
    ''' labels are refreshed in every case.
    ''' </summary>
    Public Sub RelacionaLancamentos()
        Dim dt As New DataTable
        dt.Clear()
        ' Unbinding first means an empty or failed search leaves no earlier rows on the grid, so
        ' VerificaDadosDataGrid sees zero rows.
        dvLancamentos.DataSource = Nothing
        Dim totalPago As Integer = 0
        Try
            Dim ALDEIA As String = ""
            Dim ALDEAO As String = ""
            Dim FAMILIA As String = ""
            Dim obs As String = ""
            Dim valorParametro As Double = 0
            Dim PERIODO As String = ""


            ' Only the first checked option fills its parameter from txtParametro. The other text
            ' filters stay "" and valorParametro stays 0, so each search applies at most one of
            ' these filters plus the period and dates.
            If Me.optAldeao.Checked = True Then
                ALDEAO = txtParametro.Text.Trim

            ElseIf Me.optAldeia.Checked = True Then
                ALDEIA = txtParametro.Text.Trim
            ElseIf Me.optFamilia.Checked = True Then
                FAMILIA = txtParametro.Text.Trim
            ElseIf Me.optObs.Checked = True Then
                obs = txtParametro.Text.Trim
            ElseIf Me.optValor.Checked = True Then
                ' The value filter goes through ExtencaoSolar.isNumero, not a direct conversion,
                ' before being stored as a Double.
                valorParametro = ExtencaoSolar.isNumero(txtParametro.Text.Trim)
            End If

            If txtPeriodoBUSCA.Text.Trim <> "" Then
                PERIODO = txtPeriodoBUSCA.Text.Trim
            End If
            Dim INICIO As Date?
            INICIO = Nothing

            Dim FIM As Date?
            FIM = Nothing

            ' Formatting as a short date string and converting it back into Date? removes the time
            ' part, so both ends of the range are passed at midnight.
            INICIO = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
            FIM = FormatDateTime(dtFim.Value, DateFormat.ShortDate)

            ' Clears the total box to 0.00 before the query, so a stale total isn't shown while
            ' the search runs.
            txtTT.Text = FormatNumber(totalPago, 2)

            _ObterRelacaoLancamentos = New Cadastro.BLL.ObterRelacaoLancamentosBo
            ' The parameters are passed by position: aldeão text, 0, start, end, aldeia, família,
            ' obs, value, period, False, "". On a non-empty result, SUM(Valor) needs a column
            ' named Valor in the returned table.
            dt = _ObterRelacaoLancamentos.ObterRelacaoLancamentos(ALDEAO, 0, INICIO, FIM, ALDEIA, FAMILIA, obs, valorParametro, PERIODO, False, "")

            'SE LISTA nao for nula e nao for vazia 
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                'CONFIGURA O DATAGRID 
                dvLancamentos.DataSource = dt
                'CONTA O TOTAL 
                totalPago = dt.Compute("SUM(Valor)", Nothing).ToString


            End If

        Catch ex As Exception
            ' Any exception from the inputs, the business object or the binding ends up here,
            ' shown as an error dialog with the exception text.
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, so the total box and the record labels always
            ' match what the grid now holds.
            txtTT.Text = FormatNumber(totalPago, 2)
            _ObterRelacaoLancamentos = Nothing
            VerificaDadosDataGrid()
        End Try

    End Sub
    ''' <summary>
    ''' Shows lblMensagem when the grid has no rows. Otherwise it shows lblResult with the row
    ''' count, for example "Registros encontrados : 12".
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvLancamentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros encontrados : 0"
        Else
            lblMensagem.Visible = False
            lblResult.Visible = True
            lblResult.Text = "Registros encontrados : " & dvLancamentos.RowCount
        End If
    End Sub
    ''' <summary>
    ''' Deletes the aldeia whose id is in iODAldeiA. Failures, including a missing id and a False
    ''' return, are thrown so that they share the single error dialog in the Catch.
    ''' </summary>
    Private Sub ExcluirRegistro()
        Try
            ' retorno is a form-level field shared with the other insert and delete methods, so it
            ' is reset before this call sets it.
            retorno = False
            ' A record must have been looked up first. An id of 0 stops the deletion before any
            ' business object is created.
            If iODAldeiA = Nothing OrElse iODAldeiA = 0 Then
                Throw New Exception("Você precisa pesquisar um registro antes de clicar em excluir !!!")
            End If

            _ExcluirAldeia = New Cadastro.BLL.ExcluirAldeiaBo
            retorno = _ExcluirAldeia.ExcluirAldeia(iODAldeiA)

            ' A False return without an exception is turned into an exception, so the user sees
            ' the generic failure message instead of nothing.
            If retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!", MetroMessageBox.MessageBoxStyle.Check, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Throw New Exception("Não conseguimos concluir a operação !!!")
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' VerificaDadosAldeia runs after both success and failure, so the aldeia view is
            ' refreshed even when the deletion is refused.
            VerificaDadosAldeia()
            _ObterRelacaoAldeias = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same guard, call, message and refresh sequence as ExcluirRegistro, but through
    ''' DeletarAldeaoBo with iODAldeaO as the argument.
    ''' </summary>
    Private Sub ExcluirRegistroAldeao()
        Try
            retorno = False
            If iODAldeiA = Nothing OrElse iODAldeiA = 0 Then
                Throw New Exception("Você precisa pesquisar um registro antes de clicar em excluir !!!")
            End If

            _DeletarAldeao = New Cadastro.BLL.DeletarAldeaoBo
            retorno = _DeletarAldeao.DeletarAldeao(iODAldeaO)

            If retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!", MetroMessageBox.MessageBoxStyle.Check, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Throw New Exception("Não conseguimos concluir a operação !!!")
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            VerificaDadosAldeia()
            _ObterRelacaoAldeias = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the lançamento held in oIDLancamento, with the same zero-id guard and the same
    ''' success and error dialogs as the other deletions.
    ''' </summary>
    Private Sub ExcluirRegistroLancamento()
        Try
            retorno = False
            If oIDLancamento = Nothing OrElse oIDLancamento = 0 Then
                Throw New Exception("Você precisa pesquisar um registro antes de clicar em excluir !!!")
            End If

            _Excluirlancamento = New Cadastro.BLL.ExcluirlancamentoBo
            retorno = _Excluirlancamento.Excluirlancamento(oIDLancamento)

            If retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados alterados com Sucesso !!!", MetroMessageBox.MessageBoxStyle.Check, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Throw New Exception("Não conseguimos concluir a operação !!!")
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' BuscarLancamentosALC is called after a deletion succeeds or fails, so the lançamento
            ' list reflects the database either way.
            BuscarLancamentosALC()
            _Excluirlancamento = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' motivo is untyped (Object) and is passed unchanged to the business object. This method does
    ''' no validation or list refresh of its own.
    ''' </summary>
    Private Sub IncluirMotivoDesligamento(ByVal motivo)
        Try
            _IncluirMotivoDesligamento = New Cadastro.BLL.IncluirMotivoDesligamentoBo
            retorno = _IncluirMotivoDesligamento.IncluirMotivoDesligamento(motivo)

            If retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados incluidos com Sucesso !!!", MetroMessageBox.MessageBoxStyle.Check, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Throw New Exception("Não conseguimos concluir a operação !!!")
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirMotivoDesligamento = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as IncluirMotivoDesligamento, but for a period value through IncluirPeriodoBo.
    ''' </summary>
    Private Sub IncluirPeriodo(ByVal periodo)
        Try
            _IncluirPeriodo = New Cadastro.BLL.IncluirPeriodoBo
            retorno = _IncluirPeriodo.IncluirPeriodo(periodo)

            If retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Dados incluidos com Sucesso !!!", MetroMessageBox.MessageBoxStyle.Check, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                Throw New Exception("Não conseguimos concluir a operação !!!")
            End If

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _IncluirPeriodo = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loads termination reasons, filtered by motivo, into cboDesligamentoADA and returns the table
    ''' so callers can read the rows too.
    ''' </summary>
    Private Function MotivoDesligamento(Optional ByVal motivo As String = "") As DataTable
        ' The id and the combo are cleared before the query, so an empty result or an error leaves
        ' id 0 and an empty list, not old entries.
        oIDmotivoDesligamento = 0
        cboDesligamentoADA.Items.Clear()
        Dim dt As New DataTable
        Try
            _ObterMotivoDesligamento = New Cadastro.BLL.ObterMotivoDesligamentoBo
            dt = _ObterMotivoDesligamento.ObterMotivoDesligamento(motivo)
            If dt.Rows.Count > 0 Then
                ' Only the first row's ID is kept. The combo receives the "motivo" text of every
                ' row but no ids.
                oIDmotivoDesligamento = dt.Rows(0).Item("ID")
                For Each Row As DataRow In dt.Rows
                    Dim item As String = Row("motivo").ToString
                    cboDesligamentoADA.Items.Add(item.ToString)
                Next
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterMotivoDesligamento = Nothing
        End Try
        Return dt
    End Function


    ''' <summary>
    ''' Decodes an image from the byte array and writes it as a BMP named img.bmp in the application
    ''' folder, then returns that path.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img() As Byte) As String
        Try
            Dim mstream As New MemoryStream(img)
            Dim varBmp As Bitmap = Image.FromStream(mstream)
            ' The fixed file name means each call overwrites the previous img.bmp.
            varBmp.Save(AppDomain.CurrentDomain.BaseDirectory & "img.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
            varBmp.Dispose()
            mstream.Dispose()
        Catch ex As Exception

        End Try

        ' The path is returned even when decoding or saving failed, because the Catch is empty. In
        ' that case the file may be missing or still hold an earlier image.
        Return AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function
    ''' <summary>
    ''' Returns the bytes of an image file. Source priority: filePath if that file exists, then the
    ''' semFotoPreto128 resource when no bytes were given, otherwise the bytes written out by
    ''' ImagemdeByte.
    ''' </summary>
    Private Function carregaImagem(ByVal Optional img() As Byte = Nothing, Optional filePath As String = "") As Byte()
        Dim filename As Object = Nothing
        If IO.File.Exists(filePath) Then
            filename = filePath
        Else
            If img Is Nothing Then
                filename = My.Resources.semFotoPreto128
            Else
                filename = ImagemdeByte(img)
            End If
        End If

        Dim picbytes() As Byte = Nothing
        Dim fs As FileStream = Nothing
        Try
            ' Whatever filename holds is turned into text with CStr and opened as a file path for
            ' reading.
            fs = New FileStream(CStr(filename), FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            ' Reads the whole file in one call. On any failure the empty Catch leaves picbytes as
            ' Nothing, so callers get Nothing, not an exception.
            picbytes = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Catch ex As Exception
        Finally
            System.GC.Collect()
        End Try
        Return picbytes
    End Function
    ''' <summary>
    ''' Builds a one-row header table and one detail row per grid row, puts both into a new DataSet
    ''' and passes it to frmPrinterReciboSenso.
    ''' </summary>
    Public Sub PreparaImpressaoGERAL()
        Try
            ' Printing works from the current grid contents, so an empty grid stops here with a
            ' message before anything is built.
            If dvLancamentos.Rows.Count = 0 Then
                Throw New Exception("Não há dados para imprimir.")
            End If
            ' New typed tables are created on every call. A DataTable can belong to only one
            ' DataSet, so reusing tables from a previous print would make ds.Tables.Add fail.
            dtCabecalho = New dsCaminhos.dtCabecalhoDataTable

            dtDadosImpressao = New dsCaminhos.dtDadosImpressaoDataTable

            Wait.BLL.Wait.Show("Aguarde..." & vbNewLine & "Preparando dados para Impressão.")
            Dim row As DataRow = dtCabecalho.NewRow()
            ' The header logo falls back from this file to minhaLogo.bmp, and then to no logo.
            ' When neither exists, LogoMae is not set on the row.
            Dim pathLogoMae As String = _pathApp & "\Debug\Imagens\11111111000111.bmp"
            If Not IO.File.Exists(pathLogoMae) Then
                pathLogoMae = _pathApp & "\Debug\Imagens\minhaLogo.bmp"
            End If
            If Not IO.File.Exists(pathLogoMae) Then
                pathLogoMae = ""
            End If
            'CARREGA IMAGEM SE ENCONTROU O ARQUIVO
            If pathLogoMae.Trim <> "" Then
                row("LogoMae") = carregaImagem(Nothing, pathLogoMae)
            End If
            Dim pathLogoFilha As String = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

            If Not IO.File.Exists(pathLogoFilha) Then
                pathLogoFilha = _pathApp & "\Debug\Imagens\minhaLogo.bmp"
            End If
            If Not IO.File.Exists(pathLogoFilha) Then
                pathLogoFilha = ""
            End If

            'CARREGA IMAGEM SE ENCONTROU O ARQUIVO
            If pathLogoFilha.Trim <> "" Then
                row("LogoFilha") = carregaImagem(Nothing, pathLogoFilha)
            End If

            row("Unidade") = DadosEmpresaLogada.NEmpr.ToString.Trim & "-" & DadosEmpresaLogada.Fant.ToString.Trim
            row("Logradouro") = DadosEmpresaLogada.End.ToString.Trim & "," &
                                DadosEmpresaLogada.Bair.ToString.Trim &
                                "- CEP: " & DadosEmpresaLogada.Cep.ToString.Trim
            row("Cidade_UF") = DadosEmpresaLogada.Cid.ToString.Trim & "," & DadosEmpresaLogada.UF.ToString.Trim

            ' Counts only the digits of CGC. Fourteen digits gets the "CNPJ :" label, and any
            ' other count gets "CPF :". For example, "12.345.678/0001-90" has 14 digits and prints
            ' as CNPJ.
            row("Documentos") = If(ExtencaoSolar.PegaNUmerodeumaString(DadosEmpresaLogada.CGC.ToString.Trim).Length = 14,
                                       "CNPJ :" & DadosEmpresaLogada.CGC.ToString.Trim,
                                       "CPF :" & DadosEmpresaLogada.CGC.ToString.Trim) & "- IE: " & DadosEmpresaLogada.IE.ToString.Trim

            row("NomeRelatorio") = "L A N Ç A M E N T O S   S E N S O"
            ' The period text comes from the date pickers at print time. If they were changed
            ' after the search, it can differ from the range the grid was loaded with.
            row("deAte") = "de " & FormatDateTime(dtInicio.Value, DateFormat.ShortDate) & " até " & FormatDateTime(dtFim.Value, DateFormat.ShortDate)

            dtCabecalho.Rows.Add(row)
            dtCabecalho.AcceptChanges()

            ' Copies the grid's named cells into the print table. Each of these columns must exist
            ' on the grid and hold a value, or .Value.ToString throws and the print is abandoned.
            For index As Integer = 0 To dvLancamentos.Rows.Count - 1
                row = dtDadosImpressao.NewRow()

                row("Aldeia") = dvLancamentos.Rows(index).Cells("_nomealdeia").Value.ToString

                row("Aldeao") = dvLancamentos.Rows(index).Cells("_nomealdeao").Value.ToString
                row("Periodo") = dvLancamentos.Rows(index).Cells("_periodo").Value.ToString

                row("Data") = FormatDateTime(dvLancamentos.Rows(index).Cells("_emissao").Value.ToString, DateFormat.ShortDate)
                ' Valor is stored as text with two decimals, not as a number, so the report
                ' receives it already formatted.
                row("Valor") = FormatNumber(ExtencaoSolar.isNumero(dvLancamentos.Rows(index).Cells("Valor").Value.ToString), 2)

                row("Familia") = dvLancamentos.Rows(index).Cells("_familia").Value.ToString

                dtDadosImpressao.Rows.Add(row)
                dtDadosImpressao.AcceptChanges()
            Next

            Dim Aldeao As String = ""
            Dim ListaAldeao As New List(Of String)
            Dim Aldeao_ As Integer = 0

            Aldeao_ = 0

            ' Collects the distinct _id_aldeao values. For example, rows with ids 5, 5 and 7 give
            ' {5, 7}, a count of 2.
            For c = 0 To dvLancamentos.Rows.Count - 1
                Aldeao = dvLancamentos.Rows(c).Cells("_id_aldeao").Value.ToString
                If Not ListaAldeao.Contains(Aldeao) Then
                    ListaAldeao.Add(Aldeao)
                End If
            Next


            ' CONTA QUANTOS ALDEAO EXISTE NO GRID
            If ListaAldeao.Count <> 1 Then
                'um ou mais Aldeao
                Aldeao_ = 2
            Else
                'um Aldeao
                Aldeao_ = 1
            End If

            Dim Despesa_ As Integer = 1
            ' Exactly one aldeão in the grid sets Despesa_ to 2. Two or more leave it at 1. This
            ' value is passed as the last argument to the print form.
            If Aldeao_ = 1 Then
                Despesa_ = 2
            End If



            'O DataSet
            ds = Nothing 'LIMPA o ponteiro pra não duplicar ao gerar o relatório

            ds = New DataSet
            ' Header first, then details. The header table must be added to the DataSet before the
            ' detail table.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtDadosImpressao)
            ds.AcceptChanges()

            ' All report data reaches frmPrinterReciboSenso only through this constructor call:
            ' ds, dtConfigGeral, the session fields and the formatted date range.
            Dim Print As New frmPrinterReciboSenso(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Impressão ", "L A N Ç A M E N T O S   S E N S O. ", "L A N Ç A M E N T O S   S E N S O", True, FormatDateTime(dtInicio.Value, DateFormat.ShortDate) & " a " & FormatDateTime(dtFim.Value, DateFormat.ShortDate), Nothing, dtConfigGeral, ds, Despesa_)

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoLancamentos = Nothing
            Wait.BLL.Wait.Close()
        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Loads the two logo picture boxes and the dashboard totals for aldeões, aldeias and the
    ''' amount paid.
    ''' </summary>
    Public Sub PreparaGrafico()
        Try

            'LOGO DA EMPRESA
            Dim pathLogoMae As String = _pathApp & "\Debug\Imagens\11111111000111.bmp"
            ' PictureBox.ImageLocation takes a path. Each box uses its specific file when present,
            ' and otherwise minhaLogo.bmp, whose existence is not checked here.
            If IO.File.Exists(pathLogoMae) Then
                picLogoEmpresa.ImageLocation = pathLogoMae
            Else
                picLogoEmpresa.ImageLocation = _pathApp & "\Debug\Imagens\minhaLogo.bmp"
            End If

            Dim pathLogoFilha As String = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"
            If IO.File.Exists(pathLogoFilha) Then
                picLogoFilha.ImageLocation = pathLogoFilha
            Else
                picLogoFilha.ImageLocation = _pathApp & "\Debug\Imagens\minhaLogo.bmp"
            End If

            _ObterRelacaoLancamentos = New Cadastro.BLL.ObterRelacaoLancamentosBo
            Dim dt As DataSet
            ' ObterContagem returns a DataSet whose tables ALDEOES, ALDEIAS and PAGO each hold the
            ' total in their first cell.
            dt = _ObterRelacaoLancamentos.ObterContagem
            ' Only the table count is checked. A DataSet that lacks one of the named tables, or
            ' has an empty one, raises an exception that is shown in the error dialog.
            If dt.Tables.Count > 0 Then
                lblTotalAldeoes.Text = dt.Tables("ALDEOES").Rows(0).Item(0)
                lblTotalAldeias.Text = dt.Tables("ALDEIAS").Rows(0).Item(0)
                ' The paid total is parsed through isNumero and then formatted with two decimals.
                ' The other two counts are shown as returned.
                lblTotalPago.Text = FormatNumber(ExtencaoSolar.isNumero(dt.Tables("PAGO").Rows(0).Item(0).ToString), 2)
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MessageBoxStyle.ERRO, MetroMessageBox.MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the business object field and closes the wait dialog on both success and
            ' error.
            _ObterRelacaoLancamentos = Nothing
            Wait.BLL.Wait.Close()
        End Try

    End Sub
#Region "Imprimir"

#End Region
End Class
