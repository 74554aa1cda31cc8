' Passes numero as text to ObterUltimoNFSeDao.ExcluirUltimoNumeroNFS. Success returns True, while
' a False result or any error becomes ExcluirUltimoNumeroUsadoNFSeExceptions.
Imports Vendas.DAL

Public Class ExcluirUltimoNumeroUsadoNFSeBo


    Dim _ExcluirUltimoNumeroUsadoNFSe As ObterUltimoNFSeDao

    Function ExcluirUltimoNumeroUsadoNFSe(ByVal numero As Integer) As Boolean
        Try

            _ExcluirUltimoNumeroUsadoNFSe = New ObterUltimoNFSeDao

            Dim NumeroExcluido As Boolean

            ' CStr gives the decimal text of the Integer, so 310 is sent as "310".
            NumeroExcluido = _ExcluirUltimoNumeroUsadoNFSe.ExcluirUltimoNumeroNFS(CStr(numero))

            If NumeroExcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoNFSeExceptions

            Else
                Return NumeroExcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoNFSeExceptions(ex.Message)
        Finally
            ' Runs on every exit, dropping the DAO and forcing a collection.
            _ExcluirUltimoNumeroUsadoNFSe = Nothing
            GC.Collect()
        End Try

    End Function
End Class
