''' <summary>
''' Hands a freight record's changes to AlterarFretesDao. The method returns True or throws a plain
''' exception carrying the failure's message, including when the DAO reports False.
''' </summary>
Public Class AlterarFretesBo
    Private _Alterar As DAL.AlterarFretesDao

    ''' <summary>
    ''' Nothing for id and VALOR means 0 for these value types, while DEMIS, DCONV and FIM are left
    ''' without a value.
    ''' </summary>
    Public Function AlterarFretes(Optional ByVal id As Integer = Nothing, Optional ByVal CONH As String = "", Optional ByVal CTRANS As String = "", Optional ByVal ORIGEM2 As String = "", Optional ByVal NTRANS As String = "", Optional ByVal VALOR As Double = Nothing, Optional ByVal ENTRADA As String = "", Optional ByVal ORIGEM As String = "", Optional ByVal DEMIS As Date? = Nothing, Optional ByVal DCONV As Date? = Nothing, Optional ByVal FIM As Integer? = Nothing) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New DAL.AlterarFretesDao
            bln = _Alterar.AlterarFretes(id, CONH, CTRANS, ORIGEM2, NTRANS, VALOR, ENTRADA, ORIGEM, DEMIS, DCONV, FIM)
            If Not bln Then Throw New Exception
            Return bln
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
