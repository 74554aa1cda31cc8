' Returns bank rows from a per-call ObterRelacaobancosDao. A Nothing result throws
' ObterRelacaobancosExceptions inside the Try. The Catch turns it, and every other error, into
' ObterFinanceirodoDiaExceptions carrying the message.
Imports Financeiro.DAL

Public Class ObterRelacaobancosBo


    Private _ObterRelacaobancos As ObterRelacaobancosDao

    Dim bancos As New DataTable

    ''' <summary>
    ''' txt, a Solar.Core.SolarTextBox_, defaults to Nothing and is passed to the DAO untouched.
    ''' Homologado is Boolean?, so Nothing and False stay distinct.
    ''' </summary>
    Public Function ObterRelacaobancos(Optional CBco As Integer = 0, Optional NBco As String = "", Optional NCorrentista As String = "", Optional Agencia As String = "", Optional NConta As String = "", Optional Homologado As Boolean? = Nothing, Optional CCOnta As Integer = 0, Optional txt As Solar.Core.SolarTextBox_ = Nothing) As DataTable

        Try

            _ObterRelacaobancos = New ObterRelacaobancosDao()
            bancos = _ObterRelacaobancos.ObterRelacaobancos(CBco, NBco, NCorrentista, Agencia, NConta, Homologado, CCOnta, txt)

            If bancos Is Nothing Then
                Throw New ObterRelacaobancosExceptions()
            End If

            Return bancos
        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

    End Function

End Class
