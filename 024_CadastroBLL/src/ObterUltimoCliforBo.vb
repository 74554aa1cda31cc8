' Reads the last clifor code through a DAO created for each call. A value of zero or less is
' reported as ObterUltimoCliforExceptions.
Imports Cadastro.DAL
Public Class ObterUltimoCliforBo
    Dim _ObterUltimoClifor As ObterUltimoCliforDao
    Private ObterUltimoCClifor As Integer = 1

    Function ObterUltimoClifor() As Integer
        Try
            _ObterUltimoClifor = New ObterUltimoCliforDao

            ObterUltimoCClifor = _ObterUltimoClifor.ObterUltimoClifor()


            ' A DAO return of 0 fails here, while 340 passes and is returned.
            If ObterUltimoCClifor <= 0 Then
                Throw New ObterUltimoCliforExceptions()
            End If

            Return ObterUltimoCClifor

        Catch ex As Exception
            Throw New ObterUltimoCliforExceptions(ex.Message)
        Finally
            _ObterUltimoClifor = Nothing
            GC.Collect()
        End Try
    End Function
End Class
