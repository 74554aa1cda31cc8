' Returns the table from ObterServicos_TecnicoDao for up to fifteen optional filters, forwarded in
' order. A Nothing result or any failure is rethrown as ObterStatusSolicitExceptions.
Imports Vendas.DAL
Public Class ObterServicos_TecnicoBo
    Private _Obter As ObterServicos_TecnicoDao
    Private relacao As New DataTable
    ''' <summary>
    ''' Situacao is a nullable Boolean, so Nothing, True and False are three distinct inputs for the
    ''' DAO. Numeric codes default to 0 and texts to empty.
    ''' </summary>
    Public Function ObterServicos_Tecnico(Optional ByVal dIni As Nullable(Of DateTime) = Nothing, Optional ByVal dFin As Nullable(Of DateTime) = Nothing, Optional ByVal cTec As Integer = 0, Optional ByVal nTec As String = "", Optional ByVal Doc As String = "", Optional ByVal Situacao As Nullable(Of Boolean) = Nothing, Optional ByVal CProd As Integer = 0, Optional ByVal CCLifor As Integer = 0, Optional ByVal CVeic As Integer = 0, Optional ByVal CEqp As Integer = 0, Optional ByVal nCLifor As String = "", Optional ByVal nServ As String = "", Optional ByVal VServ As Double = 0, Optional ByVal id As Integer = 0, Optional ByVal nVeic As String = "") As DataTable
        Try
            _Obter = New ObterServicos_TecnicoDao
            relacao = _Obter.ObterServicos_Tecnico(dIni, dFin, cTec, nTec, Doc, Situacao, CProd, CCLifor, CVeic, CEqp, nCLifor, nServ, VServ, id, nVeic)
            If relacao Is Nothing Then
                Throw New ObterStatusSolicitExceptions
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterStatusSolicitExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function

End Class
