' Forwards Item and Descricao text filters to ObterItemLeiDao and returns the resulting DataTable,
' creating the DAO per call and collecting garbage after it.
Imports Cadastro.DAL

Public Class ObterItemLeiBo
    Private _ObterItemLei As ObterItemLeiDao
    Private relacaoItemLei As New DataTable
    Public Function ObterItemLei(Optional ByVal Item As String = "",
                                 Optional ByVal Descricao As String = "") As DataTable
        Try
            _ObterItemLei = New ObterItemLeiDao
            relacaoItemLei = _ObterItemLei.ObterItemLei(Item, Descricao)
            If relacaoItemLei Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacaoItemLei
        Catch ex As Exception
            ' Covers both the Nothing-result case above and DAO failures, so callers see
            ' ObterItemLeiExceptions with the message.
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _ObterItemLei = Nothing
            GC.Collect()
        End Try
    End Function
End Class
