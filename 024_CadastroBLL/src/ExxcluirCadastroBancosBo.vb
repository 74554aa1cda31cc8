' Deletes a bank registration keyed by the Integer CBco through ExxcluirCadastroBancosDao and
' reports failure as ExcluirAnexosExceptions. The method returns True or throws, and it releases
' the Dao in Finally.
Imports Cadastro.DAL

Public Class ExxcluirCadastroBancosBo
    Private _ExcluirAnexo As ExxcluirCadastroBancosDao
    Public Function ExxcluirCadastroBancos(CBco As Integer) As Boolean
        Try

            _ExcluirAnexo = New ExxcluirCadastroBancosDao

            Dim Ok = _ExcluirAnexo.ExxcluirCadastroBancos(CBco)

            If Not Ok Then
                Throw New ExcluirAnexosExceptions
            End If

            Return Ok

        Catch ex As Exception
            Throw New ExcluirAnexosExceptions(ex.Message)
        Finally
            _ExcluirAnexo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
