' Inserts a PadraoDRe record from a description, a registration date and a usage flag through
' AdicionarPadraoDReDao. It returns True on success and otherwise throws
' AdicionarPadraoDReExceptions carrying the underlying message.
Imports Cadastro.DAL

Public Class AdicionarPadraoDReBo
    Dim _novoPadrao As AdicionarPadraoDReDao
    Function AdicionarPadraoDRe(ByVal Descricao As String, ByVal DCad As Date, ByVal uso As Boolean) As Boolean
        Try
            _novoPadrao = New AdicionarPadraoDReDao
            Dim _retorno As Boolean = _novoPadrao.AdicionarPadraoDRe(Descricao, DCad, uso)
            If _retorno = False Then Throw New AdicionarPadraoDReExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarPadraoDReExceptions(ex.Message)
        Finally
            _novoPadrao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
