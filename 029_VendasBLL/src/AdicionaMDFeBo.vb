' Records an MDFe by passing its fields to AdicionaMDFeDao. A False result or any error reaches
' the caller as AdicionarSolicitExceptions, carrying only the message.
Imports Vendas.DAL

Public Class AdicionaMDFeBo

    Dim _novaSolicit As AdicionaMDFeDao
    Function AdicionaMDFe(ByVal DOC As String, ByVal SITUACAO As String, ByVal DEMIS As Date, ByVal dhRecbto As Date, ByVal protocolo As String, ByVal CHAVEMDFE As String, ByVal CaminhoMDFE As String, Optional placa As String = "") As Boolean
        Try

            _novaSolicit = New AdicionaMDFeDao

            Dim success As Boolean

            success = _novaSolicit.AdicionaMDFe(DOC, SITUACAO, DEMIS, dhRecbto, protocolo, CHAVEMDFE, CaminhoMDFE, placa)

            If success = False Then
                Throw New AdicionarSolicitExceptions
            Else
                Return success
            End If

        Catch ex As Exception
            Throw New AdicionarSolicitExceptions(ex.Message)
        Finally
            ' Finally runs on success and failure alike; it clears the per-call DAO and forces a
            ' collection.
            _novaSolicit = Nothing
            GC.Collect()
        End Try

    End Function


End Class
