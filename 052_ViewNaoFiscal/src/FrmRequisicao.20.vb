' Runs the form's quick person registration. It first reads the user's permissions for the
' CLIENTES module and requires the Permis02 column to be true. The user then confirms and types a
' name. A similarity search fills the form-level dtPessoa, and each match found needs another
' confirmation. CadastrarPessoa then registers the person, and the form-level retornoC decides
' whether a success notice appears. Messages all go through the shared frmModalGlobal dialog
' field. The three enums give fixed integer values to filter and search options.
Imports System.Data.SqlClient
Imports Vendas.BLL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports CadNotasFiscaisTerceiros.BLL
Imports Financeiro.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports View.Fiscal
Imports CrystalDecisions.CrystalReports.Engine
Imports Loguin.BLL.Objetos
Imports Key.BLL
Imports Key.LOG
Imports ChamaBoleto.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports EmailUnidanfe.BLL
Imports Solar.Form.Base
Imports Key.EmpresaBLL
Imports RPT.Vendas.Generic
Imports View.NaoFiscal.CadastroClientes
Imports Wait.BLL

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form


#Region "Propriedades"
    ''' <summary>
    ''' Explicit values fix the integer each option stands for, so stored or passed numbers keep
    ''' their meaning if members are reordered.
    ''' </summary>
    Enum Canceladas
        Sim = 0
        Nao = 1
        Todos = 2
    End Enum
    Enum TipoPessoa
        Cliente = 0
        Fornecedor = 1
        Funcionario = 2
        Todos = 3
    End Enum
    ''' <summary>
    ''' Each member names a field a search can target: name, code, document, origin, value or
    ''' status.
    ''' </summary>
    Enum oQueBuscar
        NCLifor = 0
        CCLifor = 1
        Doc = 2
        Origem = 3
        Valor = 4
        Status = 5
    End Enum

#End Region

#Region "Cadastros rapido"
    Private Sub btnCadastroRapido_Click(sender As Object, e As EventArgs) Handles btnCadastroRapido.Click
        Dim dt As New DataTable
        Try
            Try
                ' A new permission object is created per click and released in the Finally block,
                ' whether the query succeeds or fails.
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                dt = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)
            Catch lEx As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBox.MsgBoxBtns.Alerta)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.MsgBoxBtns.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        ' Only the first row's Permis02 flag decides access. A false value stops the flow with a
        ' warning before any confirmation is asked.
        If CBool(dt.Rows(0)("Permis02")) = False Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBox.MsgBoxBtns.Alerta)
            frmModalGlobal.ShowDialog()
        Else
            dt = Nothing
            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Fazer este Cadastro Rápido ?", MetroMessageBox.MsgBoxBtns.YesNo)
            frmModalGlobal.ShowDialog()

            ' Only an explicit No aborts. Any other result, such as Yes or closing the dialog,
            ' falls through to the name prompt.
            Select Case frmModalGlobal.DialogResult()
                Case Windows.Forms.DialogResult.No
                    Me.Select()
                    Exit Sub
                Case Else

            End Select

            'Controle de TentativaserroTentativas. 
            Try
                ' Blank entries are counted. After five blanks cTentativa is 5, which is not above
                ' 5, so a sixth prompt appears. A sixth blank makes it 6 and leaves the handler
                ' without registering.
                Dim cTentativa As Integer = 0
                Dim cDoc As String
                Do
                    cDoc = ""
                    Dim box As Form = New MetroImputBox("Informe o nome da Pessoa  ", " para novo Cadastro.")
                    box.ShowDialog()
                    ' The input box's Text holds what the user typed, trimmed so a name of only
                    ' spaces counts as blank.
                    If box.Text.Trim <> "" Then cDoc = box.Text.Trim
                    If cDoc.Trim <> "" Then
                        Exit Do
                    Else
                        cTentativa += 1
                        If cTentativa > 5 Then
                            Exit Sub
                        End If
                    End If
                Loop
                ' The name goes in the second argument, and any match replaces the contents of
                ' dtPessoa. Only the first matching row is shown to the user.
                DadosPessoaRapido(0, cDoc, "")
                If dtPessoa.Rows.Count > 0 Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbNewLine & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbNewLine &
                                                                " Deseja mesmo continuar.?", MetroMessageBox.MsgBoxBtns.YesNo)
                    frmModalGlobal.ShowDialog()

                    Select Case frmModalGlobal.DialogResult()
                        Case Windows.Forms.DialogResult.No
                            Exit Sub
                        Case Else

                    End Select

                    'Segundo Cam buscar, tem que ser diferente do primeiro. 
                    DadosPessoaRapido(0, "", cDoc)

                    If dtPessoa.Rows.Count > 0 Then

                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Encontramos um cadastro que se parece com o que está prestes a incluir com os seguintes dados..: " & vbNewLine & ZeroFill(dtPessoa.Rows(0)("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim & " " & dtPessoa.Rows(0)("Fant").ToString.Trim & vbNewLine &
                                                                    " Deseja mesmo continuar.?", MetroMessageBox.MsgBoxBtns.YesNo)
                        frmModalGlobal.ShowDialog()

                        Select Case frmModalGlobal.DialogResult()
                            Case Windows.Forms.DialogResult.No
                                Exit Sub
                            Case Else

                        End Select
                    Else

                    End If
                Else

                End If
                ' Registration happens with the name typed, whether or not matches were found. The
                ' user is only told to continue when retornoC comes back True.
                CadastrarPessoa(cDoc)
                If retornoC = True Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Já efetuamos o cadastro rápido." & vbNewLine & "Agora é hora de você prosseguir com seu lançamento." & vbNewLine & "Digite o nome da pessoa que você acabou de cadastrar e prossiga  !!!", MetroMessageBox.MsgBoxBtns.Ok)
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, MetroMessageBox.MsgBoxBtns.Erro)
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub
#End Region

End Class
