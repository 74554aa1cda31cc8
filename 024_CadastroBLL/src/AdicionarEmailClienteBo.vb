' Adds an e-mail with its Tipo for client CClifor via AdicionarEmailClienteDao and reports failure
' as IncluirEmailClienteExceptions.
Imports Cadastro.DAL

Public Class AdicionarEmailClienteBo

    Private _novoEmail As AdicionarEmailClienteDao

    Public Function IncluirEmail(CClifor As Integer, Tipo As String, Email As String) As Boolean

        Try
            _novoEmail = New AdicionarEmailClienteDao

            Dim ok = _novoEmail.IncluirEmail(CClifor, Tipo, Email)

            ' False becomes an exception here, so IncluirEmail returns only True.
            If Not ok Then
                Throw New IncluirEmailClienteExceptions()
            End If

            Return ok
        Catch ex As Exception
            Throw New IncluirEmailClienteExceptions(ex.Message)
        Finally
            _novoEmail = Nothing
            GC.Collect()
        End Try

    End Function

End Class
