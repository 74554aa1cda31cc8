' Forwards payroll-entry updates and month closing to a fresh AlterarCX_FolhaDao on each call.
' Each method returns True or throws, and the shared field holds the DAO only while a call runs.
Imports Cadastro.DAL

Public Class AlterarCX_FolhaBo

    Private _Alterar As AlterarCX_FolhaDao

    ''' <summary>
    ''' Updates the payroll entry id with the same values that AdicionarCX_FolhaBo takes. Failures
    ''' throw AlterarANPExceptions.
    ''' </summary>
    Public Function AlterarCX_Folha(id As Integer, Optional CClifor As Integer = 0, Optional CHp As Integer = 0, Optional Natu As String = "", Optional Obs As String = "", Optional DMov As Date? = Nothing, Optional DIni As Date? = Nothing, Optional dFim As Date? = Nothing, Optional fecha As String = "", Optional desab As Boolean = False, Optional origem As String = "", Optional Debito As Double = 0, Optional Credito As Double = 0, Optional Valor As Double = 0) As Boolean

        Try

            _Alterar = New AlterarCX_FolhaDao

            ' Debito, Credito and Valor are passed as given, each on its own. All the arguments go
            ' by position, so their order must match the DAO's.
            Dim OK = _Alterar.AlterarCX_Folha(id, CClifor, CHp, Natu, Obs, DMov, DIni, dFim, fecha, desab, origem, Debito, Credito, Valor)

            If Not OK Then
                Throw New AlterarANPExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try

    End Function

    ''' <summary>
    ''' Marks as closed the month of DMov for the employee CClifor. Failures throw
    ''' AlterarANPExceptions.
    ''' </summary>
    Public Function FechouMes(CClifor As Integer, DMov As Date) As Boolean

        Try

            _Alterar = New AlterarCX_FolhaDao

            ' A False result and any DAO exception both end in the Catch, which rethrows
            ' AlterarANPExceptions carrying only the message.
            Dim OK = _Alterar.FechouMes(CClifor, DMov)

            If Not OK Then
                Throw New AlterarANPExceptions()
            End If

            ' Reached only when OK is True.
            Return OK

        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try

    End Function
End Class
