' Passes CAgru, CProd and Quant unchanged to AdicionarProdutosAgrupadosDao and returns True or
' throws AdicionarANPExceptions. Other business classes in this project throw the same exception
' type.
Imports Cadastro.DAL

Public Class AdicionarProdutosAgrupadosBo
    Dim _novo As AdicionarProdutosAgrupadosDao

    Function AdicionarProdutosAgrupados(ByVal CAgru As Integer, ByVal CProd As Integer, _
                             ByVal Quant As Double) As Boolean
        Try
            _novo = New AdicionarProdutosAgrupadosDao
            Dim Retorno As Boolean = _novo.AdicionarProdutosAgrupados(CAgru, CProd, Quant)
            If Retorno = False Then Throw New AdicionarANPExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AdicionarANPExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
