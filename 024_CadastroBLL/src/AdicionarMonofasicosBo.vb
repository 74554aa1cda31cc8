' Registers an NCM code through AdicionarMonofasicosDao. A False result or any DAO exception
' becomes AdicionarMonofasicosExceptions, so callers see only True or an exception.
Imports Cadastro.DAL

Public Class AdicionarMonofasicosBo
    Dim _AdicionarMonofasicos As AdicionarMonofasicosDao
    Function AdicionarMonofasicos(ByVal oNCM As String) As Boolean
        Try
            _AdicionarMonofasicos = New AdicionarMonofasicosDao
            Dim _retorno As Boolean = _AdicionarMonofasicos.AdicionarMonofasicos(oNCM)
            If _retorno = False Then Throw New AdicionarMonofasicosExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarMonofasicosExceptions(ex.Message)
        Finally
            _AdicionarMonofasicos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
