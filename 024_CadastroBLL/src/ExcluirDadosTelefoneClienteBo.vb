' Deletes client phone data, selected by client code, number and id, through a DAO created for
' each call. A False result or any error becomes ExcluirDadosTelefoneClienteExceptions.
Imports Cadastro.DAL
Public Class ExcluirDadosTelefoneClienteBo
    Dim _ExcluirDadosTelefone As ExcluirDadosTelefoneClienteDao

    ''' <summary>
    ''' All three parameters are optional and passed to the DAO as received, defaults included; how
    ''' they filter is decided there.
    ''' </summary>
    Function ExcluirDadosTelefoneCliente(Optional ByVal CCLifor As Integer = 0, _
                                         Optional ByVal Fone As String = "", _
                                         Optional ByVal id As Integer = 0) As Boolean

        Try
            _ExcluirDadosTelefone = New ExcluirDadosTelefoneClienteDao

            Dim retorno As Boolean = _ExcluirDadosTelefone.ExcluirDadosTelefoneCliente(CCLifor, Fone, id)
            ' The exception thrown here is caught by the Catch below and thrown again with its
            ' message.
            If retorno = False Then
                Throw New ExcluirDadosTelefoneClienteExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirDadosTelefoneClienteExceptions(ex.Message)
        Finally
            _ExcluirDadosTelefone = Nothing
            GC.Collect()
        End Try
    End Function
End Class
