' Deletes product-XML links selected by client code, product code and supplier product code
' through a DAO created for each call. A False result or any error becomes
' ExcluirProdXMLExceptions.
Imports Cadastro.DAL
Public Class ExcluirProdXMLBo
    Dim _ExcluirProdXML As ExcluirProdXMLDao

    ''' <summary>
    ''' All arguments are optional and forwarded unchanged, defaults included; the DAO decides which
    ''' rows they match.
    ''' </summary>
    Function ExcluirProdXML(Optional ByVal CClifor As Integer = 0, _
                            Optional ByVal CPRod As Integer = 0, _
                            Optional ByVal CPRodForn As String = "") As Boolean

        Try
            _ExcluirProdXML = New ExcluirProdXMLDao

            Dim retorno As Boolean = _ExcluirProdXML.ExcluirProdXML(CClifor, CPRod, CPRodForn)
            If retorno = False Then
                Throw New ExcluirProdXMLExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirProdXMLExceptions(ex.Message)
        Finally
            _ExcluirProdXML = Nothing
            GC.Collect()
        End Try
    End Function
End Class
