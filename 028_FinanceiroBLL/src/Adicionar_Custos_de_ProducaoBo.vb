' Records a production-cost entry by forwarding sixteen values to the data layer unchanged. Total,
' VALOR_HA and the other figures are not computed or checked here. A False result or any error is
' raised as AdicionarPrevisaoPRExceptions, the same type the forecast class uses.
Imports Key.Entidades
Imports Financeiro.DAL

Public Class Adicionar_Custos_de_ProducaoBo

    Dim _nova As Adicionar_Custos_de_ProducaoDao

    ''' <summary>
    ''' Every parameter is optional, so callers can name only the ones they need. For example, a
    ''' call with CConta:="1" and Total:=100 sends "" for the other text values, Nothing for Data
    ''' and 0 for the remaining numbers. Data is a nullable Date, so the DAO can receive a missing
    ''' date.
    ''' </summary>
    Public Function Adicionar_Custos_de_Producao( _
                                                Optional ByVal CContaBase As String = "", _
                                                Optional ByVal NCOntaBase As String = "", _
                                                Optional ByVal CConta As String = "", _
                                                Optional ByVal NCOnta As String = "", _
                                                Optional ByVal Data As Date? = Nothing, _
                                                Optional ByVal DESCRICAO As String = "", _
                                                Optional ByVal Preco As Double = 0, _
                                                Optional ByVal Total As Double = 0, _
                                                Optional ByVal UNID_SC As Double = 0, _
                                                Optional ByVal HA As Double = 0, _
                                                Optional ByVal LITROS As Double = 0, _
                                                Optional ByVal QTD_HA As Double = 0, _
                                                Optional ByVal AREA_TOTAL As Double = 0, _
                                                Optional ByVal VALOR_HA As Double = 0, _
                                                Optional ByVal VALOR_SACA As Double = 0, _
                                                Optional ByVal VALOR_CONTRATADO As Double = 0 _
                                                ) _
                                            As Boolean
        Try
            _nova = New Adicionar_Custos_de_ProducaoDao
            ' Arguments are positional, so this order must match the DAO signature exactly.
            ' Swapping two Double values would store them in the wrong columns without any error.
            Dim result = _nova.Adicionar_Custos_de_Producao(CContaBase, NCOntaBase, CConta, NCOnta, Data, DESCRICAO, Preco, Total, UNID_SC, HA, LITROS, QTD_HA, AREA_TOTAL, VALOR_HA, VALOR_SACA, VALOR_CONTRATADO)
            If result = False Then
                ' The forecast exception type is reused here, so callers must catch
                ' AdicionarPrevisaoPRExceptions for cost failures.
                Throw New AdicionarPrevisaoPRExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarPrevisaoPRExceptions(ex.Message)
        Finally
            _nova = Nothing
            GC.Collect()
        End Try
    End Function
End Class
