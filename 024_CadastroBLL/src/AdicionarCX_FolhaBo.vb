' Inserts a CX_Folha entry through AdicionarCX_FolhaDao and reports failure as
' IncluirEmailClienteExceptions. Every parameter is optional, and the defaults (0, empty strings,
' Nothing dates, False) are forwarded unchanged.
Imports Cadastro.DAL

Public Class AdicionarCX_FolhaBo

    Private _novo As AdicionarCX_FolhaDao

    Public Function AdicionarCX_Folha(Optional CClifor As Integer = 0, Optional CHp As Integer = 0, Optional Natu As String = "", Optional Obs As String = "", Optional DMov As Date? = Nothing, Optional DIni As Date? = Nothing, Optional dFim As Date? = Nothing, Optional fecha As String = "", Optional desab As Boolean = False, Optional origem As String = "", Optional Debito As Double = 0, Optional Credito As Double = 0, Optional Valor As Double = 0) As Boolean

        Try

            _novo = New AdicionarCX_FolhaDao

            ' Debito, Credito and Valor go to the Dao as given; nothing here derives Valor from
            ' the other two, so omitting it sends 0.
            Dim OK = _novo.AdicionarCX_Folha(CClifor, CHp, Natu, Obs, DMov, DIni, dFim, fecha, desab, origem, Debito, Credito, Valor)

            If Not OK Then
                Throw New IncluirEmailClienteExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New IncluirEmailClienteExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try


    End Function

End Class
