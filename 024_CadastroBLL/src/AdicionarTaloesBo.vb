' Inserts one talão record by forwarding all ten arguments, in order, to AdicionarTaloesDao.
' Success returns True; a False result or any exception from the DAO becomes
' AdicionarANPExceptions.
Imports Cadastro.DAL

Public Class AdicionarTaloesBo
    Dim _novo As AdicionarTaloesDao

    ''' <summary>
    ''' Every parameter is optional. Integers default to 0, strings to empty, and DTUso, usada and
    ''' desab to Nothing, so a call with no arguments still reaches the DAO.
    ''' </summary>
    Function AdicionarTaloes(Optional ByVal NBloco As Integer = 0, _
                             Optional ByVal CBanco As Integer = 0, _
                             Optional ByVal Folha As Integer = 0, _
                             Optional ByVal CDestino As Integer = 0, _
                             Optional ByVal ObsUso As String = "", _
                             Optional ByVal DTUso As Date? = Nothing, _
                             Optional ByVal usada As Boolean? = Nothing, _
                             Optional ByVal DocOrigem As String = "", _
                             Optional ByVal desab As Boolean? = Nothing, _
                             Optional ByVal CopiadaFolha As String = "") As Boolean
        Try
            _novo = New AdicionarTaloesDao
            Dim Retorno As Boolean = _novo.AdicionarTaloes(NBloco, CBanco, Folha, CDestino, ObsUso, DTUso, usada, DocOrigem, desab, CopiadaFolha)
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
