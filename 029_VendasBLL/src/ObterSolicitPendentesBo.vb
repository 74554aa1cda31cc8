' Fetches rows filtered by a pending flag, document, user, message, note and date range through a
' new DAO and returns the table. A Nothing result or a failure maps to
' ObterSolicitPendentesExceptions.
Imports Vendas.DAL
Public Class ObterSolicitPendentesBo
    Private _ObterSolicitPendentes As ObterSolicitPendentesDao
    Private relacaoPendente As New DataTable
    ''' <summary>
    ''' pendente defaults to False, so an omitted flag is still sent to the DAO as an explicit
    ''' False.
    ''' </summary>
    Function ObterSolicitPendentes(Optional ByVal pendente As Boolean = False, Optional ByVal doc As String = "", Optional ByVal NUsuario As String = "", Optional ByVal Recado As String = "", Optional ByVal Obs As String = "", Optional ByVal dini As Nullable(Of DateTime) = Nothing, Optional ByVal dfim As Nullable(Of DateTime) = Nothing) As DataTable

        Try
            _ObterSolicitPendentes = New ObterSolicitPendentesDao
            relacaoPendente = _ObterSolicitPendentes.ObterSolicitPendentes(pendente, doc, NUsuario, Recado, Obs, dini, dfim)
            If relacaoPendente Is Nothing Then
                Throw New ObterSolicitPendentesExceptions
            End If

            Return relacaoPendente
        Catch ex As Exception
            Throw New ObterSolicitPendentesExceptions(ex.Message)
        Finally
            _ObterSolicitPendentes = Nothing
            GC.Collect()
        End Try
    End Function


End Class
