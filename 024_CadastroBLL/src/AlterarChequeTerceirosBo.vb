' Forwards a third-party cheque update to a new AlterarChequeTerceirosDao and returns True or
' throws AlterarANPExceptions.
Imports Cadastro.DAL
Public Class AlterarChequeTerceirosBo

    Private _Alterar As AlterarChequeTerceirosDao

    ''' <summary>
    ''' Updates the cheque chosen by id with the same values that AdicionarChequeTerceirosBo takes.
    ''' Nothing is validated here, so the DAO decides what is accepted.
    ''' </summary>
    Public Function AlterarChequeTerceiros(Optional Doc As String = "", Optional DMov As Date? = Nothing, Optional DEmis As Date? = Nothing, Optional DVenc As Date? = Nothing, Optional Banco As String = "", Optional CCor As String = "", Optional Agencia As String = "", Optional Valor As Double = 0.0, Optional obs As String = "", Optional CEmit As Integer = 0, Optional NEmit As String = "", Optional CPort As Integer = 0, Optional NPort As String = "", Optional CDest As Integer = 0, Optional NDest As String = "", Optional DEnv As Date? = Nothing, Optional Venda As String = "", Optional CVend As Integer = 0, Optional Desab As Boolean? = Nothing, Optional id As Integer = 0, Optional caminhoImagem As String = "") As Boolean

        Try
            _Alterar = New AlterarChequeTerceirosDao

            ' Every argument is optional, so a call with no id passes id 0. The 21 values go by
            ' position and must keep the DAO's order.
            Dim OK = _Alterar.AlterAlterarChequeTerceiros(Doc, DMov, DEmis, DVenc, Banco, CCor, Agencia, Valor, obs, CEmit, NEmit, CPort, NPort, CDest, NDest, DEnv, Venda, CVend, Desab, id, caminhoImagem)

            If Not OK Then
                ' The Catch below throws a fresh AlterarANPExceptions with this one's message, so
                ' a False result and a DAO error look alike to the caller.
                Throw New AlterarANPExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            ' Cleared on every exit, success or failure.
            _Alterar = Nothing
            GC.Collect()
        End Try

    End Function
End Class
