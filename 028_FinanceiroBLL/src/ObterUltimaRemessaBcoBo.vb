' Returns the last remittance number for a bank code from a per-call ObterUltimaRemessaBcoDao. Any
' failure becomes ObterUltimaRemessaBcoExceptions.
Imports Financeiro.DAL

Public Class ObterUltimaRemessaBcoBo

    Private _ObterUltimaRemessaBco As ObterUltimaRemessaBcoDao

    ''' <summary>
    ''' Starts at 1 and is overwritten by each call, including calls that then fail the check below.
    ''' </summary>
    Dim ultimo As Integer = 1


    Public Function ObterUltimaRemessaBco(cbco As Integer) As Integer

        Try

            _ObterUltimaRemessaBco = New ObterUltimaRemessaBcoDao()
            ultimo = _ObterUltimaRemessaBco.ObterUltimaRemessaBco(cbco)

            ' Only positive numbers pass. For example, a DAO result of 0 throws here, is caught
            ' and rewrapped, and the field keeps 0.
            If ultimo <= 0 Then
                Throw New ObterUltimaRemessaBcoExceptions()
            End If

            Return ultimo
        Catch ex As Exception
            Throw New ObterUltimaRemessaBcoExceptions(ex.Message)
        Finally
            _ObterUltimaRemessaBco = Nothing
            GC.Collect()
        End Try

    End Function

End Class
