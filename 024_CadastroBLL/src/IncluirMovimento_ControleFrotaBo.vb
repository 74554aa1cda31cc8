' Records one movement for vehicle CVeic by forwarding fifteen arguments, in order, to
' IncluirMovimento_ControleFrotaDao. The method returns True when the DAO does. A False result or
' any exception raised during the call is rethrown as AlterarANPExceptions carrying the original
' message.
Imports Cadastro.DAL

Public Class IncluirMovimento_ControleFrotaBo
    Dim _Alterar As IncluirMovimento_ControleFrotaDao
    ''' <summary>
    ''' DMov is a non-nullable Date, so its default of Nothing reaches the DAO as Date.MinValue.
    ''' DGarantia is nullable and stays Nothing. Omitted numeric fields are 0 and omitted text
    ''' fields are empty strings.
    ''' </summary>
    Function IncluirMovimento_ControleFrota(ByVal CVeic As Integer,
                                            Optional ByVal DMov As Date = Nothing,
                                            Optional ByVal Doc As String = "",
                                            Optional ByVal Tipo As String = "",
                                            Optional ByVal KM_U As Double = 0,
                                            Optional ByVal KM_R As Double = 0,
                                            Optional ByVal HR_U As String = "",
                                            Optional ByVal HR_R As String = "",
                                            Optional ByVal Produto_Servico As String = "",
                                            Optional ByVal UN As String = "",
                                            Optional ByVal VUN As Double = 0,
                                            Optional ByVal VTot As Double = 0,
                                            Optional ByVal DGarantia As Date? = Nothing,
                                            Optional ByVal CFunc As Integer = 0,
                                            Optional ByVal Quant As Double = 0) As Boolean
        ' FLAG starts False so it has a defined value before the DAO call; it is returned only
        ' after the DAO has set it to True.
        Dim FLAG As Boolean = False
        Try
            _Alterar = New IncluirMovimento_ControleFrotaDao
            FLAG = _Alterar.IncluirMovimento_ControleFrota(CVeic, DMov, Doc, Tipo, KM_U, KM_R, HR_U, HR_R, Produto_Servico, UN, VUN, VTot, DGarantia, CFunc, Quant)
            ' This throw is inside the Try, so the Catch below replaces it with a new
            ' AlterarANPExceptions built from its message.
            If FLAG = False Then Throw New AlterarANPExceptions
            Return FLAG
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
