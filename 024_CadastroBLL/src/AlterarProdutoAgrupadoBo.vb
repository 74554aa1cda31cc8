' Sends a row id and quantity to a new AlterarProdutoAgrupadoDao, turning a False result or any
' error into AlterarANPExceptions.
Imports System.Data.SqlClient

Imports Cadastro.DAL


Public Class AlterarProdutoAgrupadoBo
    Dim _Alterar As AlterarProdutoAgrupadoDao
    ''' <summary>
    ''' An omitted Quant reaches the DAO as 0, the same as an explicit zero.
    ''' </summary>
    Function AlterarProdutoAgrupado(id As Integer, Optional Quant As Double = Nothing) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New AlterarProdutoAgrupadoDao()
            bln = _Alterar.AlterarProdutoAgrupado(id, Quant)

            If bln = False Then Throw New AlterarANPExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
