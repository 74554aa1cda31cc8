' Gets a DataSet from ObterVendasDiaaDiaDao.ObterVendasDiaaDiaMes and hands it back. A Nothing
' result or any error becomes ObterVendasDiaaDiaExceptions.
Imports Vendas.DAL

Public Class ObterVendasDiaaDiaBol


    Private _ObterVendasDiaaDia As ObterVendasDiaaDiaDao
    ''' <summary>
    ''' This is replaced on every call, so the DataSet created here is never returned.
    ''' </summary>
    Private ObterVendasDiaaDia As New DataSet

    Public Function ObterVendasDiaaDiaMes() As DataSet

        Try
            _ObterVendasDiaaDia = New ObterVendasDiaaDiaDao
            ObterVendasDiaaDia = _ObterVendasDiaaDia.ObterVendasDiaaDiaMes()
            If ObterVendasDiaaDia Is Nothing Then
                Throw New ObterVendasDiaaDiaExceptions
            Else
                Return ObterVendasDiaaDia
            End If
        Catch ex As Exception
            Throw New ObterVendasDiaaDiaExceptions(ex.Message)
        Finally
            _ObterVendasDiaaDia = Nothing
            GC.Collect()
        End Try


    End Function
End Class
