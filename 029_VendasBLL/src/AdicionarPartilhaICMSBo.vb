' Forwards ufOrigem, ufDestino, tipo_pessoa and the aplicar flag to AdicionarPartilhaICMSDao and
' returns its True result. A False answer or an error is reported as ObterRelacaoGenericExceptions
' rather than as an exception named after this class.
Imports Vendas.DAL

Public Class AdicionarPartilhaICMSBo
    Private _nova As AdicionarPartilhaICMSDao


    Public Function AdicionarPartilhaICMS(ByVal ufOrigem As String, ByVal ufDestino As String, tipo_pessoa As String, ByVal aplicar As Boolean) As Boolean
        Try
            _nova = New AdicionarPartilhaICMSDao
            Dim nova As Boolean = _nova.AdicionarPartilhaICMS(ufOrigem, ufDestino, tipo_pessoa, aplicar)
            If Not nova Then
                Throw New ObterRelacaoGenericExceptions
            Else
                Return nova
            End If

        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _nova = Nothing
            GC.Collect()
        End Try
    End Function
End Class
