''' <summary>
''' Forwards one fleet-control movement edit, keyed by id and vehicle code, to a new
''' AlterarMovimento_ControleFrotaDao. It reports failure as AlterarANPExceptions instead of
''' returning False.
''' </summary>
Public Class AlterarMovimento_ControleFrotaBo

    Dim _Alterar As Cadastro.DAL.AlterarMovimento_ControleFrotaDao

    ''' <summary>
    ''' Every argument after CVeic is optional, so omitted values reach the DAO as Nothing, empty
    ''' strings or zero. DGarantia is Nullable so a missing warranty date can be passed.
    ''' </summary>
    Public Function AlterarMovimento_ControleFrota(ByVal id As Integer, ByVal CVeic As Integer, Optional ByVal DMov As Date = Nothing, Optional ByVal Doc As String = "", Optional ByVal Tipo As String = "", Optional ByVal KM_U As Double = 0, Optional ByVal KM_R As Double = 0, Optional ByVal HR_U As String = "", Optional ByVal HR_R As String = "", Optional ByVal Produto_Servico As String = "", Optional ByVal UN As String = "", Optional ByVal VUN As Double = 0, Optional ByVal VTot As Double = 0, Optional ByVal DGarantia As Nullable(Of Date) = Nothing, Optional ByVal CFunc As Integer = 0, Optional ByVal Quant As Double = 0) As Boolean
        Dim vRetorno As Boolean = False
        Try
            _Alterar = New Cadastro.DAL.AlterarMovimento_ControleFrotaDao
            vRetorno = _Alterar.AlterarMovimento_ControleFrota(id, CVeic, DMov, Doc, Tipo, KM_U, KM_R, HR_U, HR_R, Produto_Servico, UN, VUN, VTot, DGarantia, CFunc, Quant)
            If vRetorno = False Then Throw New AlterarANPExceptions
            Return vRetorno
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            ' Runs after success or failure, dropping the DAO and forcing a garbage collection.
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function

End Class
