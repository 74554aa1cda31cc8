' Adds an attachment entry via AdicionarAnexosDao and converts a False result or any Dao error
' into AdicionarAnexosExceptions, whose message comes from the caught exception.
Imports Cadastro.DAL

Public Class AdicionarAnexosBo

    Private _novoAnexo As AdicionarAnexosDao

    Public Function AdicionarAnexos(Doc As String, Origem As String, caminho As String, Dmov As Date, TipoAnexo As String) As Boolean

        Try

            _novoAnexo = New AdicionarAnexosDao

            Dim ok = _novoAnexo.AdicionarAnexos(Doc, Origem, caminho, Dmov, TipoAnexo)

            If Not ok Then
                Throw New AdicionarAnexosExceptions()
            End If

            Return ok

        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            ' Runs on success and failure alike, clearing the field and forcing a full garbage
            ' collection.
            _novoAnexo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
