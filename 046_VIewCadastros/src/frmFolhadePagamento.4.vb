' Saves, deletes and lists payroll entries for the employee loaded in the payroll form, and keeps
' each entry's linked accounts-payable record in step with it. GravaDados blocks closed periods
' and either inserts or updates the entry; when asked, it also prompts for a debit account and
' generates a payable. EcluirLancamento deletes an entry and then its payable through
' ExcluirApagar, which relies on dtApagar having been filled by RelacionaApagar. Every successful
' change writes a line to the key log under _pathApp\LOG. Afterwards the input fields are reset so
' the next entry can be typed.
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao


Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Decides between insert and update from lblID (empty means new). It stops early for closed
    ''' periods or when no debit account is chosen. The result goes into the shared retorno field,
    ''' not a return value.
    ''' </summary>
    Public Sub GravaDados()
        Try

            Dim Fechados As Boolean = False
            Dim oFechaFolha As String = ""
            '[Fecha]
            'verifica no grid
            Try
                ' Scanning starts at row index 1 and keeps the first non-blank "Fecha" value it
                ' meets. Any exception, such as a cell holding Nothing, ends the scan silently and
                ' keeps whatever was found so far.
                For x As Integer = 1 To dgvFolha.RowCount - 1
                    If oFechaFolha.Trim = "" Then
                        oFechaFolha = dgvFolha.Rows(x).Cells("Fecha").Value.ToString.Trim
                    Else
                    End If
                Next
            Catch ex As Exception

            End Try

            'verifica
            If oFechaFolha <> "" Then
                ' A single non-blank "Fecha" among the scanned rows is enough to treat the whole
                ' period as closed.
                Fechados = True
            End If

            If Fechados = True Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos prosseguir.", _
                                                                "O Movimento da Folha deste Funcionário para o período infomado já está fechado, e por isto sua operação não será executada.",
                    Solar.Core.MetroMessageBox.MessageBoxType.Warning,
                    Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                    "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ' Exit Sub inside Try still runs the Finally block, so the fields are cleared and
                ' the list is refreshed even when the save is refused.
                Exit Sub
            End If

            ' Both business objects are created before branching, but only the insert object is
            ' set back to Nothing in Finally.
            _Adicionar_CX_FOLHABO = New AdicionarCX_FolhaBo
            _AlterarCX_FOLHA = New AlterarCX_FolhaBo
            'Para novo
            If lblID.Text.Trim = "" Then
                'Verifica se foi solicitado, que o Sistema Já Gere o Conta a Pagar, caso haja, informe 
                'a conta gerencial para abatimento desta movimentação. 
                If optGerar.Checked = True Then
                    'Verifica a Conta de Debito informada.
                    If Val(txtHP.Text.Trim.Left(5)) = Val(txtHPPagamento.Text) Then
                        ' Cleared first so that an account picked in an earlier save cannot end
                        ' the loop below without a new choice.
                        aContaGerencial = 0
                        If aContaGerencial = 0 Then

                            Dim x As Integer = 0

                            ' Each pass opens the account search, and it counts as success once
                            ' aContaGerencial is positive. After three failed passes x reaches 3,
                            ' the x > 2 test jumps to Interrompe, and no payable is generated.
                            Do
                                ChamaFormPesquisaContas()

                                If Val(aContaGerencial) > 0 Then
                                    Exit Do
                                Else
                                    x = x + 1
                                End If

                                If x > 2 Then GoTo Interrompe
                            Loop Until Val(aContaGerencial) > 0

                            'Gera Contas a pagar.
                            GravaApagar()

                            ' Jumps over the warning block, which can only be reached through the
                            ' GoTo above.
                            GoTo Prosegue
Interrompe:
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos Prosseguir.", _
                                                                           "Vimos que você não está informando uma conta Gerencial de Débito para Gerar o Contas a Pagar para este lançamento e por este motivo iremos interromper o processo até que informe uma conta válida neste campo.",
                                                                           Solar.Core.MetroMessageBox.MessageBoxType.Warning,
                                                                           Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                                                                           "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            retorno = False
                            Exit Sub
Prosegue:
                        End If
                    End If
                End If

                ' The HP code is the numeric value of the first five characters of txtHP, and the
                ' dates are cut to the short-date part. The amount goes into the debit argument
                ' when Natu is "D" and into the credit argument when it is "C", with 0 in the
                ' other. For example, Natu "C" with value 150 gives debit 0, credit 150 and total
                ' 150, and any other Natu gives 0 in both.
                retorno = _Adicionar_CX_FOLHABO.AdicionarCX_Folha(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), Val(txtHP.Text.Trim.Left(5)), dtHP.Rows(0).Item("Natu").ToString.Trim, txtObsDiversas.Text.Trim,
                                                                  CDate(FormatDateTime(dtMov.Value, DateFormat.ShortDate)),
                                                                  CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)),
                                                                  CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate)), "", False, aOrigemAp,
                                                                  If(dtHP.Rows(0).Item("Natu").ToString.Trim = "D", txtValor.Text.Trim.isNumero, 0),
                                                                  If(dtHP.Rows(0).Item("Natu").ToString.Trim = "C", txtValor.Text.Trim.isNumero, 0),
                                                                  txtValor.Text.Trim.isNumero)

                If retorno = True Then
                    'Gera LOG
                    _log = New KeyLog
                    Dim PathDestino As String = ""
                    Dim DadosAdicionais As String = ""

                    ' The log file name is user code, user name and today's short date, joined by
                    ' dashes and passed through PreparaStringNFe.
                    PathDestino = usuario.CUsuario & "-" & usuario.NUsuario & "-" & CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.PreparaStringNFe(True, True)

                    ' Pipe-separated log line: action text, then the application user, then the
                    ' Windows user name, then the full timestamp.
                    DadosAdicionais = "Incluiu Lançamento Em Folha de Pagamento paga o Funcionário : " & txtCClifor.Text.Trim & ", no valor R$ : " & txtValor.Text.Trim &
                     " - " & txtHP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", DadosAdicionais, PathDestino)
                    _log = Nothing

                End If
            Else 'Para Update 
                ' For updates, the closed flag comes from the loaded record (dtMonta row 0), not
                ' from the grid.
                oFechaFolha = dtMonta.Rows(0).Item("Fecha").ToString.Trim
                If oFechaFolha <> "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos Prosseguir.",
                                                                    "Este Registro está em um movimento Tido como Fechado, e lançamentos Fechados não são passivos de manipulação.",
                        Solar.Core.MetroMessageBox.MessageBoxType.Warning,
                        Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                        "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    retorno = False
                    Exit Sub
                End If

                'Apaga o Contas a Apagar
                If dtApagar.Rows.Count > 0 Then
                    ' Any payable already linked to this entry is deleted before one is generated
                    ' again, so an edit replaces the payable instead of adding a second one. The
                    ' deletion happens even if the account prompt below is later abandoned.
                    If Val(dtApagar.Rows(0).Item("ID").ToString.Trim) > 0 Then
                        ExcluirApagar(Val(dtApagar.Rows(0).Item("ID").ToString.Trim))
                    End If
                End If

                'Verifica se foi solicitado, que o Sistema Já Gere o Conta a Pagar, caso haja, informe 
                'a conta gerencial para abatimento desta movimentação. 
                If optGerar.Checked = True Then
                    'Verifica a Conta de Debito informada.
                    If Val(txtHP.Text.Trim.Left(5)) = Val(txtHPPagamento.Text) Then
                        aContaGerencial = 0
                        If aContaGerencial = 0 Then

                            Dim x As Integer = 0

                            Do
                                ChamaFormPesquisaContas()

                                If Val(aContaGerencial) > 0 Then
                                    Exit Do
                                Else
                                    x = x + 1
                                End If

                                ' The update path allows more attempts: the jump happens when x
                                ' reaches 6, so six failed searches end it.
                                If x > 5 Then GoTo Interrompe1
                            Loop Until Val(aContaGerencial) > 0

                            'Gera Contas a pagar.
                            GravaApagar()

                            GoTo Prosegue1
Interrompe1:
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos Prosseguir.",
                                                                            "Vimos que você não está informando uma conta Gerencial de Débito para Gerar o Contas a Pagar para este lançamento e por este motivo iremos interromper o processo até que informe uma conta válida neste campo.",
                                Solar.Core.MetroMessageBox.MessageBoxType.Warning,
                                Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                                "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            retorno = False
                            Exit Sub
Prosegue1:
                        End If
                    End If
                End If

                ' The update runs only when a positive number can be taken from lblID; otherwise
                ' retorno keeps its earlier value.
                If Val(lblID.Text.Trim.PegaNUmerodeumaString) > 0 Then
                    retorno = _AlterarCX_FOLHA.AlterarCX_Folha(CInt(lblID.Text.Trim.PegaNUmerodeumaString), CInt(dtPessoa.Rows(0).Item("CClifor").ToString), Val(txtHP.Text.Trim.Left(5)), dtHP.Rows(0).Item("Natu").ToString.Trim, txtObsDiversas.Text.Trim,
                                                                  CDate(FormatDateTime(dtMov.Value, DateFormat.ShortDate)),
                                                                  CDate(FormatDateTime(dtInicio.Value, DateFormat.ShortDate)),
                                                                  CDate(FormatDateTime(dtFim.Value, DateFormat.ShortDate)), "", False, aOrigemAp,
                                                                  If(dtHP.Rows(0).Item("Natu").ToString.Trim = "D", txtValor.Text.Trim.isNumero, 0),
                                                                  If(dtHP.Rows(0).Item("Natu").ToString.Trim = "C", txtValor.Text.Trim.isNumero, 0),
                                                                  txtValor.Text.Trim.isNumero)

                    If retorno = True Then
                        'Gera LOG
                        _log = New KeyLog
                        Dim PathDestino As String = ""
                        Dim DadosAdicionais As String = ""

                        PathDestino = usuario.CUsuario & "-" & usuario.NUsuario & "-" & CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.PreparaStringNFe(True, True)

                        DadosAdicionais = "Alterou Lançamento : " & lblID.Text.Trim & ",  Em Folha de Pagamento paga o Funcionário : " & txtCClifor.Text.Trim & ", no valor R$ : " & txtValor.Text.Trim &
                     " - " & txtHP.Text.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                        _log.Log(_pathApp & "\LOG\", DadosAdicionais, PathDestino)
                        _log = Nothing

                    End If
                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                                            Solar.Core.MetroMessageBox.MessageBoxType.Error,
                                                            Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                                                            "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success, refusal and error alike. It empties the entry fields, puts a fresh
            ' empty dtHP and resets the value to "0,00".
            _Adicionar_CX_FOLHABO = Nothing
            lblID.Text = ""
            aOrigemAp = ""
            aContaGerencial = 0
            txtHP.Text = ""

            dtHP = New DataTable
            txtValor.Text = "0,00"
            txtObsDiversas.Text = ""

            Dim oDataHoje As String = ""
            ' The new movement date takes today's day (the first two characters of the short date)
            ' and the month (characters 4–5) and year of dtFim. This assumes a day-first,
            ' two-digit short-date format.
            oDataHoje = CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.Left(2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value)
            dtMov.Value = CDate(FormatDateTime(CDate(oDataHoje), DateFormat.ShortDate))

            ' The list is refreshed and timer tm3 is re-enabled; the delete path below does not
            ' re-enable tm3.
            relacona()
            Me.tm3.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the business object reports the payable deleted. An id of zero or
    ''' less does nothing and returns False, as does an exception thrown before the delete result is
    ''' set.
    ''' </summary>
    Public Function ExcluirApagar(ByVal id As Integer) As Boolean
        ExcluirApagar = False
        Try
            _ExcluirAPagar = New ExcluirAPagarBo

            If id > 0 Then
                _Apagar = New Apagar

                _Apagar.ID = id
                _ExcluirAPagar._APagar = _Apagar
                ' The result is assigned before logging, so a failure while logging still leaves
                ' True as the return value.
                ExcluirApagar = _ExcluirAPagar.ExcluirAPagar
                If ExcluirApagar = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", "Não conseguimos excluir o registro selecionado.",
                                                                    Solar.Core.MetroMessageBox.MessageBoxType.Error,
                                                                    Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                                                                    "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    'Gera LOG
                    _log = New KeyLog
                    Dim PathDestino As String = ""
                    Dim DadosAdicionais As String = ""

                    PathDestino = usuario.CUsuario & "-" & usuario.NUsuario &
                                  "-" & CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.PreparaStringNFe(True, True)

                    ' The log text reads the document number from dtApagar row 0, so the table
                    ' must already hold the payable being deleted.
                    DadosAdicionais = "Excluiu Contas a Pagar pela Operação Documento : " & dtApagar.Rows(0).Item("Doc").ToString.Trim & " - Por meio de Lançamento em Folha de Pagamento. |" &
                    usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", DadosAdicionais, PathDestino)
                    _log = Nothing
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                Solar.Core.MetroMessageBox.MessageBoxType.Error,
                Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirAPagar = Nothing
            ' A full garbage collection is forced after every call, whatever the outcome.
            GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' The payable is removed only after the payroll entry itself is deleted, and only when
    ''' dtApagar holds at least one row. Its id is not checked here because ExcluirApagar ignores
    ''' ids of zero or less.
    ''' </summary>
    Public Sub EcluirLancamento(ByVal id As Integer, ByVal oCCliror As Integer, ByVal onclifor As String)
        Try
            _ExcluirCX_Folha = New ExcluirCX_FOlhaBo
            retorno = _ExcluirCX_Folha.ExcluirCX_FOlha(id)
            If retorno = True Then
                'Gera LOG
                _log = New KeyLog
                Dim PathDestino As String = ""
                Dim DadosAdicionais As String = ""

                PathDestino = usuario.CUsuario & "-" & usuario.NUsuario & "-" & CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.PreparaStringNFe(True, True)

                DadosAdicionais = "Excluiu Lançamento em Folha de Pagamento ID : " & id & "/" & oCCliror & "-" & onclifor & "|" &
                usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", DadosAdicionais, PathDestino)
                _log = Nothing

                'Apaga o Contas a Apagar
                If dtApagar.Rows.Count > 0 Then
                    ExcluirApagar(Val(dtApagar.Rows(0).Item("ID").ToString.Trim))
                End If
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", _
                                                             ex.Message,
                Solar.Core.MetroMessageBox.MessageBoxType.Error,
                Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
                "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the fields the same way as GravaDados, without touching tm3.
            lblID.Text = ""
            aOrigemAp = ""
            aContaGerencial = 0
            txtHP.Text = ""
            dtHP = New DataTable
            txtValor.Text = "0,00"
            txtObsDiversas.Text = ""

            Dim oDataHoje As String = ""
            oDataHoje = CStr(FormatDateTime(Date.Now, DateFormat.ShortDate)).ToString.Left(2) & "/" & Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" & Year(dtFim.Value)
            dtMov.Value = CDate(FormatDateTime(CDate(oDataHoje), DateFormat.ShortDate))

            relacona()
            _ExcluirCX_Folha = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the payables for one supplier/customer code and origin into dtApagar, where
    ''' ExcluirApagar and the delete paths read row 0.
    ''' </summary>
    Public Sub RelacionaApagar(ByVal CCliFor As Integer, ByVal origem As String)
        Try
            dtApagar = Nothing
            ' The table is replaced before the query, so if the query throws, dtApagar stays empty
            ' and later Rows.Count checks skip any payable deletion.
            dtApagar = New DataTable

            _ObterRelacaoContasAPagar = New ObterRelacaoContasAPagarBo
            ' Most filters are passed as blanks, zeros or Nothing. Only the code, the "S" flag,
            ' the origin, "DVenc" and the final True are set.
            dtApagar = _ObterRelacaoContasAPagar.ObterRelacaoContasAPagar(CCliFor, "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", origem, "", "", "", 0, "DVenc", 0, Nothing, 0, "", False, "", "", True, 0, False)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
               Solar.Core.MetroMessageBox.MessageBoxType.Error,
               Solar.Core.MetroMessageBox.MessageBoxButtons.OK,
               "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoContasAPagar = Nothing
        End Try
    End Sub

#End Region

End Class
