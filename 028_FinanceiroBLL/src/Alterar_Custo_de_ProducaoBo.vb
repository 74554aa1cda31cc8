' Forwards one edit of a production-cost row to the data layer, returns its Boolean and rewraps
' any failure by its message. Every field but ID is optional, so a caller may name only some of
' them, and the rest travel as their defaults.
Imports Financeiro.DAL

''' <summary>
''' Updates production cost ID through Alterar_Custo_de_ProducaoDao. Arguments are passed on
''' unchanged. Errors surface as AdicionarPrevisaoPRExceptions, as in
''' Adicionar_Custos_de_ProducaoBo.
''' </summary>
Public Class Alterar_Custo_de_ProducaoBo

    Dim _Alterar As Alterar_Custo_de_ProducaoDao

    ''' <summary>
    ''' Omitted strings arrive as empty text, omitted numbers as 0 and Data as Nothing, and they are
    ''' sent like any other value, so whether a default means "leave unchanged" is up to the DAO.
    ''' Example: ID 7 with Preco 12.5 sends 7, four empty strings, Nothing, an empty DESCRICAO, 12.5
    ''' and ten zeros.
    ''' </summary>
    Public Function Alterar_Custo_de_Producao(ByVal ID As Integer, _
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
                                              Optional ByVal VALOR_CONTRATADO As Double = 0) As Boolean
        Try
            _Alterar = New Alterar_Custo_de_ProducaoDao

            ' The seventeen values go in declared order, so the DAO's parameters must line up
            ' position by position.
            Alterar_Custo_de_Producao = _Alterar.Alterar_Custo_de_Producao(ID, CContaBase, NCOntaBase, CConta, NCOnta, Data, DESCRICAO, Preco, Total, UNID_SC, HA, LITROS, QTD_HA, AREA_TOTAL, VALOR_HA, VALOR_SACA, VALOR_CONTRATADO)

        Catch ex As Exception
            Throw New AdicionarPrevisaoPRExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
