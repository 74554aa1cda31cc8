' Adds three actions to the people form: deleting the selected person, loading the current user's
' permissions for the clients module, and taking a captured frame into the photo boxes. Deletion
' and the permission lookup each create a business object, hand it the input and show any failure
' in a modal MetroMessageBox instead of rethrowing it. The results go to the shared fields retorno
' and permissaoUsuario, which are reset first so that a failed call returns False or Nothing.
Imports NFe.classes
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports GENERIC.BLL
Imports RPT.Ficha.Pessoa
Imports Key.LOG
Imports Wait.BLL

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

    Public Function ExcluirCliente()
        ' Reset first so that any exception path below returns False.
        retorno = False
        Try
            Dim _idCliFor As Integer = 0
            ' The id is the last five characters of the label. For example, "Cliente 00123" gives
            ' "00123", which becomes 123. Text that is not numeric fails the Integer conversion
            ' and reaches the general error handler.
            _idCliFor = Microsoft.VisualBasic.Right(lblCCLifor.Text.Trim, 5)
            ' Zero means no saved person is selected, so nothing is deleted.
            If Val(_idCliFor) = 0 Then
                Throw New ExcluirClienteExceprions("Você precisa selecionar antes uma pessoa CADASTRADA para prosserguir !!!.")
            End If

            _ExcluirCliente = New ExcluirClienteBo()
            _Pessoa = New Pessoa()

            ' Only the id is filled in before the business object deletes the person.
            _Pessoa.IdClifor = _idCliFor
            _ExcluirCliente._Pessoa = _Pessoa
            retorno = _ExcluirCliente.ExcluirCliente()

            If retorno = False Then
                Throw New ExcluirClienteExceprions("Não conseguimos completar a operação !!!.")

            Else

                _log = New KeyLog

                Dim _placa As String
                ' The log key is the user code, the user name and the short date, passed through
                ' PreparaStringNFe.
                _placa = (usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString().PreparaStringNFe(True, True))


                msgLog = "Excluiu Pessoa " & _idCliFor & "-" & _Pessoa.NCliFor & "|" _
                         & CStr(usuario.CUsuario) & "-" & usuario.NUsuario & "|" _
                         & System.Environment.UserName & "|" _
                         & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                ' A log entry is written only after a successful delete.
                _log.Log(_pathApp + "\LOG\", msgLog, _placa)
                _log = Nothing

                GC.Collect()

            End If

        Catch x As ExcluirClienteExceprions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", x.Message, MetroMessageBox.Tipo.Exclamacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Tipo.Errado, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

        Return retorno
    End Function


    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing

        Try

            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            ' Asks for the "CLIENTES" module with 0 as the third argument. The caller gets Nothing
            ' if the lookup throws.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "CLIENTES", 0)

        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBox.Tipo.Exclamacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Tipo.Errado, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally

            _ObterPermissaoUsuario = Nothing
            GC.Collect()

        End Try

        Return permissaoUsuario

    End Function

    Public Sub AtualizaImagem(ByVal frame As PictureBox)
        Try

            ' The same image goes to both boxes. picFotoX is shown and picFoto is hidden.
            capturaImagem = frame.Image
            picFoto.Image = capturaImagem
            picFotoX.Image = capturaImagem
            picFotoX.Visible = True
            picFoto.Visible = False

        Catch ex As Exception
            ' On failure, only picFoto gets the placeholder image.
            picFoto.Image = My.Resources.semImagem128
        End Try
    End Sub

End Class
