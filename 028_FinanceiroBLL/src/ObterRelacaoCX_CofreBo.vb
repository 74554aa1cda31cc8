' Wraps the vault query: ObterRelacaoCX_Caixa_Cofre builds an ObterRelacaoCX_CofreDao per call and
' passes all 17 filters through in declaration order. It returns the DataTable obtained, which
' also replaces the instance's result field. A Nothing result throws within the Try and is then
' rewrapped by the Catch like any DAO failure. Callers only ever see
' ObterClientesVencidosExceptions from this method.
Imports Financeiro.DAL

Public Class ObterRelacaoCX_CofreBo

    Private _ObterRelacaoCX_Caixa_CF As ObterRelacaoCX_CofreDao

    Dim dadosResultado As New DataTable()

    ''' <summary>
    ''' fechado is Boolean?, so the DAO can tell "not given" from False. ordemMenorParaoMaior
    ''' defaults to False, and JoinComCaixa to False.
    ''' </summary>
    Public Function ObterRelacaoCX_Caixa_Cofre(Optional Origem1 As String = "", Optional Origem2 As String = "",
                                         Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing,
                                         Optional CClifor As Integer = 0, Optional NClifor As String = "",
                                         Optional fechado As Boolean? = Nothing,
                                         Optional Valor As Double = 0, Optional OBS As String = "",
                                          Optional ID As Integer = 0, Optional DC As String = "",
                                          Optional JoinComCaixa As Boolean = False, Optional CCx As Integer = 0,
                                          Optional CUsuario As Integer = 0,
                                          Optional Status As String = "", Optional IDCX As Integer = 0,
                                          Optional ordemMenorParaoMaior As Boolean = False) As DataTable

        Try

            _ObterRelacaoCX_Caixa_CF = New ObterRelacaoCX_CofreDao()
            dadosResultado = _ObterRelacaoCX_Caixa_CF.ObterRelacaoCX_Caixa_Cofre(Origem1, Origem2, dtInicio, dtFim, CClifor, NClifor,
                                                                                  fechado, Valor, OBS, ID, DC, JoinComCaixa, CCx, CUsuario, Status, IDCX, ordemMenorParaoMaior)

            If dadosResultado Is Nothing Then
                Throw New ObterRelacaoCX_BancoExceptions()
            End If

            Return dadosResultado
        Catch ex As Exception
            ' Only the message of the caught exception is carried into the new one. Finally still
            ' clears the DAO and runs GC.Collect.
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterRelacaoCX_Caixa_CF = Nothing
            GC.Collect()
        End Try

    End Function

End Class
