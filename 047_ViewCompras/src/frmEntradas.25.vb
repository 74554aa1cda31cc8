' Handles the attachment and freight parts of the purchase-entry form, plus deleting the entry
' itself. A scan is taken through WIA, saved as an image, turned into a one-page PDF with PdfSharp
' and listed in dgvScanner. The save button writes those grid rows as attachment records, and each
' new record gets a log line. A cell click loads a grid row back into the input fields and sets
' the shared path imagemScaneada, which the open and delete handlers then use. The shared fields
' retorno and frmModalGlobal carry results and dialog answers between handlers, and
' tobuscandoanexo keeps scanning apart from searching for files.
Imports Key.Entidades
Imports Cadastro.Entidades
Imports Cadastro.BLL
Imports Solar.Core
Imports System.Data.SqlClient
Imports Vendas.BLL
Imports Key.LOG
Imports Key.BLL
Imports System.Drawing.Printing

Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml.Serialization

Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Suplementar
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Informacoes.ProtNfe
Imports NFe.Classes.Servicos.Tipos
Imports EmailUnidanfe.BLL
Imports System.Net.Mail

Imports DFe.Classes
Imports DFe.Classes.Entidades
Imports NFe.Classes.Servicos.ConsultaCadastro

Imports ImportarNFe.BLL
Imports Financeiro.BLL
Imports Key.EmpresaBLL
Imports Vendas.Entidades
Imports Compras.Entidades
Imports Compras.BLL
Imports System.Runtime.CompilerServices
Imports Solar
Imports Extencoes_Solar.Solar.Extencao

