' Passes numero as text to ObterUltimaMDfeDao.ExcluirUltimoNumeroMDfe. A False result or any error
' is rethrown as ExcluirUltimoNumeroUsadoMDFeExceptions.
Imports Vendas.DAL

Public Class ExcluirUltimoNumeroUsadoMDFeBo
    Dim _ExcluirUltimoNumeroUsadoMDFe As ObterUltimaMDfeDao

    ''' <summary>
    ''' Callers use the name ExcluirUltimoNumeroUsadoCTe, but the call goes to the MDfe DAO; for
    ''' example, 9 is sent as "9".
    ''' </summary>
    Function ExcluirUltimoNumeroUsadoCTe(ByVal numero As Integer) As Boolean
        Try

            _ExcluirUltimoNumeroUsadoMDFe = New ObterUltimaMDfeDao

            Dim NumeroExcluido As Boolean

            NumeroExcluido = _ExcluirUltimoNumeroUsadoMDFe.ExcluirUltimoNumeroMDfe(CStr(numero))

            If NumeroExcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoMDFeExceptions

            Else
                Return NumeroExcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoMDFeExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroUsadoMDFe = Nothing
            GC.Collect()
        End Try

    End Function
End Class
