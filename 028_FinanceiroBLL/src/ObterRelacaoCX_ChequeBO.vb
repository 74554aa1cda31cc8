' Fetches cheque rows through a new ObterRelacaoCX_ChequeDao and returns its DataTable unchanged.
' A Nothing result throws ObterRelacaoCX_BancoExceptions within the Try. The Catch then reissues
' it, as it does any DAO error, as ObterClientesVencidosExceptions with only the message. Finally
' clears the DAO and forces a collection.
Imports Financeiro.DAL

Public Class ObterRelacaoCX_ChequeBo

    Private _ObterRelacaoCX_Cheque As ObterRelacaoCX_ChequeDao

    Dim dadosResultado As New DataTable()

    ''' <summary>
    ''' DEnv, like the period bounds, is Date?, so an omitted date reaches the DAO as Nothing.
    ''' Numeric filters default to 0, text filters to an empty string, and porOnde to "DVenc".
    ''' </summary>
    Public Function ObterRelacaoCX_Cheque(Optional venda As String = "", Optional CCor As String = "", Optional Doc As String = "", Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing, Optional porOnde As String = "DVenc", _
                                  Optional CEmit As Integer = 0, Optional NEmit As String = "", Optional Banco As String = "", Optional Valor As Double = 0, Optional CPort As Integer = 0, Optional NPOrt As String = "", Optional CDest As Integer = 0, Optional NDest As String = "", Optional OBS As String = "", Optional ID As Integer = 0, Optional DEnv As Date? = Nothing) As DataTable

        Try

            _ObterRelacaoCX_Cheque = New ObterRelacaoCX_ChequeDao()
            dadosResultado = _ObterRelacaoCX_Cheque.ObterRelacaoCX_Cheque(venda, CCor, Doc, dtInicio, dtFim, porOnde, CEmit, NEmit, Banco, Valor, CPort, NPOrt, CDest, NDest, OBS, ID, DEnv)

            If dadosResultado Is Nothing Then
                Throw New ObterRelacaoCX_BancoExceptions()
            End If

            Return dadosResultado
        Catch ex As Exception
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterRelacaoCX_Cheque = Nothing
            GC.Collect()
        End Try

    End Function

End Class
