' Passes a product code, a second code CSimil and two text fields to
' AdicionarProdutosSimilaresDao. It returns True or throws AdicionarAnexosExceptions.
Imports Cadastro.DAL

Public Class AdicionarProdutosSimilaresBo
    Dim _novo As AdicionarProdutosSimilaresDao

    Function AdicionarProdutosSimilares(ByVal CProd As Integer, _
                             ByVal CSimil As Integer, ByVal RSimil As String, _
                             ByVal NSimil As String) As Boolean
        Try
            _novo = New AdicionarProdutosSimilaresDao
            Dim Retorno As Boolean = _novo.AdicionarProdutosSimilares(CProd, CSimil, RSimil, NSimil)
            ' A False result is thrown here, and the Catch below then rewraps it in a new instance
            ' of the same type.
            If Retorno = False Then Throw New AdicionarAnexosExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