Imports Wait.BLL
Imports WIA
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class frmEntradas
    Inherits Form

    ''' <summary>
    ''' Walks dgvScanner from the top and stops at the first row whose DOCAnexos cell is empty. For
    ''' each row it looks for an attachment record with the same origin and path in the Entradas
    ''' group, and inserts one only when none exists, so saving the same grid twice adds no
    ''' duplicates. An exception ends the loop, and rows already inserted stay saved.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        _Adicionar_AnexosBO = New AdicionarAnexosBo
        Try
            For i As Integer = 0 To dgvScanner.RowCount - 1
                If dgvScanner.Rows(i).Cells("DOCAnexos").Value Is Nothing Then Exit For
                Dim CodScanner As String = ""
                ' The time text is recomputed for every row, so each row builds its own code
                ' before the lookup. The code is appended to the padded origin to form the stored
                ' origin value.
                CodScanner = ExtencaoSolar.Gerar_Codigo_Randonico(ExtencaoSolar.PegaNUmerodeumaString(DateTime.Now.ToLongTimeString.ToString).Trim)

                _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
                ' Both origin and path are compared with "=" rather than a pattern, so the lookup
                ' only finds an exact match. The empty strings and Nothing arguments fill filters
                ' this lookup does not use.
                dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos("", dgvScanner.Rows(i).Cells("Origem").Value.ToString.Trim, dgvScanner.Rows(i).Cells("Caminho").Value.ToString.Trim, Nothing, "", "=", Nothing, ObterRelacaoAnexoBo.GrupoAnexo.Entradas)

                If dtAnexos.Rows.Count = 0 Then
                    ' retorno is overwritten on each inserted row, so after the loop it holds only
                    ' the result of the last insert.
                    retorno = _Adicionar_AnexosBO.AdicionarAnexos(dgvScanner.Rows(i).Cells("DOCAnexos").Value.ToString.Trim, ExtencaoSolar.AlinT(dgvScanner.Rows(i).Cells("Origem").Value.ToString.Trim, 20) & "-" & CodScanner, dgvScanner.Rows(i).Cells("Caminho").Value.ToString.Trim, CDate(dgvScanner.Rows(i).Cells("DMovAnexos").Value.ToString.Trim), dgvScanner.Rows(i).Cells("TipoAnexo").Value.ToString.Trim)
                    _log = New KeyLog
                    ' hist is the user code and name plus today's short date as prepared by
                    ' PreparaStringNFe, and the log call receives it together with the action
                    ' text.
                    Dim hist As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    Dim acao As String
                    ' The action text holds pipe-separated fields: attachment
                    ' document/origin-code, application user, Windows user name and full
                    ' timestamp.
                    acao = "Adicionou Anexos pelo Documento : " & txtDocAnexo.Text.Trim & "/" & ExtencaoSolar.AlinT(dgvScanner.Rows(i).Cells("Origem").Value.ToString.Trim, 20) & "-" & CodScanner & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", acao, hist)
                    _log = Nothing
                End If
            Next

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Adicionar_AnexosBO = Nothing
            GC.Collect()

        End Try

        ' The flag is cleared whether or not the save succeeded, so scanning is allowed again
        ' afterwards.
        tobuscandoanexo = False

    End Sub

    ''' <summary>
    ''' Validates the inputs in a fixed order. The first failure shows a message, focuses the field
    ''' that failed and leaves. Only when every check passes is the scanner dialog opened.
    ''' </summary>
    Private Sub btnDigitalizar_Click(sender As Object, e As EventArgs) Handles btnDigitalizar.Click
        ' tobuscandoanexo is set by the file-search path, so a pending file search blocks scanning
        ' until the grid is saved.
        If tobuscandoanexo = True Then
            frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você quer DIGITALIZAR ou BUSCAR ARQUIVOS NO COMPUTADOR ???" & vbNewLine & "Tem que Ser um ou outro.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        End If

        ' The supplier field holds text like "00012  NAME", so its first five characters are the
        ' code. Val("00012") gives 12 and passes, while non-numeric text gives 0 and is refused.
        If Val(ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5)) <= 0 Then
            frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Fornecedor para continuar !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            txtCCliforAnexo.SelectAll()
            txtCCliforAnexo.Focus()
            Exit Sub
        End If

        If cboTipoAnexo.Text.Trim = "TODOS" Then
            frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um tipo de documento de anexo para continuar !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            cboTipoAnexo.Focus()
            Exit Sub
        End If

        If txtNFAnexo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Documento Fiscal para continuar !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            txtNFAnexo.SelectAll()
            txtNFAnexo.Focus()
            Exit Sub
        End If


        If txtDocAnexo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não podemos Prosseguir.", "Você tem que informar um Código ou Número de Documento para continuar !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            txtDocAnexo.SelectAll()
            txtDocAnexo.Focus()
            Exit Sub
        End If


        Try
            Dim dialog As New WIA.CommonDialogClass
            Dim device As WIA.Device
            ' AlwaysSelectDevice:=True shows the device picker even when only one scanner is
            ' present.
            device = dialog.ShowSelectDevice([Type]:=WIA.WiaDeviceType.ScannerDeviceType, AlwaysSelectDevice:=True, SingleSelect:=False)
            Dim imageFile As WIA.ImageFile

            Dim item As WIA.Item = Nothing
            ' WIA item collections start at 1, so this takes the device's first item.
            item = device.Items(1)

            ' This format identifier is passed to ShowTransfer, and the result is saved under a
            ' .png name below.
            Dim wiaFormatPNG As String = "{B96B3CAF-0728-11D3-9D7B-0000F81EF32E}"

            '- Fazendo aparecer a Tela do Escanner
            imageFile = TryCast(dialog.ShowTransfer(item, wiaFormatPNG, False), ImageFile)

            ' When nothing comes back from the transfer, no file is written and the grid is left
            ' unchanged.
            If imageFile IsNot Nothing Then
                imagemScaneada = ""
                Dim _pathTemp As String = _pathApp

                If Not System.IO.Directory.Exists(_pathTemp & "\SCANNERS\") Then
                    System.IO.Directory.CreateDirectory(_pathTemp & "\SCANNERS\")
                End If

                ' The name is type-document-supplier, e.g. type NF, document 123 and supplier
                ' "00012..." give "NF-123-12.png". Val drops the leading zeros, and a second scan
                ' with the same values replaces the first.
                _pathTemp = _pathTemp & "\SCANNERS\" & cboTipoAnexo.Text.Trim & "-" & txtDocAnexo.Text.Trim & "-" & Val(ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5)) & ".png"

                If System.IO.File.Exists(_pathTemp) Then
                    System.IO.File.Delete(_pathTemp)
                End If

                imageFile.SaveFile(_pathTemp)

                ' imagemScaneada holds the PNG path only until the PDF is built. The PNG is then
                ' deleted.
                imagemScaneada = _pathTemp

                '- pegando o endereço do meu arquivo PDF
                _pathTemp = _pathTemp.Replace(".png", ".pdf")
                '- Transformando o PNG em PDF
                Dim doc = New PdfDocument()
                Dim pag = doc.AddPage()
                Dim gfx As Object

                Using imagemx = XImage.FromFile(imagemScaneada)
                    ' PDF pages are measured in points (72 per inch), so pixels are divided by
                    ' dots per inch and multiplied by 72. A width of 2480 px at 300 dpi gives
                    ' 595.2 points.
                    pag.Width = imagemx.PixelWidth * 72 / imagemx.HorizontalResolution
                    pag.Height = imagemx.PixelHeight * 72 / imagemx.HorizontalResolution

                    ' The image is drawn while the Using block still holds it open, and the page
                    ' is sized to the image so it fills the whole page.
                    gfx = XGraphics.FromPdfPage(pag)
                    gfx.DrawImage(imagemx, 0, 0, pag.Width, pag.Height)
                End Using

                ' The document is saved only after the image is released. That lets the source PNG
                ' be deleted right after, so only the PDF stays in SCANNERS.
                doc.Save(_pathTemp)


                If System.IO.File.Exists(imagemScaneada) = True Then
                    System.IO.File.Delete(imagemScaneada)
                End If

                gfx = Nothing
                doc.Dispose()
                pag = Nothing
                GC.Collect()

                ' The origin passed is the five-character supplier code followed by the fiscal
                ' document, e.g. "00012" & "4567" = "000124567". dgvScanner_CellClick splits that
                ' value back apart.
                AdicionaProdutoNoGrid(txtDocAnexo.Text.Trim, ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5) & txtNFAnexo.Text.Trim, _pathTemp, FormatDateTime(Date.Now, DateFormat.ShortDate), cboTipoAnexo.Text.Trim, txtNFAnexo.Text.Trim, ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim, 5))
                ' Opens the new PDF with the program Windows associates with .pdf, so the user can
                ' check the scan.
                Process.Start(_pathTemp)

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked row into the attachment fields and sets imagemScaneada for the open,
    ''' double-click and delete handlers. The origin is split as the scan handler built it:
    ''' characters 1-5 are the supplier, and up to 15 characters from position 6 are the fiscal
    ''' document.
    ''' </summary>
    Private Sub dgvScanner_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScanner.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvScanner.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            Try
                imagemScaneada = dgvScanner.Rows(e.RowIndex).Cells("Caminho").Value.ToString
                ' A stored path whose last four characters hold no leading dot gets ".pdf"
                ' appended. For example, "...\NF-123-12" ends in "3-12", so it becomes
                ' "...\NF-123-12.pdf".
                Dim ext As String = ExtencaoSolar.Right(imagemScaneada.ToString.Trim, 4)
                If Not (ExtencaoSolar.Left(ext, 1) = ".") Then
                    imagemScaneada = imagemScaneada & ".pdf"
                    'MODO DE VERIFICAÇÃO 24072020 - Transformando ABrir Arquivos Digitalizados em PDF
                End If
                txtDocAnexo.Text = dgvScanner.Rows(e.RowIndex).Cells("DocAnexos").Value.ToString
                cboTipoAnexo.Text = dgvScanner.Rows(e.RowIndex).Cells("TipoAnexo").Value.ToString
                txtNFAnexo.Text = Mid(dgvScanner.Rows(e.RowIndex).Cells("Origem").Value.ToString, 6, 15)
                txtCCliforAnexo.Text = ExtencaoSolar.Left(dgvScanner.Rows(e.RowIndex).Cells("Origem").Value.ToString, 5)
                ' DadosPessoaRapido fills dtPessoa. The field is then rewritten as the zero-filled
                ' code, two spaces and the name. If no person is found, reading Rows(0) throws and
                ' the empty Catch ends the handler, leaving the earlier fields already filled.
                DadosPessoaRapido(txtCCliforAnexo.Text, "", "", "", "")
                txtCCliforAnexo.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString

                ' Clicking column 7 also opens the file. A click on any other column only loads
                ' the fields.
                If e.ColumnIndex = 7 Then
                    If e.RowIndex >= 0 AndAlso Not dgvScanner.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                        '- Abrir Anexo
                        If System.IO.File.Exists(imagemScaneada) = True Then
                            Process.Start(imagemScaneada)
                        Else
                            frmModalGlobal = New MetroMessageBox("Nenhum arquivo com este nome no Local.", "O Arquivo : " & imagemScaneada & ", não foi encontrado.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Else
                        Exit Sub
                    End If
                End If
                ' Focus moves to Button3, the attachment delete button, so the loaded row can be
                ' removed next.
                Button3.Focus()
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Deletes the attachment loaded by the cell click. It needs Permis04 in the first permission
    ''' row, a document and a person. A missing file only gives a warning, because the database
    ''' record can still be removed.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        If txtDocAnexo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não iremos prosseguir.", "É necessário que um documento exista para prosseguir!!!", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            txtDoc.Focus()
            Exit Sub
        End If

        If txtCCliforAnexo.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Apenas para informar.", "É necessário que exista uma pessoa vinculada ao anexo para prosseguir!!!" & vbNewLine & "Não existe pessoa relacionada ao Anexo para prosseguir." & vbNewLine & "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", 6, 2, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If


        If Not System.IO.File.Exists(imagemScaneada) Then
            frmModalGlobal = New MetroMessageBox("Apenas para informar.", "Quer excluir o que mesmo ???" & vbNewLine & "Não existem anexos no caminho informado." & vbNewLine & "Se existir registros desse anexo no sistema iremos excluir apenas os dados do mesmo.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If


        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        ' Only a No answer stops the handler here. A Yes answer falls through to the deletion
        ' below.
        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                Me.Select()
                Exit Sub
        End Select

        ' The file on disk is removed before the records are looked up, so it is gone even when no
        ' record matches.
        If System.IO.File.Exists(imagemScaneada) Then
            System.IO.File.Delete(imagemScaneada)
        End If

        _ObterRelacaoAnexoBo = New ObterRelacaoAnexoBo
        ' Uses a " Like " comparison across every attachment group, with the attachment document,
        ' the five-character supplier code and the path.
        dtAnexos = _ObterRelacaoAnexoBo.ObterRelacaoAnexos(txtDocAnexo.Text.Trim, ExtencaoSolar.Left(txtCCliforAnexo.Text.Trim.ToString, 5), imagemScaneada, Nothing, "", " Like ", Nothing, ObterRelacaoAnexoBo.GrupoAnexo.Todos)

        If dtAnexos.Rows.Count > 0 Then

            _ExcluirAnexosBo = New ExcluirAnexosBo
            ' The delete is keyed by the file path and by the entry's document number from txtDoc.
            retorno = _ExcluirAnexosBo.ExcluirAnexos(imagemScaneada, txtDoc.Text.Trim)

            If retorno = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos a alteração solicitada.", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                _log = New KeyLog
                Dim hist As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Dim acao As String
                acao = "Excluiu Anexos pelo Documento : " & txtDocAnexo.Text.Trim & "/" & imagemScaneada & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", acao, hist)
                _log = Nothing

            End If

            _ExcluirAnexosBo = Nothing
            GC.Collect()
        End If

        _ObterRelacaoAnexoBo = Nothing
        ' The attachment list is reloaded whether or not a record was removed.
        VerificaAnexos()

    End Sub

    ''' <summary>
    ''' Relies on imagemScaneada having been set by dgvScanner_CellClick for the same row. The file
    ''' check happens before the ".pdf" suffix is added.
    ''' </summary>
    Private Sub dgvScanner_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvScanner.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgvScanner.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If System.IO.File.Exists(imagemScaneada) = True Then
                Dim ext As String = ExtencaoSolar.Right(imagemScaneada.ToString.Trim, 4)
                If Not (ExtencaoSolar.Left(ext, 1) = ".") Then
                    imagemScaneada = imagemScaneada & ".pdf"
                    'MODO DE VERIFICAÇÃO 24072020 - Transformando ABrir Arquivos Digitalizados em PDF
                End If
                Process.Start(imagemScaneada)
            Else
                frmModalGlobal = New MetroMessageBox("Nenhum arquivo com este nome no Local.", "O Arquivo : " & imagemScaneada & ", não foi encontrado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A one-shot timer: it turns itself off and then moves focus to the freight start date.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        Timer6.Enabled = False
        dtInicioFrete.Focus()
    End Sub

    ''' <summary>
    ''' Reads the minimum search length from the configuration row with CHAVE 61. The search runs
    ''' when the text reaches that length or is cleared. With a minimum of 3, "ab" does nothing,
    ''' while "abc" and "" both refresh. The shared dv keeps this filter after the handler returns,
    ''' and a non-numeric Dados value lands in the empty Catch.
    ''' </summary>
    Private Sub txtCriterio_TextChanged(sender As Object, e As EventArgs) Handles txtCriterio.TextChanged
        Try
            Dim _valor As Integer = 0
            filtro = "CHAVE = 61"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                _valor = dv.Item(0).Row.Item("Dados").ToString
            End If
            If txtCriterio.Text.Trim.Length >= _valor OrElse txtCriterio.Text.Trim.Length = 0 Then
                VerificaFretes()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' All three status options share one handler, so changing the option always reloads the
    ''' freights.
    ''' </summary>
    Private Sub optTodos_Click(sender As Object, e As EventArgs) Handles optTodos.Click, optPendentes.Click, optConvertidos.Click
        VerificaFretes()
    End Sub

    ''' <summary>
    ''' The freight list is refreshed when the end date loses focus, not on every value change.
    ''' </summary>
    Private Sub dtFinFrete_Leave(sender As Object, e As EventArgs) Handles dtFinFrete.Leave
        VerificaFretes()
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then looks for at least one freight row marked ConverterFrete. It
    ''' stops scanning at the first row whose idfrete is blank.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Prosseguir com esta CONVERSÃO ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                ' A No answer also sets btnExcluir.Tag to "nao", which btnExcluir_Click uses as
                ' its flag.
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select

        Dim ValidaSelecao As Boolean = False
        For j As Integer = 0 To dgFretes.Rows.Count - 1
            If dgFretes.Rows(j).Cells("idfrete").Value.ToString = "" Then Exit For
            Dim marcouOPF As Boolean = dgFretes.Rows(j).Cells("ConverterFrete").Value
            If marcouOPF Then
                ValidaSelecao = True
                Exit For
            End If
        Next

        If ValidaSelecao Then

            ' ConverterFretes reports through retorno. The success message and the reload happen
            ' only when it is True.
            ConverterFretes()

            If retorno = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Frete(s) convertido(s) com Sucesso !!!", 0, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                VerificaFretes()
            End If
        Else
            frmModalGlobal = New MetroMessageBox("Não marcou nenhum REGISTRO para prosseguir.", "Para fazer uma conversão é necessário selecionar pelo menos UM Registro", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Finds a row in dgFretes as the user types, once the text reaches the configured minimum
    ''' length (key 61). It builds its own DataView over dtConfigGeral, so the shared dv filter is
    ''' not changed.
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As Object, e As EventArgs) Handles SolarTextBox1.TextChanged
        Try

            Dim _valor As Integer = 0
            Dim dvv As DataView
            Dim filtroo As String
            filtroo = "CHAVE = 61"
            dvv = New DataView(dtConfigGeral)
            dvv.RowFilter = filtroo
            If dvv.Count > 0 Then
                _valor = dvv.Item(0).Row.Item("Dados").ToString
            End If
            If SolarTextBox1.Text.Trim.Length >= _valor Then

                '- Antes de começar uma pesquisa não podemos deixar nada selecionado para não gerar um bug no sistema
                dgFretes.ClearSelection()

                PFormataGridView()

                For Each r As DataGridViewRow In dgFretes.Rows
                    If r.Cells(0).Value IsNot Nothing Then
                        Dim recebeNumero As Boolean = False

                        ' Text that isNumero reads as greater than zero is matched as a prefix,
                        ' and other text anywhere in the cell. "12" matches "1234" but not "3124",
                        ' while "AB" matches "CAB". "0" counts as text.
                        Dim rvf As Double = ExtencaoSolar.isNumero(SolarTextBox1.Text.Trim)
                        If rvf > 0 Then
                            recebeNumero = True
                        End If

                        If Not recebeNumero Then
                            If r.Cells.Item(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                                r.Selected = True
                                ' Only the first match is selected, scrolled into view and painted
                                ' orange, and then the loop ends.
                                dgFretes.FirstDisplayedScrollingRowIndex = r.Index
                                r.Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                                r.Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                                Exit For
                            End If
                        Else
                            If r.Cells.Item(campoFiltroRetorno1).Value.ToString.ToUpper.StartsWith(SolarTextBox1.Text.Trim.ToUpper) Then
                                r.Selected = True
                                dgFretes.FirstDisplayedScrollingRowIndex = r.Index
                                r.Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                                r.Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                                Exit For
                            End If
                        End If


                    End If
                Next
            End If
        Catch ex As ObterOperacoesInternasExceptions
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the whole entry. It needs Permis04, a confirmation with a letter combination, and
    ''' then an approved release request. ExcluirRegistro runs only after all three.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click

        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Contador is declared above the label, so the count survives each GoTo retry. Four failed
        ' combinations ask again, and the fifth ends with retorno False.
        Dim Contador As Integer = 0
