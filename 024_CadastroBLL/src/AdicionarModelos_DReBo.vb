' Adds one Modelos_DRe record by passing all nine values unchanged to AdicionarModelos_DReDao.
' True means the record was saved. A False result or any DAO exception surfaces as
' AdicionarModelos_DReExceptions.
Imports Cadastro.DAL

Public Class AdicionarModelos_DReBo
    Dim _novoModelo As AdicionarModelos_DReDao
''' <summary>
''' Every parameter is optional. When none is supplied, the DAO receives Nothing for both IDs, empty
''' strings for the text fields, 100 for xPorCento and "C" for Natu.
''' </summary>
Function AdicionarModelos_DRe(Optional ByVal ID_Padrao As Integer? = Nothing, Optional ByVal ID_Matriz As Integer? = Nothing, Optional ByVal Descricao_Matriz As String = "", Optional ByVal CCOnta As String = "", Optional ByVal NConta As String = "", Optional ByVal xPorCento As Double = 100, Optional ByVal Natu As String = "C", Optional ByVal Operador As String = "", Optional ByVal daContaMatriz As String = "") As Boolean
    Try
        _novoModelo = New AdicionarModelos_DReDao
        Dim _retorno As Boolean = _novoModelo.AdicionarModelos_DRe(ID_Padrao, ID_Matriz, Descricao_Matriz, CCOnta, NConta, xPorCento, Natu, Operador, daContaMatriz)
        If _retorno = False Then Throw New AdicionarModelos_DReExceptions
        Return _retorno
    Catch ex As Exception
        Throw New AdicionarModelos_DReExceptions(ex.Message)
    Finally
        _novoModelo = Nothing
        GC.Collect()
    End Try
End Function
End Class
