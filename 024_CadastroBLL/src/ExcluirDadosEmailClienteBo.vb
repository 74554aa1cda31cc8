' Deletes client e-mail data, selected by client code, address and id, through a DAO created for
' each call. A False result or any error becomes ExcluirDadosEmailClienteExceptions.
Imports Cadastro.DAL
Public Class ExcluirDadosEmailClienteBo
    Dim _ExcluirDadosEmail As ExcluirDadosEmailClienteDao

    ''' <summary>
    ''' Every argument is optional. Defaults are forwarded unchanged, so the DAO alone decides which
    ''' values select rows.
    ''' </summary>
    Function ExcluirDadosEmailCliente(Optional ByVal CCLifor As Integer = 0, _
                                      Optional ByVal Email As String = "", _
                                      Optional ByVal id As Integer = 0) As Boolean

        Try
            _ExcluirDadosEmail = New ExcluirDadosEmailClienteDao

            Dim retorno As Boolean = _ExcluirDadosEmail.ExcluirDadosEmailCliente(CCLifor, Email, id)
            ' False from the DAO is thrown here and rewrapped by the Catch.
            If retorno = False Then
                Throw New ExcluirDadosEmailClienteExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirDadosEmailClienteExceptions(ex.Message)
        Finally
            _ExcluirDadosEmail = Nothing
            GC.Collect()
        End Try
    End Function
End Class
