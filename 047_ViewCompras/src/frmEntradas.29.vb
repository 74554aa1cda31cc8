' Edits the key and guide numbers of an existing purchase entry, steers focus while a new entry is
' typed, and stops duplicate documents. btnAttChave_Click builds an Entrada from idEntrada, the
' guide list, the 44-character key and both dates, then passes it to AlterarDetalhesEntradaBo and
' writes a log line on success. Enter and Leave handlers send the user back to cboTipo or dtEmis
' while those are blank or invalid. In save mode, txtCClifor_Leave looks for an entry with the
' same number, series, supplier and model and clears the form when one is found.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports System.Data.OleDb
Imports NFe.Classes
Imports VIew.Cadastros
Imports Compras.BLL
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.BLL
Imports Key.Entidades
Imports Vendas.BLL
Imports Key.LOG
Imports System.Data.SqlClient
Imports Wait.BLL
Imports Solar.Util.Fiscal.Util
Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

    Private Class WorkerParameters
        Public Property InputDirectory As String
        Public Property OutputFile As String
    End Class

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to its Click, Leave and KeyPress
    ''' events.
    ''' </summary>
    Public WithEvents txtChaveEditar As Solar.Core.SolarTextBox_

    Private Sub btnAttChave_Click(sender As Object, e As EventArgs) Handles btnAttChave.Click
        ' The update runs only with a full 44-character key, or with guide numbers listed while
        ' btnPesquisar.Tag holds "sim"; in any other case the click does nothing.
        If txtChaveEditar.Text.Trim.Length = 44 OrElse (txtGuiaGNRE.Items.Count > 0 AndAlso btnPesquisar.Tag Is "sim") Then

            frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                        "Deseja REALMENTE Prosseguir com a Atualização ?",
                                                        MetroMessageBoxIcon.Exclamacao,
                                                   0, "", "", False, False, "")

            frmModalGlobal.ShowDialog()
            ' Yes and OK both go on to the update. Only No returns, so any other dialog result
            ' also continues.
            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.Yes

                Case Windows.Forms.DialogResult.OK

                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub

            End Select
            ' A fresh Entrada holds only the ID here, so the business object receives just the
            ' fields assigned below.
            _Entrada = New Entrada
            _Entrada.ID = idEntrada

            If txtGuiaGNRE.Items.Count > 0 Then

                ' Joins the non-blank guide numbers with "|". For example, items "123", "" and
                ' "456" give "123|456|", and the trailing pipe is then cut, leaving "123|456".
                For Each fase As String In txtGuiaGNRE.Items
                    If fase.Trim <> "" Then
                        _Entrada.NUM_DA += fase & "|"
                    End If
                Next

                If ExtencaoSolar.Right(_Entrada.NUM_DA.Trim, 1) = "|" Then

                    _Entrada.NUM_DA = ExtencaoSolar.Left(_Entrada.NUM_DA, (_Entrada.NUM_DA.Trim.Length - 1))

                End If
            End If

            ' The key is copied only when it is exactly 44 characters, so an update made for
            ' guides alone leaves CHVNFE at its default.
            If txtChaveEditar.Text.Trim.Length = 44 Then
                _Entrada.CHVNFE = txtChaveEditar.Text.Trim()
            End If

            ' Both dates are sent as short-date strings in the current culture.
            _Entrada.DEmis = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            _Entrada.DMov = FormatDateTime(dtMov.Value, DateFormat.ShortDate)

            _AlterarDetalhesEntrada = New AlterarDetalhesEntradaBo
            _AlterarDetalhesEntrada._Entrada = _Entrada


            ' The result alone decides whether the success message and the log entry follow; on
            ' False nothing is shown.
            Dim Retorno As Boolean = _AlterarDetalhesEntrada.AlterarDetalhesEntrada()

            _AlterarDetalhesEntrada = Nothing

            If Retorno Then
                Me.frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.",
                                                       "Já efetuamos a alteração solicitada.",
                                                       MetroMessageBoxIcon.Positivo, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

                _log = New KeyLog
                ' The header holds user code, user name and the processed current date. The detail
                ' holds the document, the user, the Windows user name and a full timestamp,
                ' separated by pipes, and both go to the LOG folder under _pathApp.
                Dim bufferCab As String = CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                Dim bufferDet As String = "Alterou Entrada pelo Documento : " & txtDocAnexo.Text.Trim & "|" & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(Me._pathApp & "\LOG\", bufferDet, bufferCab)
                _log = Nothing

            End If


            Return

        End If
    End Sub

    Private Sub txtChaveEditar_Leave(sender As Object, e As EventArgs) Handles txtChaveEditar.Leave

        ' A partial key is cleared on Leave rather than kept.
        If txtChaveEditar.Text.Trim.Length < 44 Then
            txtChaveEditar.Text = ""
        End If

        ' Only the first document type has its key checked by ValidaChavenfe; other types keep any
        ' 44-character value.
        If cboTipo.SelectedIndex = 0 Then
            If Not ValidaChavenfe(txtChaveEditar.Text.Trim) Then
                txtChaveEditar.Text = ""
            End If
        End If


        ' sChaveNfe changes only for a full key, so a cleared box leaves the earlier value in
        ' place.
        If txtChaveEditar.Text.Trim.Length = 44 Then
            sChaveNfe = txtChaveEditar.Text.Trim
        End If
    End Sub

    Private Sub txtChaveEditar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtChaveEditar.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Enter, space and digits pass; every other character is swallowed by setting Handled.
        Select Case KeyAscii
            Case 13

            Case 32

            Case Else
                If InStr("1234567890", Chr(KeyAscii)) = 0 Then
                    e.Handled = True
                End If
        End Select

        ' Enter submits the update directly, passing Nothing for both arguments, which the handler
        ' does not read.
        If KeyAscii = 13 Then
            btnAttChave_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub txtCProd_Enter(sender As Object, e As EventArgs) Handles txtCProd.Enter
        ' Product entry first needs a document type and then a valid emission date, in that order.
        If cboTipo.Text = "" Then
            cboTipo.Focus()
            Return
        Else
            Try
                If IsDate(dtEmis.Text) = False Then
                    dtEmis.Focus()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub cboCOi_Enter(sender As Object, e As EventArgs) Handles cboCOi.Enter

        Try
            If cboTipo.Text.Trim = "" Then
                cboTipo.Focus()
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dtEmis_KeyDown(sender As Object, e As KeyEventArgs) Handles dtEmis.KeyDown
        ' Enter moves to the supplier while it is blank, otherwise straight to the product code.
        If e.KeyCode = Keys.Enter Then
            If txtCClifor.Text.Trim = "" Then
                txtCClifor.Focus()
                Exit Sub
            Else
                txtCProd.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub dtEmis_Leave(sender As Object, e As EventArgs) Handles dtEmis.Leave
        ' Unparseable text resets the picker to today in dd/MM/yyyy.
        If IsDate(dtEmis.Text) = False Then
            dtEmis.CustomFormat = "dd/MM/yyyy"
            dtEmis.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        End If
    End Sub

    Private Sub txtCClifor_Enter(sender As Object, e As EventArgs) Handles txtCClifor.Enter
        Try
            If IsDate(dtEmis.Text) = False Then
                dtEmis.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCCLiforNF_TextChanged(sender As Object, e As EventArgs) Handles txtCCLiforNF.TextChanged

    End Sub

    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged

    End Sub

    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged

    End Sub

    Private Sub txtCCliforAnexo_TextChanged(sender As Object, e As EventArgs) Handles txtCCliforAnexo.TextChanged

    End Sub

    Private Sub txtCHaveNF_TextChanged(sender As Object, e As EventArgs) Handles txtCHaveNF.TextChanged

    End Sub

    Private Sub TabDados_Click(sender As Object, e As EventArgs) Handles TabDados.Click

    End Sub

    Private Sub txtCCLiforNF_Click(sender As Object, e As EventArgs) Handles txtCCLiforNF.Click
        ' Runs the supplier's Enter logic, moves dtInicio back 12 months, and only then calls
        ' Button6_Click.
        Dim key As New KeyEventArgs(Keys.Enter)
        txtCCLiforNF_KeyDown(Nothing, key)
        dtInicio.Value = DateAdd("m", -12, Date.Now)
        Button6_Click(Nothing, Nothing)
    End Sub

    Private Sub chkFinanceiro_CheckedChanged(sender As Object, e As EventArgs) Handles chkFinanceiro.CheckedChanged

    End Sub

    Private Sub lblContaGerencial_Click(sender As Object, e As EventArgs) Handles lblContaGerencial.Click

    End Sub

    Private Sub txtCClifor_Leave(sender As Object, e As EventArgs) Handles txtCClifor.Leave

        ' Duplicates are checked only while the button reads "&Salvar" and both supplier and
        ' document number are filled.
        If btnNovo.Text = "&Salvar" Then
            If txtCClifor.Text.Trim <> "" AndAlso txtDoc.Text.Trim <> "" Then
                Dim sModDoc As String
                Try
                    ' The model is the first two characters of cboTipo. For example, "1 - ..."
                    ' yields "1 ", CInt turns it into 1, and ZeroFill makes it "01". Non-numeric
                    ' prefixes fall back to the raw text and skip zero-filling.
                    sModDoc = CInt(ExtencaoSolar.Left(cboTipo.Text, 2))
                Catch ex As Exception
                    sModDoc = ExtencaoSolar.Left(cboTipo.Text, 2)
                End Try
                sModDoc = sModDoc.ToString.Trim
                If IsNumeric(sModDoc) = True Then
                    sModDoc = ZeroFill(sModDoc.ToString, 2)
                End If

                ' The supplier code is the numeric value of the first five characters; for
                ' example, "00123-X" gives 123.
                CarregarEntradas(0, True, txtDoc.Text.Trim, txtSerie.Text.Trim, CInt(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))), True, sModDoc)

                ' Any returned row counts as a duplicate. The form is cleared, and dtEntradas is
                ' replaced by an empty table so later checks see no rows.
                If dtEntradas.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Documento já Lançado",
                                                     "Já existe uma nota fiscal lançada no sistema com este mesmo número e série para o fornecedor selecionado." & vbNewLine &
                                                     "Não iremos prosseguir.",
                                                     MetroMessageBoxIcon.Advertencia, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog()
                    btnLimpar_Click(Nothing, Nothing)
                    dtEntradas = Nothing
                    dtEntradas = New DataTable
                    Return
                Else
                End If
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        Exit Sub

    End Sub

    Private Sub lblContaGerencial_DoubleClick(sender As Object, e As EventArgs) Handles lblContaGerencial.DoubleClick
        ' The search form is expected to leave the chosen account in the first row of dtContas. If
        ' no row exists, the exception is swallowed and the label stays unchanged.
        ChamaFormPesquisaContas()

        Try
            Dim cClifor As String
            cClifor = dtContas.Rows(0).Item("NConta").ToString

            If cClifor <> "" Then
                Me.lblContaGerencial.Text = dtCOI.Rows(0).Item("CContaD1").ToString.Trim & "-" & dtContas.Rows(0).Item("NConta").ToString
                ' Writes the chosen account code into CContaD1 of the first COI row.
                dtCOI.Rows(0).Item("CContaD1") = dtContas.Rows(0).Item("CConta").ToString
            End If

        Catch ex As Exception
        End Try


    End Sub

End Class
