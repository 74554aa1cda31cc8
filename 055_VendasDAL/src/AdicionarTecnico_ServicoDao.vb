' Inserts one row into Servicos_Tecnico from optional arguments and leaves out the columns whose
' arguments fail their test. Each included column gets a "?" marker and a positional parameter in
' the same step, so the built column list and the bound values line up. The INSERT runs in its own
' transaction on the shared connection. Success commits and returns True, failure rolls back and
' rethrows, and Finally disposes the transaction and command and disconnects.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarTecnico_ServicoDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance performs one insert.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand
    ''' <summary>
    ''' Integer and Double arguments are left out when 0 or below, DOc when blank and Situacao when
    ''' Nothing.
    ''' </summary>
    Public Function AdicionarTecnico_Servico(Optional CProd As Integer = 0, Optional CTec As Integer = 0, Optional CCLifor As Integer = 0, Optional CVeic As Integer = 0, Optional CEqp As Integer = 0, Optional DOc As String = "", Optional VServ As Double = 0, Optional Situacao As Boolean? = Nothing, Optional Dmov As Date = Nothing) As Boolean
        AdicionarTecnico_Servico = False
        Try
            Conectar()

            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim sql As String = ""
                ' Ten rows, of which 0 to 8 are filled. Row 9 stays Nothing, and the join loops
                ' skip it.
                Dim fields(9, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                fields(0, 0) = "DOC"

                If DOc.Trim <> "" Then
                    fields(0, 1) = "?"
                    .Parameters.AddWithValue("?", DOc)
                Else
                    fields(0, 1) = ""
                End If

                fields(1, 0) = "SITUACAO"

                If Situacao IsNot Nothing Then
                    fields(1, 1) = "?"
                    ' The nullable flag is sent as the text "1" or "0", not as a Boolean.
                    .Parameters.AddWithValue("?", If(Situacao = True, "1", "0"))
                Else
                    fields(1, 1) = ""
                End If

                fields(2, 0) = "Dmov"

                ' Dmov is typed Date, so IsDate accepts it even when the default is left, and the
                ' column is always included.
                If IsDate(Dmov) Then
                    fields(2, 1) = "?"
                    .Parameters.AddWithValue("?", Dmov)
                Else
                    fields(2, 1) = ""
                End If

                fields(3, 0) = "CServ"

                ' The CProd argument is written to the CServ column.
                If CProd > 0 Then
                    fields(3, 1) = "?"
                    .Parameters.AddWithValue("?", CProd)
                Else
                    fields(3, 1) = ""
                End If

                fields(4, 0) = "CTec"

                If CTec > 0 Then
                    fields(4, 1) = "?"
                    .Parameters.AddWithValue("?", CTec)
                Else
                    fields(4, 1) = ""
                End If

                fields(5, 0) = "CCLifor"

                If CCLifor > 0 Then
                    fields(5, 1) = "?"
                    .Parameters.AddWithValue("?", CCLifor)
                Else
                    fields(5, 1) = ""
                End If

                fields(6, 0) = "CVeic"

                If CVeic > 0 Then
                    fields(6, 1) = "?"
                    .Parameters.AddWithValue("?", CVeic)
                Else
                    fields(6, 1) = ""
                End If

                fields(7, 0) = "CEqp"

                If CEqp > 0 Then
                    fields(7, 1) = "?"
                    .Parameters.AddWithValue("?", CEqp)
                Else
                    fields(7, 1) = ""
                End If

                fields(8, 0) = "vServ"

                If VServ > 0 Then
                    fields(8, 1) = "?"
                    .Parameters.AddWithValue("?", VServ)
                Else
                    fields(8, 1) = ""
                End If

                ' Example: AdicionarTecnico_Servico(CProd:=5, CTec:=2, DOc:="A1") gives campos
                ' "DOC,Dmov,CServ,CTec" and valores "?,?,?,?". The parameters are bound in that
                ' order as "A1", the Dmov value, 5 and 2.
                For i = 0 To 9
                    If fields(i, 1) <> "" Then campos &= fields(i, 0) & ","
                Next
                Dim pos As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then campos = Left(campos, pos)

                For i = 0 To 9
                    If fields(i, 1) <> "" Then valores &= fields(i, 1) & ","
                Next
                pos = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then valores = Left(valores, pos)

                sql = "INSERT  INTO  Servicos_Tecnico  (" & campos & ")" & " VALUES (" & valores & ")"

                .CommandText = sql
                .Transaction = _transacao
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True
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
