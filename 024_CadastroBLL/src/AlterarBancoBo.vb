' Forwards a bank update to AlterarBancoDao and turns its Boolean answer into True or an
' exception. A new DAO is made for each call and dropped in Finally, so the field holds it only
' while the call runs.
Imports Cadastro.DAL

Public Class AlterarBancoBo

    Dim _AlterarBanco As AlterarBancoDao

    ''' <summary>
    ''' Updates the bank CBco with the same arguments that AdicionarBancoBo takes. Every failure
    ''' surfaces as AlterarANPExceptions, the update twin of the type AdicionarBancoBo throws.
    ''' </summary>
    Public Function AlterarBanco(CBco As Integer, Optional NBco As String = "", Optional Agencia As String = "", Optional Cid As String = "", Optional UF As String = "", Optional Fone As String = "", Optional CCor As String = "", Optional Correntista As String = "", Optional Normal As Boolean? = Nothing, Optional Printer As String = "", Optional Desab As Boolean? = Nothing, Optional id As String = "", Optional CCorrentista As Integer = 0, Optional Carteira As String = "", Optional seqBanco As String = "", Optional PostoCop As String = "", Optional seqLocal As String = "", Optional TipoCobranca As String = "", Optional TipoCarteira As String = "", Optional Filler1 As String = "", Optional Filler2 As String = "", Optional digAg As String = "", Optional digCC As String = "", Optional Homol As Boolean? = Nothing) As Boolean

        Try
            _AlterarBanco = New AlterarBancoDao

            ' The 24 values go by position, so a parameter added or moved here must take the same
            ' place in the DAO's argument list.
            Dim OK = _AlterarBanco.AlterarBanco(CBco, NBco, Agencia, Cid, UF, Fone, CCor, Correntista, Normal, Printer, Desab, id, CCorrentista, Carteira, seqBanco, PostoCop, seqLocal, TipoCobranca, TipoCarteira, Filler1, Filler2, digAg, digCC, Homol)

            If Not OK Then
                ' The Catch below catches this and wraps it again, so the caller gets one type for
                ' a False result and for a DAO error, with only the message kept.
                Throw New AlterarANPExceptions()
            End If

            ' OK is True here, so a normal return is never False.
            Return OK

        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _AlterarBanco = Nothing
            GC.Collect()
        End Try

    End Function
End Class
