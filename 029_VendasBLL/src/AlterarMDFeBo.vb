Imports Vendas.DAL

Public Class AlterarMDFeBo

    Dim _AlterarMDFe As AlterarMDFeDao
    ''' <summary>
    ''' Only DOC and SITUACAO are required; the DAO writes the other fields only when they carry a
    ''' value.
    ''' </summary>
    Function AlterarMDFe(ByVal DOC As String, ByVal SITUACAO As String, Optional ByVal DEMIS As Date? = Nothing, Optional ByVal dhRecbto As Date? = Nothing, Optional ByVal protocolo As String = "", Optional ByVal CHAVEMDFE As String = "", Optional ByVal CaminhoMDFE As String = "") As Boolean
        Try

            _AlterarMDFe = New AlterarMDFeDao

            Dim success As Boolean

            success = _AlterarMDFe.AlterarMDFe(DOC, SITUACAO, DEMIS, dhRecbto, protocolo, CHAVEMDFE, CaminhoMDFE)

            ' Returns True or throws AdicionarSolicitExceptions, as AdicionaMDFeBo does.
            If success = False Then
                Throw New AdicionarSolicitExceptions
            Else
                Return success
            End If

        Catch ex As Exception
            Throw New AdicionarSolicitExceptions(ex.Message)
        Finally
            _AlterarMDFe = Nothing
            GC.Collect()
        End Try

    End Function

End Class
