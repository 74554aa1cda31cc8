' Returns the DataTable from a new ObterRelacaoProdXMLDao for CClifor, CPRod and CPRodForn, which
' default to 0, 0 and an empty string. A Nothing table or any error is raised as
' ObterRelacaoProdXMLExceptions carrying the original message. Finally releases the DAO and forces
' a garbage collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoProdXMLBo
    Private _RelacaoProdutoXML As ObterRelacaoProdXMLDao
    Private relacaoProdXML As New DataTable

    Public Function ObterProdXML(Optional ByVal CClifor As Integer = 0,
                                 Optional ByVal CPRod As Integer = 0,
                                 Optional ByVal CPRodForn As String = "") As DataTable

        Try
            _RelacaoProdutoXML = New ObterRelacaoProdXMLDao()
            relacaoProdXML = _RelacaoProdutoXML.ObterProdXML(CClifor, CPRod, CPRodForn)
            If relacaoProdXML Is Nothing Then
                Throw New ObterRelacaoProdXMLExceptions
            End If
            Return relacaoProdXML

        Catch ex As Exception
            Throw New ObterRelacaoProdXMLExceptions(ex.Message)
        Finally
            _RelacaoProdutoXML = Nothing
            GC.Collect()
        End Try
    End Function
End Class
