' Updates one e-mail entry of a customer through a new AlterarEmailClienteDao on each call,
' returning True or throwing.
Imports Cadastro.DAL

Public Class AlterarEmailClienteBo
    Dim _AlterarEmail As AlterarEmailClienteDao
    ''' <summary>
    ''' Every failure, a False result included, reaches callers as AlterarEmailClienteExceptions.
    ''' </summary>
    Function AlterarEmail(id As Integer, CClifor As Integer, Tipo As String, Email As String) As Boolean
        ' This starting False is never returned: a False from the DAO and any exception both end
        ' in a throw.
        Dim bln As Boolean = False
        Try
            _AlterarEmail = New AlterarEmailClienteDao()
            bln = _AlterarEmail.AlterarEmail(id, CClifor, Tipo, Email)

            If bln = False Then Throw New AlterarEmailClienteExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarEmailClienteExceptions(ex.Message)
        Finally
            _AlterarEmail = Nothing
            GC.Collect()
        End Try
    End Function
End Class
