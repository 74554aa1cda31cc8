' Removes a used document number of the given tipo by delegating to
' ObterUltimoDocBo.ExcluirUltimoNumeroNR. Any failure surfaces as
' ExcluirUltimoNumeroUsadoNFeExceptions.
Imports Vendas.DAL

Public Class ExcluirNumeradorUsadoDocBo


    Dim _ExcluirUltimoNumeroUsadoNFe As ObterUltimoDocBo

    Function ExcluirNumeradorUsadoDoc(ByVal numero As Integer, ByVal tipo As String) As Boolean
        Try

            _ExcluirUltimoNumeroUsadoNFe = New ObterUltimoDocBo

            Dim Numeroexcluido As Boolean

            ' CStr turns the Integer into its decimal text, so 125 is passed as "125", with tipo
            ' passed unchanged.
            Numeroexcluido = _ExcluirUltimoNumeroUsadoNFe.ExcluirUltimoNumeroNR(CStr(numero), tipo)

            If Numeroexcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoNFeExceptions

            Else
                Return Numeroexcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoNFeExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroUsadoNFe = Nothing
            GC.Collect()
        End Try

    End Function

End Class
