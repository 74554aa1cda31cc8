' Gets the latest CT-e number from a new DAO. Zero or a negative value counts as failure, and any
' error, including that one, is rethrown as ObterUltimaCTeExceptions.
Imports Vendas.DAL
Public Class ObterUltimoCTeBo
    Private _ObterUltimoCTe As ObterUltimaCTeDao
    Private ultimoCTe As Integer = 1
    Function ObterUltimoCTe() As Integer
        Try
            _ObterUltimoCTe = New ObterUltimaCTeDao
            ultimoCTe = _ObterUltimoCTe.ObterUltimaCTe()
            If ultimoCTe <= 0 Then
                Throw New ObterUltimaCTeExceptions
            End If

            Return ultimoCTe
        Catch ex As Exception
            Throw New ObterUltimaCTeExceptions(ex.Message)
        Finally
            _ObterUltimoCTe = Nothing
            GC.Collect()
        End Try
    End Function
End Class
