' Records one change to a participant through AdicionarAlteracaoParticipanteDao, passing every
' argument through unchanged, and reports failure as AdicionarAnexosExceptions rather than a False
' return.
Imports Cadastro.DAL

Public Class AdicionarAlteracaoParticipanteBo

    Private _novaAlteracao As AdicionarAlteracaoParticipanteDao

    Public Function AdicionarAlteracaoParticipante(CClifor As Integer, CUsuario As Integer, DT_ALT As Date, NR_CAMPO As String, CONT_ANT As String, NUsuario As String, InformouSped As Boolean) As Boolean

        Try
            _novaAlteracao = New AdicionarAlteracaoParticipanteDao

            Dim ok = _novaAlteracao.AdicionarAlteracaoParticipante(CClifor, CUsuario, DT_ALT, NR_CAMPO, CONT_ANT, NUsuario, InformouSped)

            If Not ok Then
                Throw New AdicionarAnexosExceptions()
            End If

            Return ok
        Catch ex As Exception
            ' This also catches the throw above; only ex.Message is carried into the new
            ' exception, not the original type or stack trace.
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novaAlteracao = Nothing
            GC.Collect()
        End Try


    End Function

End Class
