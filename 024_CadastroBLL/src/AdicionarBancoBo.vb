' Hands a bank record to AdicionarBancoDao and maps any failure to AdicionarANPExceptions. Only
' CBco is required. Every other field defaults to an empty string, zero or Nothing, and those
' defaults reach the Dao unchanged, since nothing here checks or fills them.
Imports Cadastro.DAL

Public Class AdicionarBancoBo

    Dim _novoANP As AdicionarBancoDao

    ''' <summary>
    ''' The three Boolean? parameters can arrive as Nothing, which is forwarded as is rather than
    ''' turned into False.
    ''' </summary>
    Public Function AdicionarBanco(CBco As Integer, Optional NBco As String = "", Optional Agencia As String = "", Optional Cid As String = "", Optional UF As String = "", Optional Fone As String = "", Optional CCor As String = "", Optional Correntista As String = "", Optional Normal As Boolean? = Nothing, Optional Printer As String = "", Optional Desab As Boolean? = Nothing, Optional id As String = "", Optional CCorrentista As Integer = 0, Optional Carteira As String = "", Optional seqBanco As String = "", Optional PostoCop As String = "", Optional seqLocal As String = "", Optional TipoCobranca As String = "", Optional TipoCarteira As String = "", Optional Filler1 As String = "", Optional Filler2 As String = "", Optional digAg As String = "", Optional digCC As String = "", Optional Homol As Boolean? = Nothing) As Boolean

        Try
            _novoANP = New AdicionarBancoDao

            Dim OK = _novoANP.AdicionarBanco(CBco, NBco, Agencia, Cid, UF, Fone, CCor, Correntista, Normal, Printer, Desab, id, CCorrentista, Carteira, seqBanco, PostoCop, seqLocal, TipoCobranca, TipoCarteira, Filler1, Filler2, digAg, digCC, Homol)

            If Not OK Then
                ' Thrown when the Dao returns False; the Catch below rethrows it, so False never
                ' reaches the caller.
                Throw New AdicionarANPExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AdicionarANPExceptions(ex.Message)
        Finally
            _novoANP = Nothing
            GC.Collect()
        End Try

    End Function
End Class
