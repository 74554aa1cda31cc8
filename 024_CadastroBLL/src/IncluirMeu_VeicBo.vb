' Registers a vehicle record by passing its code, its name and optional details straight to
' IncluirMeu_VeicDao. True means the record was stored; a False result or a DAO exception is
' rethrown as AdicionarANPExceptions.
Imports Cadastro.DAL

Public Class IncluirMeu_VeicBo

    Dim _novo As IncluirMeu_VeicDao

    ''' <summary>
    ''' Only CVeic and NVeic are required. Omitted text fields go to the DAO as empty strings, Ativo
    ''' as True and cclifor as 0.
    ''' </summary>
    Function IncluirMeu_Veic(ByVal CVeic As Integer,
                             ByVal NVeic As String,
                             Optional ByVal Placa As String = "",
                             Optional ByVal Chassi As String = "",
                             Optional ByVal Renavan As String = "",
                             Optional ByVal AnoModelo As String = "",
                             Optional ByVal Obs As String = "",
                             Optional ByVal Ativo As Boolean = True,
                             Optional ByVal cclifor As Integer = 0) As Boolean
        Try
            _novo = New IncluirMeu_VeicDao
            Dim Retorno As Boolean = _novo.IncluirMeu_Veic(CVeic, NVeic, Placa, Chassi, Renavan, AnoModelo, Obs, Ativo, cclifor)
            If Retorno = False Then Throw New AdicionarANPExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AdicionarANPExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
