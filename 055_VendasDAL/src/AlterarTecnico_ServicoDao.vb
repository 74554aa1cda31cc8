' Updates one Servicos_Tecnico row, selected by its numeric ID, setting only the columns whose
' arguments pass their checks, in a ReadCommitted transaction. Each check pairs a column prefix
' with "?" and adds the OleDb parameter at the same time, so parameter order follows column order
' in the SET list. ID is an Int32 and goes into the SQL text as a literal, so the parameter list
' holds only SET values. The method returns True, or it rolls back and rethrows a plain Exception.
' Finally releases the transaction, the command and the connection.
Option Explicit On

Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar

Public Class AlterarTecnico_ServicoDao

    Private _transacao As OleDbTransaction = Nothing
    Private Command As New OleDbCommand

    ''' <summary>
    ''' The numeric codes and VServ are written only when greater than zero, so these arguments
    ''' cannot store 0 or a negative value.
    ''' </summary>
    Public Function AlterarTecnico_Servico(ByVal ID As Int32, Optional ByVal CProd As Integer = 0, Optional ByVal CTec As Integer = 0, Optional ByVal CCLifor As Integer = 0, Optional ByVal CVeic As Integer = 0, Optional ByVal CEqp As Integer = 0, Optional ByVal DOc As String = "", Optional ByVal VServ As Double = 0, Optional ByVal Situacao As Boolean? = Nothing, Optional ByVal Dmov As Date = Nothing) As Boolean

        Dim retorno As Boolean = False

        Try

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            Command.Connection = connection

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                Dim SQL As String = ""
                ' Ten rows; rows 0 to 8 are filled. Row 9 stays Nothing, which the loop skips as
                ' equal to "".
                Dim Campos(9, 1)
                Dim indice As Integer = 0
                Dim ValoresDois As Object = ""
                Dim Valores As Object = ""


#Region "Parametros"
                Campos(0, 0) = "DOC="
                If DOc.Trim <> "" Then
                    Campos(0, 1) = "?"
                    .Parameters.AddWithValue("?", DOc)
                Else
                    Campos(0, 1) = ""
                End If
                Campos(1, 0) = "SITUACAO="
                ' Situacao is a Boolean?, so Nothing leaves the column unchanged, while True and
                ' False are stored as the strings "1" and "0".
                If Situacao IsNot Nothing Then
                    Campos(1, 1) = "?"
                    .Parameters.AddWithValue("?", If(Situacao = True, "1", "0"))
                Else
                    Campos(1, 1) = ""
                End If
                Campos(2, 0) = "Dmov="
                If IsDate(Dmov) Then
                    Campos(2, 1) = "?"
                    .Parameters.AddWithValue("?", Dmov)
                Else
                    Campos(2, 1) = ""
                End If
                ' The CProd argument is written to the CServ column.
                Campos(3, 0) = "CServ="
                If CProd > 0 Then
                    Campos(3, 1) = "?"
                    .Parameters.AddWithValue("?", CProd)
                Else
                    Campos(3, 1) = ""
                End If
                Campos(4, 0) = "CTec="
                If CTec > 0 Then
                    Campos(4, 1) = "?"
                    .Parameters.AddWithValue("?", CTec)
                Else
                    Campos(4, 1) = ""
                End If

                Campos(5, 0) = "CCLifor="
                If CCLifor > 0 Then
                    Campos(5, 1) = "?"
                    .Parameters.AddWithValue("?", CCLifor)
                Else
                    Campos(5, 1) = ""
                End If
                Campos(6, 0) = "CVeic="
                If CVeic > 0 Then
                    Campos(6, 1) = "?"
                    .Parameters.AddWithValue("?", CVeic)
                Else
                    Campos(6, 1) = ""
                End If
                Campos(7, 0) = "CEqp="
                If CEqp > 0 Then
                    Campos(7, 1) = "?"
                    .Parameters.AddWithValue("?", CEqp)
                Else
                    Campos(7, 1) = ""
                End If
                Campos(8, 0) = "vServ="
                If VServ > 0 Then
                    Campos(8, 1) = "?"
                    .Parameters.AddWithValue("?", VServ)
                Else
                    Campos(8, 1) = ""
                End If

                ' Campos.Length is 20, so the loop runs from 0 to 9. For example, passing Dmov
                ' with CTec=5 and VServ=120.5, and leaving the rest at their defaults, yields
                ' "Dmov=?,CTec=?,vServ=?," with the parameters bound in that order.
                For indice = 0 To (Campos.Length / 2) - 1
                    If Campos(indice, 1) <> "" Then
                        ValoresDois = ValoresDois & Campos(indice, 0) & Campos(indice, 1) & ","
                    End If
                Next
                ' For "Dmov=?,CTec=?,vServ=?," (22 characters), es is 21, which is the length
                ' without the trailing comma.
                Dim es As Integer = ValoresDois.ToString.Length - 1
                If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Right(ValoresDois, 1) = "," Then
                    ValoresDois = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(ValoresDois, es)
                End If
                ' With ID 42, the example above becomes "UPDATE Servicos_Tecnico Set
                ' Dmov=?,CTec=?,vServ=? Where  ID=42".
                SQL = "UPDATE Servicos_Tecnico Set " & ValoresDois & " Where  ID=" & ID
#End Region

                .CommandText = SQL
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            _transacao.Commit()
            retorno = True

            Return retorno

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If


            GC.Collect()
            Desconectar()
        End Try
    End Function


End Class
