Public Class ObtemUltimaOrigemEntradaBo
    Private _Obter As DAL.ObtemUltimaOrigemEntradaDao

    ''' <summary>
    ''' The next free Origem number of ENTRADA, as the DAO works it out.
    ''' </summary>
    Public Function ObtemUltimaOrigemEntrada() As Integer
        Try
            _Obter = New DAL.ObtemUltimaOrigemEntradaDao
            Return _Obter.ObtemUltimaOrigemEntrada()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
