' Forwards a vehicle update to a new AlterarMeu_VeicDao on each call and returns True or throws
' AlterarANPExceptions.
Imports Cadastro.DAL

Public Class AlterarMeu_VeicBo

    Dim _Alterar As AlterarMeu_VeicDao

    ''' <summary>
    ''' Updates the vehicle CVeic with the same arguments that IncluirMeu_VeicBo takes. Failures of
    ''' either kind are raised as AlterarANPExceptions.
    ''' </summary>
    Function AlterarMeu_Veic(ByVal CVeic As Integer,
                             ByVal NVeic As String,
                             Optional ByVal Placa As String = "",
                             Optional ByVal Chassi As String = "",
                             Optional ByVal Renavan As String = "",
                             Optional ByVal AnoModelo As String = "",
                             Optional ByVal Obs As String = "",
                             Optional ByVal Ativo As Boolean = True,
                             Optional ByVal cclifor As Integer = 0) As Boolean
        Try
            _Alterar = New AlterarMeu_VeicDao
            ' Ativo defaults to True and cclifor to 0, so a call giving only CVeic and NVeic
            ' passes the vehicle as active with cclifor 0.
            Dim Retorno As Boolean = _Alterar.AlterarMeu_Veic(CVeic, NVeic, Placa, Chassi, Renavan, AnoModelo, Obs, Ativo, cclifor)
            ' Caught below and rethrown with only its message.
            If Retorno = False Then Throw New AlterarANPExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            ' Cleared on every exit, so the field never keeps a DAO between calls.
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
