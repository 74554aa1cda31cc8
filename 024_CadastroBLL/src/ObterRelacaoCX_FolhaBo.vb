' Forwards eleven filters to ObterRelacaoCX_FolhaDao: names, notes, nature, codes, value, date
' range, ID and a CALCANTERIOR flag. It returns the DataTable the DAO builds. The DAO is created
' per call, released in Finally, and followed by a forced collection.
Imports Key.Entidades
Imports Cadastro.DAL


Public Class ObterRelacaoCX_FolhaBo
    Private _Relacao As ObterRelacaoCX_FolhaDao
    Dim relacao As New DataTable
    Public Function ObterRelacaoCX_Folha(Optional ByVal NClifor As String = "", _
                                 Optional ByVal NHp As String = "", _
                                 Optional ByVal Obs As String = "", _
                                 Optional ByVal Natu As String = "", _
                                 Optional ByVal CHp As Integer = 0, _
                                 Optional ByVal CClifor As Integer = 0, _
                                 Optional ByVal Valor As Double = 0, _
                                 Optional ByVal dtInicio As Date? = Nothing, _
                                 Optional ByVal dtFim As Date? = Nothing,
                                        Optional ByVal ID As Integer = 0,
                                        Optional ByVal CALCANTERIOR As Boolean = False) As DataTable
        Try
            _Relacao = New ObterRelacaoCX_FolhaDao
            ' Valor = 0, CHp = 0 and Nothing dates are forwarded as is. CALCANTERIOR defaults to
            ' False and only changes behaviour inside the DAO.
            relacao = _Relacao.ObterRelacaoCX_Folha(NClifor, NHp, Obs, Natu, CHp, CClifor, Valor, dtInicio, dtFim, ID, CALCANTERIOR)
            If relacao Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' The Nothing-result exception is caught here too, so every failure reaches callers as
            ' ObterOperacoesInternasExceptions.
            Throw New ObterOperacoesInternasExceptions(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
