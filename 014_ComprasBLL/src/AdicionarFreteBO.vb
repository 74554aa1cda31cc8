''' <summary>
''' Passes its ten arguments unchanged to a newly created AdicionaFreteDao and turns a False result
''' into an exception, so a normal return is always True. Any failure is rethrown as a new exception
''' carrying only the original message, and afterward the field is cleared and a garbage collection
''' forced.
''' </summary>
Public Class AdicionarFreteBo
    Private _Adicionar As DAL.AdicionaFreteDao

    Public Function AdicionarFrete(Optional CONH As String = "", Optional CTRANS As String = "", Optional ORIGEM2 As String = "", Optional NTRANS As String = "", Optional VALOR As Double = 0, Optional ENTRADA As String = "", Optional ORIGEM As String = "", Optional DEMIS As Date? = Nothing, Optional DCONV As Date? = Nothing,
                                   Optional FIM As Integer? = Nothing) As Boolean
        Dim bln As Boolean = False
        Try
            _Adicionar = New DAL.AdicionaFreteDao
            bln = _Adicionar.AdicionaFrete(CONH, CTRANS, ORIGEM2, NTRANS, VALOR, ENTRADA, ORIGEM, DEMIS, DCONV, FIM)
            If Not bln Then Throw New Exception
            Return bln
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _Adicionar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
