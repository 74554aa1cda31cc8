' Records one inventory entry for a product by handing every argument unchanged to
' AdicionarInventDao. A successful save yields True. A False from the DAO, or any exception it
' raises, comes back as AdicionarAnexosExceptions.
Imports Cadastro.DAL

Public Class AdicionarInventBo

    Dim _novoA As AdicionarInventDao

    ''' <summary>
    ''' DEmis, CProd, NInvent, Local and the four quantity values are required. The five trailing
    ''' nullable parameters default to Nothing and reach the DAO that way when omitted.
    ''' </summary>
    Function AdicionarInvent(ByVal DEmis As Date, _
                             ByVal CProd As Integer, _
                             ByVal FisicoA As Double, _
                             ByVal FiscalA As Double, _
                             ByVal NInvent As String, _
                             ByVal Local As String, _
                             ByVal Fisico As Double, _
                             ByVal Fiscal As Double, _
                             Optional ByVal EFisico As Double? = Nothing, _
                             Optional ByVal SFisico As Double? = Nothing, _
                             Optional ByVal EFiscal As Double? = Nothing, _
                             Optional ByVal SFiscal As Double? = Nothing, _
                             Optional ByVal Desab As Boolean? = Nothing) As Boolean

        Try
            _novoA = New AdicionarInventDao
            Dim _retorno As Boolean = _novoA.AdicionarInvent(DEmis, CProd, FisicoA, FiscalA, NInvent, Local, Fisico, Fiscal, EFisico, SFisico, EFiscal, SFiscal, Desab)
            ' Several business classes here use this same exception type, so catching
            ' AdicionarAnexosExceptions alone does not show which operation failed.
            If _retorno = False Then Throw New AdicionarAnexosExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novoA = Nothing
            GC.Collect()
        End Try
    End Function
End Class
