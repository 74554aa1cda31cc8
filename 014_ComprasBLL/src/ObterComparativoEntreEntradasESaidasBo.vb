''' <summary>
''' Hands the filters of the comparison between entries and exits to
''' ObterComparativoEntreEntradasESaidasDao and returns its table unchanged. This layer adds no
''' check of its own. A new DAO serves each call and is cleared afterwards with a forced collection.
''' Any failure reaches the caller as ObterComparativoEntreEntradasESaidasExceptions, carrying only
''' the message.
''' </summary>
Public Class ObterComparativoEntreEntradasESaidasBo
    Private _Obter As DAL.ObterComparativoEntreEntradasESaidasDao

    ''' <summary>
    ''' The order of the result, with the DAO's values.
    ''' </summary>
    Public Enum Ordenar
        ''' <summary>
        ''' Each member takes the value of the DAO member with the same name. This lets the CType in
        ''' the call map Ref, Nprod and Cprod one to one, so the two enums must change together.
        ''' </summary>
        Ref = DAL.ObterComparativoEntreEntradasESaidasDao.Ordenar.Ref
        Nprod = DAL.ObterComparativoEntreEntradasESaidasDao.Ordenar.Nprod
        Cprod = DAL.ObterComparativoEntreEntradasESaidasDao.Ordenar.Cprod
    End Enum

    ''' <summary>
    ''' Filters left out stay Nothing and are passed on as no value. ordem is sent as text, "Asc" by
    ''' default, and is not checked here.
    ''' </summary>
    Public Function ObterComparativoEntreEntradasESaidas(Optional dInicio As Date? = Nothing,
                                                         Optional dTFim As Date? = Nothing,
                                                         Optional CGru As Integer? = Nothing,
                                                         Optional CSub As Integer? = Nothing,
                                                         Optional CSec As Integer? = Nothing,
                                                         Optional CProd As Integer? = Nothing,
                                                         Optional removeInvent As Boolean? = Nothing, Optional removeDevolucao As Boolean? = Nothing,
                                                         Optional removeDiverso As Boolean? = Nothing, Optional removeTransferencia As Boolean? = Nothing,
                                                         Optional removeConversao As Boolean? = Nothing, Optional removeValorIgualAZero As Boolean? = Nothing,
                                                         Optional removeProdutosDesabilitados As Boolean? = Nothing,
                                                         Optional removeSemEstoqueFisico As Boolean? = Nothing, Optional removeSemEstoqueFiscal As Boolean? = Nothing,
                                                         Optional removeNEstoque As Boolean? = Nothing, Optional ByVal ordem As String = "Asc",
                                                         Optional ByVal ordenarPor As Ordenar = Ordenar.Ref,
                                                         Optional removerqueMovEstoqueFisico As Boolean? = Nothing, Optional removerqueMovEstoqueFiscal As Boolean? = Nothing) As DataTable
        Try
            _Obter = New DAL.ObterComparativoEntreEntradasESaidasDao
            ' The result is whatever the DAO returns, including an empty table; nothing is
            ' filtered or counted here.
            Return _Obter.ObterComparativoEntreEntradasESaidas(dInicio, dTFim, CGru, CSub, CSec, CProd, removeInvent, removeDevolucao,
                                                               removeDiverso, removeTransferencia, removeConversao, removeValorIgualAZero,
                                                               removeProdutosDesabilitados, removeSemEstoqueFisico, removeSemEstoqueFiscal,
                                                               removeNEstoque, ordem, CType(ordenarPor, DAL.ObterComparativoEntreEntradasESaidasDao.Ordenar),
                                                               removerqueMovEstoqueFisico, removerqueMovEstoqueFiscal)
        Catch ex As Exception
            ' The original type and stack trace are lost; the caller sees this exception type with
            ' the same message.
            Throw New ObterComparativoEntreEntradasESaidasExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
