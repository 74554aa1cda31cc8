' Registers a third-party cheque through AdicionarChequeTerceirosDao and maps any failure to
' AdicionarANPExceptions. All 21 parameters are optional and are forwarded in the same order. The
' dates and Desab may be Nothing, and nothing here checks that DEmis, DVenc or DEnv are
' consistent.
Imports Cadastro.DAL
Public Class AdicionarChequeTerceirosBo

    Private _novo As AdicionarChequeTerceirosDao

    Public Function AdicionarChequeTerceiros(Optional Doc As String = "", Optional DMov As Date? = Nothing, Optional DEmis As Date? = Nothing, Optional DVenc As Date? = Nothing, Optional Banco As String = "", Optional CCor As String = "", Optional Agencia As String = "", Optional Valor As Double = 0.0, Optional obs As String = "", Optional CEmit As Integer = 0, Optional NEmit As String = "", Optional CPort As Integer = 0, Optional NPort As String = "", Optional CDest As Integer = 0, Optional NDest As String = "", Optional DEnv As Date? = Nothing, Optional Venda As String = "", Optional CVend As Integer = 0, Optional Desab As Boolean? = Nothing, Optional caminhoImagem As String = "", Optional DOCS_VINC As String = "") As Boolean

        Try
            _novo = New AdicionarChequeTerceirosDao

            Dim OK = _novo.AdicionarChequeTerceiros(Doc, DMov, DEmis, DVenc, Banco, CCor, Agencia, Valor, obs, CEmit, NEmit, CPort, NPort, CDest, NDest, DEnv, Venda, CVend, Desab, caminhoImagem, DOCS_VINC)

            If Not OK Then
                ' Thrown on a False result and caught just below, where it is replaced by a new
                ' AdicionarANPExceptions holding its default message.
                Throw New AdicionarANPExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AdicionarANPExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