PedirLiberacaoEsqueciSenha:
        'Antes de tudo tem que pedir a senha para poder excluir
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Lançamento ?", 5, 1, "", "", False, True, "")
        frmModalGlobal.ShowDialog()

        Select Case frmModalGlobal.DialogResult
            Case Windows.Forms.DialogResult.Yes

            Case Windows.Forms.DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select

        btnExcluir.Tag = "sim"

        ' The dialog reports a wrong letter combination by setting its Text to "FDP".
        If frmModalGlobal.Text = "FDP" Then
            frmModalGlobal = New MetroMessageBox("Ops!!.", "Aparentemente você não acertou as combinações de letras e terá de refazer o procedimento.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Contador += 1
            If Contador = 5 Then
                frmModalGlobal = New MetroMessageBox("Erro ESPERADO.", "Você ultrapassou o LIMITE de tentativas.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                retorno = False
                Exit Sub
            Else
                GoTo PedirLiberacaoEsqueciSenha
            End If
        End If

        btnExcluir.Tag = "sim"

        If btnExcluir.Tag Is "sim" Then

            'Antes de Excluir uma Nf e suas saidas de produto temos que verificar se ela está bloqueada para fazer as restrivoes do bloqueio !!! 

            frmModalGlobal = New MetroMessageBox("Temos um problema.", "Para Excluir / Deletar um documento é necessário liberação por senha" & vbNewLine & "Deseja Abrir pedido de Liberação ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes
                    ' frmBloqueio receives the connection, user, permissions and a reason text
                    ' naming the document, supplier and issue date. Only LIBERADO = True lets the
                    ' deletion go on.
                    Dim liberaOperacao As New frmBloqueio
                    frmBloqueio.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                    liberaOperacao.dtConfigGeral = dtConfigGeral
                    liberaOperacao._pathApp = _pathApp
                    liberaOperacao.executavelUninfe = executavelUninfe
                    liberaOperacao.permissaoUsuario = permissaoUsuario
                    liberaOperacao.usuario = usuario
                    liberaOperacao.DadosEmpresaLogada = DadosEmpresaLogada
                    liberaOperacao.LinhaConexao = LinhaConexao
                    liberaOperacao.ShowInTaskbar = True
                    liberaOperacao.MotivoBloqueio = "SOLICITO LIBERAÇÃO PARA Excluir A ENTRADA : " & vbNewLine & txtDoc.Text.Trim & vbNewLine & "Do Fornecedor : " & txtCClifor.Text.Trim & vbNewLine & "Documento : " & txtDoc.Text.Trim & " Emitida em : " & FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                    liberaOperacao._Doc = txtDoc.Text.Trim
                    liberaOperacao.ShowDialog()

                    If liberaOperacao.LIBERADO = True Then
                        liberaOperacao.Dispose()
                        GC.Collect()
                    Else
                        liberaOperacao.Dispose()
                        GC.Collect()
                        frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Em algum momento desta operação você deve ter sido alertado de algum bloqueio. " & vbNewLine & "Você deve resolver o problema para que este processo seja liberado.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If

                Case Windows.Forms.DialogResult.No
                    frmModalGlobal = New MetroMessageBox("Não será possível prosseguir.", "Existem restrições que estão impedindo sua operação de venda de ser concluída", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Exit Sub
            End Select

            ' ExcluirRegistro reports through retorno, and the controls are reset only when the
            ' deletion succeeded.
            ExcluirRegistro(True)

            If retorno = True Then LimparControles(True, 0)

        End If

    End Sub

    ''' <summary>
    ''' When the pointer leaves a deletarFrete cell, that cell's image is set back to the black
    ''' trash icon.
    ''' </summary>
    Private Sub dgFretes_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgFretes.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgFretes.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = dgFretes.Columns("deletarFrete").Index Then
                dgFretes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub


End Class
