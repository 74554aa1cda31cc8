' Forwards a number to ObterUltimaNFCeDao.ExcluirUltimoNumeroNFC through a DAO created per call
' and dropped in Finally, turning a False result or any failure into
' ExcluirUltimoNumeroUsadoNFCeExceptions.
Imports Vendas.DAL

Public Class ExcluirUltimoNumeroUsadoNFCeBo


    Dim _ExcluirUltimoNumeroUsadoNFCe As ObterUltimaNFCeDao

    ''' <summary>
    ''' numero is sent as decimal text, so 7 becomes "7". Returns True or throws
    ''' ExcluirUltimoNumeroUsadoNFCeExceptions.
    ''' </summary>
    Function ExcluirUltimoNumeroUsadoNFCe(ByVal numero As Integer) As Boolean
        Try

            _ExcluirUltimoNumeroUsadoNFCe = New ObterUltimaNFCeDao

            Dim NumeroExcluido As Boolean

            NumeroExcluido = _ExcluirUltimoNumeroUsadoNFCe.ExcluirUltimoNumeroNFC(CStr(numero))

            ' This throw lands in the Catch below, which wraps it again, so callers get an
            ' exception carrying this one's default message.
            If NumeroExcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoNFCeExceptions

            Else
                Return NumeroExcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoNFCeExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroUsadoNFCe = Nothing
            GC.Collect()
        End Try

    End Function
End Class
