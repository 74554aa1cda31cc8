''' <summary>
''' Stores a new last NSU through AlterarUltNSuDao. A False result and every other failure both
''' reach the caller as AlterarUltNSuExceptions carrying only a message.
''' </summary>
Public Class AlterarUltNSuBo
    Private _Alterar As DAL.AlterarUltNSuDao

    Public Function AlterarUltNSu(ultNSu As String) As Boolean
        Dim bln As Boolean = False
        Try
            _Alterar = New DAL.AlterarUltNSuDao
            bln = _Alterar.AlterarUltNSu(ultNSu)
            If Not bln Then Throw New AlterarUltNSuExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarUltNSuExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
