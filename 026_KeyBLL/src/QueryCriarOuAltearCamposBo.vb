Imports Key.DAL

''' <summary>
''' Creates or changes columns of a table through the statement that the caller writes
''' (QueryCriarOuAltearCamposDao). Returns True when it ran; a failure reaches the caller as an
''' exception with the database's message.
''' </summary>
Public Class QueryCriarOuAltearCamposBo
    Private _query As QueryCriarOuAltearCamposDao

    Public Function CriarouAlterarCamposQuery(Query As String) As Boolean
        Try
            _query = New QueryCriarOuAltearCamposDao()
            Return _query.CriarouAlterarCamposQuery(Query)
        Finally
            _query = Nothing
        End Try
    End Function
End Class
