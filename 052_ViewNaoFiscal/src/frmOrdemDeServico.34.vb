' Drives three actions of the service-order form: repeating a loaded order as a new document,
' quickly registering a person, and rebuilding the service–technician relation when the product
' grid's sort mode changes. Repeating relies on shared form state: the permission table, the
' document box, the New button's tag and caption, the repetindo flag and the technician form held
' in oFrmTecnicoOS. Quick registration checks module permission, asks for confirmation, reads a
' name, searches dtPessoa for look-alikes through DadosPessoaRapido and only then calls
' CadastrarPessoa, whose outcome arrives in retornoC. Every dialog goes through frmModalGlobal,
' and its DialogResult is read right after ShowDialog.
Imports Key.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a product code with its balance, withdrawn and to-write-off quantities, a document and
    ''' a completion flag; it has no logic of its own.
    ''' </summary>
    Public Class ProdEs
        Public Property CProd() As Integer
        Public Property Saldo() As Double
        Public Property Retirado() As Double
        Public Property id() As Integer
        Public Property completo() As Boolean
        Public Property Doc() As String
        Public Property Baixar() As Double
    End Class



    Enum TipoPessoa
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum
    ''' <summary>
    ''' Each member has an explicit number, so reordering members does not change what a stored or
    ''' passed integer means.
    ''' </summary>
    Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
        CCOi = 6
        CVEND = 7
        NCOI = 8
        OBS = 9
        Veiculo = 10
    End Enum

    Enum TipoParametro
        Documento = 0
        NomeCliente = 1
        Valor = 2
        Obs = 3
        NVeic = 4
    End Enum

    Enum Canceladas '0,1,2
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum

    ''' <summary>
    ''' Copies the loaded order into a new one. It blocks users without Permis02, requires a loaded
    ''' document, switches the form into save mode under a new code, and strips technician links
    ''' from service rows so they can be reassigned.
    ''' </summary>
    Private Sub btnRepetir_Click(sender As Object, e As EventArgs) Handles btnRepetir.Click
        ' Permission comes from the Permis02 column of the first row; False stops the action
        ' before anything changes.
        If CBool(permissaoUsuario.Rows(0)("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                 "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                 MetroMessageBox.Imagens.Atencao)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' An empty document box means no order is loaded, so there is nothing to copy.
        If txtDoc.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Não há o que repetir.",
                                                 "Você precisa pesquisar um documento EXISTENTE para repeti-lo !!!",
                                                 MetroMessageBox.Imagens.Atencao)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' The box is cleared before NovoCodigoDoc, and the rows below take their Documento from
        ' whatever the box holds afterwards.
        txtDoc.Text = ""
        NovoCodigoDoc()
        ' The "sim" tag together with the "&Salvar" caption marks the New button as saving rather
        ' than starting a new record.
        btnNovo.Tag = "sim"
        pnDados.Enabled = True
        tm2.Enabled = True
        btnNovo.Text = "&Salvar"
        btnImprimir.Enabled = False
        Me.TopMost = False
        btnEditar.Enabled = False
        btnNovo.Enabled = True
        btnNovo.Focus()
        repetindo = True
        ' Resets the emission date to today, dropping the time part, since the copy is a new
        ' document.
        dtEmissao.Value = FormatDateTime(Now, DateFormat.ShortDate)

        ' Any exception from here on is swallowed, and the form stays in the save mode already set
        ' above.
        Try
            Dim p As ListaTecnicosEServicosOS

            ' Rows with no CProd, such as the grid's blank new row, are skipped. Only rows whose
            ' Tipo is "S" lose their technician: icon reset, tooltip and tag cleared, ctec set to
            ' 0.
            For n As Integer = 0 To dgvProdutos.RowCount - 1
                If dgvProdutos.Rows(n).Cells("CProd").Value IsNot Nothing Then
                    If dgvProdutos.Rows(n).Cells("Tipo").Value.ToString.Trim = "S" Then
                        dgvProdutos.Rows(n).Cells("imTec").Value = My.Resources.tecnico16preto
                        dgvProdutos.Rows(n).Cells("imTec").ToolTipText = ""
                        dgvProdutos.Rows(n).Cells("imTec").Tag = ""
                        dgvProdutos.Rows(n).Cells("ctec").Value = 0
                        dgvProdutos.Rows(n).Cells("Documento").Value = txtDoc.Text.Trim
                    End If
                End If
            Next

            p = New ListaTecnicosEServicosOS

            ' When the technician form holds data, its list is cleared and the form is disposed,
            ' so assignments from the old order do not carry over.
            If oFrmTecnicoOS.temDados = True Then
                p = New ListaTecnicosEServicosOS
                oFrmTecnicoOS = New frmTecnicosOS
                oFrmTecnicoOS.ListaTecniCoseServicos.Clear()
                oFrmTecnicoOS.Dispose()
            End If
            ' Rebuilds the service–technician relation for the new document code, then runs the
            ' product grid check.
            ServicoTecnicoRelacaoPraAddaoForm(txtDoc.Text.Trim, 0, False)
            VerificaDadosDataGridProdutosVenda()

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Quick person registration. It requires Permis02 on the CLIENTES module and a confirmation,
    ''' asks for a name, and warns about similar existing records before calling CadastrarPessoa.
    ''' </summary>
    Private Sub btnCadastroRapido_Click(sender As Object, e As EventArgs) Handles btnCadastroRapido.Click
        Dim dt As New DataTable
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
            dt = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta",
                                                 "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                 MetroMessageBox.Imagens.Atencao)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Imagens.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally releases the permission object whether or not the lookup failed.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        If CBool(dt.Rows(0)("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.",
                                                 "Usuário sem níveis de permissões para completar a autenticação !!!",
                                                 MetroMessageBox.Imagens.Atencao)
            frmModalGlobal.ShowDialog()
            Exit Sub
        Else

        End If
        dt = Nothing
        GC.Collect()

        frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                  "Deseja REALMENTE Fazer este Cadastro Rápido ?",
                                                  MetroMessageBox.Imagens.Pergunta)
        frmModalGlobal.ShowDialog()
        Dim result = frmModalGlobal.DialogResult
        ' Answering No only returns focus to the form.
        If result = DialogResult.No Then
            Me.Select()
            Exit Sub
        Else

        End If
        ' Vezes counts blank answers. The prompt at label 1000 repeats until a name is typed; the
        ' sixth blank makes Vezes 6, which is above 5, so the method exits after at most six
        ' prompts.
        Dim Vezes As Integer = 0
        Try
1000:
            Dim X As String = ""
            Dim InpND As Form = New MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.", "", "")
            InpND.ShowDialog()
            ' The typed value is read back from the input box's Text property.
            If InpND.Text.Trim <> "" Then
                X = InpND.Text.Trim
            End If
            If X.Trim = "" Then
                Vezes = Vezes + 1
                If Vezes > 5 Then
                    Exit Sub
                End If
                GoTo 1000
            End If

            ' First search passes the name as the second argument. The first match is shown with
            ' its code zero-filled to five digits, so 42 displays as 00042.
            DadosPessoaRapido(0, X, "")
            If dtPessoa.Rows.Count > 0 Then

                frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                  "Encontramos um cadastro que se parece com o que está prestes a" &
                                                  " incluir com os seguintes dados..: " & vbCrLf & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" &
                                                  dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?",
                                                  MetroMessageBox.Imagens.Pergunta)
                frmModalGlobal.ShowDialog()
                Dim result1 = frmModalGlobal.DialogResult
                If result1 = DialogResult.No Then

                    Exit Sub
                Else

                End If

                ' The second search, with the name as the third argument, runs only when the first
                ' one found a match and the user chose to continue.
                DadosPessoaRapido(0, "", X)
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                     "Encontramos um cadastro que se parece com o que está prestes a" &
                                                     " incluir com os seguintes dados..: " & vbCrLf & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" &
                                                     dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbCrLf & " Deseja mesmo continuar.?",
                                                     MetroMessageBox.Imagens.Pergunta)
                    frmModalGlobal.ShowDialog()
                    Dim result2 = frmModalGlobal.DialogResult
                    If result2 = DialogResult.No Then
                        Exit Sub
                    Else

                    End If
                Else

                End If
            Else

            End If
            ' CadastrarPessoa reports success through retornoC. The new person is not selected on
            ' the form, so the message tells the user to type the name again.
            CadastrarPessoa(X)
            If retornoC = True Then
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.",
                                                    "Já efetuamos o cadastro rápido." & vbCrLf &
                                                    "Agora é hora de você prosseguir com seu lançamento." & vbCrLf &
                                                    "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!",
                                                    MetroMessageBox.Imagens.Informacao)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.Imagens.Erro)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' Empty handler; clicking a row header does nothing.
    ''' </summary>
    Private Sub dgvProdutos_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvProdutos.RowHeaderMouseClick

    End Sub


    ''' <summary>
    ''' Rebuilds the service–technician relation for the current document whenever a column's sort
    ''' mode changes; any error is ignored.
    ''' </summary>
    Private Sub dgvProdutos_ColumnSortModeChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgvProdutos.ColumnSortModeChanged
        Try
            ServicoTecnicoRelacaoPraAddaoForm(txtDoc.Text.Trim, 0, False)
        Catch ex As Exception

        End Try
    End Sub

End Class
