''' <summary>
''' Sets the uso flag for the DRE standard with the given id through a new
''' AlterarPadrao_PadraoDreDao. It throws AlterarPadrao_PadraoDreExceptions on a False result or an
''' error.
''' </summary>
Public Class AlterarPadrao_PadraoDreBo

    Dim _Alterar As Cadastro.DAL.AlterarPadrao_PadraoDreDao

    Public Function AlterarPadrao_PadraoDre(ByVal id As Integer, ByVal uso As Boolean) As Boolean
        ' vRetorno is only returned after the DAO reports True, so its False starting value never
        ' reaches the caller.
        Dim vRetorno As Boolean = False
        Try
            _Alterar = New Cadastro.DAL.AlterarPadrao_PadraoDreDao
            vRetorno = _Alterar.AlterarPadrao_PadraoDre(id, uso)
            If vRetorno = False Then Throw New AlterarPadrao_PadraoDreExceptions
            Return vRetorno
        Catch ex As Exception
            Throw New AlterarPadrao_PadraoDreExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function

End Class
