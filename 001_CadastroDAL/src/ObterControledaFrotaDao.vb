Imports System.Data.OleDb
Imports Key.Entidades
''' <summary>
''' Reads the fleet's movements (Manutencao_Meu_Veic).
''' </summary>
Public Class ObterControledaFrotaDao

    Private Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim Dt As DataTable


    ''' <summary>
    ''' Three reads, by the arguments:
    ''' - geral: one row whose total is the vehicle's average consumption over its fuel entries
    '''   (COMBUSTÍVEL with Ult.KM, current KM and quantity set): the kilometres run over the litres;
    '''   no row when there are none. ultimoKMvCVeic names the vehicle.
    ''' - ultimoKMvCVeic alone: the vehicle's latest movement with a KM, whose current KM comes as
    '''   ÚltimoDeKM_U with its HR_U, for the next movement to start from.
    ''' - otherwise the movements with the vehicle's name and plate (NVeic, Placa) and the employee's
    '''   name (NCliFor), ordered by date. Each filter applies only when given: names, plate,
    '''   document and product match any part of the text, Tipo exactly, vTot the total, id the
    '''   movement; the dates bound DMov and DGarantia by whole days.
    ''' </summary>
    Public Function ObterControledaFrota(Optional ByVal nomeVeiculo As String = "",
                                         Optional ByVal Placa As String = "",
                                         Optional ByVal Doc As String = "",
                                         Optional ByVal Tipo As String = "",
                                         Optional ByVal Produto_Servico As String = "",
                                         Optional ByVal dini As Date? = Nothing,
                                         Optional ByVal dfim As Date? = Nothing,
                                         Optional ByVal nFuncionario As String = "",
                                         Optional ByVal dIniGarantia As Date? = Nothing,
                                         Optional ByVal dFimGarantia As Date? = Nothing,
                                         Optional vTot As Double = 0,
                                         Optional ultimoKMvCVeic? As Integer = Nothing,
                                         Optional id As Integer = 0,
                                         Optional geral As Boolean = False) As DataTable
        Try
            Loguin.DAL.Conexao.Conectar()
            Command.Connection = Loguin.DAL.Conexao.connection
            Command.CommandType = CommandType.Text
            Dim strWhere As String = ""
            ' OleDb binds "?" by position, so each condition adds its parameter in the same order.
            If geral Then
                strWhere = "Tipo=? AND KM_U>0 AND KM_R>KM_U AND Quant>0"
                Command.Parameters.AddWithValue("?", "COMBUSTÍVEL")
                If ultimoKMvCVeic.HasValue Then
                    strWhere = strWhere & " AND CVeic=?"
                    Command.Parameters.AddWithValue("?", ultimoKMvCVeic.Value)
                End If
                Command.CommandText = "SELECT Sum(KM_R-KM_U)/Sum(Quant) AS total FROM Manutencao_Meu_Veic WHERE " & strWhere & " GROUP BY CVeic"
            ElseIf ultimoKMvCVeic.HasValue Then
                Command.CommandText = "SELECT TOP 1 KM_R AS ÚltimoDeKM_U, HR_U FROM Manutencao_Meu_Veic WHERE CVeic=? AND KM_R>0 ORDER BY DMov DESC, ID DESC"
                Command.Parameters.AddWithValue("?", ultimoKMvCVeic.Value)
            Else
                If nomeVeiculo.Trim <> "" Then
                    strWhere = strWhere & "MEU_VEIC.NVeic Like ? AND "
                    Command.Parameters.AddWithValue("?", "%" & nomeVeiculo.Trim & "%")
                End If
                If Placa.Trim <> "" Then
                    strWhere = strWhere & "MEU_VEIC.Placa Like ? AND "
                    Command.Parameters.AddWithValue("?", "%" & Placa.Trim & "%")
                End If
                If Doc.Trim <> "" Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.Doc Like ? AND "
                    Command.Parameters.AddWithValue("?", "%" & Doc.Trim & "%")
                End If
                If Tipo.Trim <> "" Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.Tipo=? AND "
                    Command.Parameters.AddWithValue("?", Tipo.Trim)
                End If
                If Produto_Servico.Trim <> "" Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.Produto_Servico Like ? AND "
                    Command.Parameters.AddWithValue("?", "%" & Produto_Servico.Trim & "%")
                End If
                If dini.HasValue Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.DMov>=? AND "
                    Command.Parameters.AddWithValue("?", dini.Value.Date)
                End If
                If dfim.HasValue Then
                    ' Before the next day, so movements at any hour of the last day are kept.
                    strWhere = strWhere & "Manutencao_Meu_Veic.DMov<? AND "
                    Command.Parameters.AddWithValue("?", dfim.Value.Date.AddDays(1))
                End If
                If nFuncionario.Trim <> "" Then
                    strWhere = strWhere & "CLIFOR.NCliFor Like ? AND "
                    Command.Parameters.AddWithValue("?", "%" & nFuncionario.Trim & "%")
                End If
                If dIniGarantia.HasValue Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.DGarantia>=? AND "
                    Command.Parameters.AddWithValue("?", dIniGarantia.Value.Date)
                End If
                If dFimGarantia.HasValue Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.DGarantia<? AND "
                    Command.Parameters.AddWithValue("?", dFimGarantia.Value.Date.AddDays(1))
                End If
                If vTot > 0 Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.VTot=? AND "
                    Command.Parameters.AddWithValue("?", vTot)
                End If
                If id > 0 Then
                    strWhere = strWhere & "Manutencao_Meu_Veic.ID=? AND "
                    Command.Parameters.AddWithValue("?", id)
                End If
                If strWhere <> "" Then strWhere = " WHERE " & Left(strWhere, Len(strWhere) - 5)
                Command.CommandText = "SELECT Manutencao_Meu_Veic.*, MEU_VEIC.NVeic, MEU_VEIC.Placa, CLIFOR.NCliFor " &
                                      "FROM (Manutencao_Meu_Veic LEFT JOIN MEU_VEIC ON Manutencao_Meu_Veic.CVeic = MEU_VEIC.CVeic) " &
                                      "LEFT JOIN CLIFOR ON Manutencao_Meu_Veic.CFunc = CLIFOR.CCliFor" & strWhere &
                                      " ORDER BY Manutencao_Meu_Veic.DMov, Manutencao_Meu_Veic.ID"
            End If
            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Loguin.DAL.Conexao.Desconectar()
        End Try
    End Function
End Class
