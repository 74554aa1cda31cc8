' Returns every column of the CX_CAIXA rows whose DMOv equals today's date, as a DataTable. Today
' is written as an Access #MM/dd/yyyy# literal in the SQL text. The connection is closed through
' Conexao.Desconectar in Finally, on success or failure.
Imports System.Data.OleDb
Imports Loguin.DAL
Public Class ObterInformacaoPosicaoDoCaixaDao

    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private _oledap As OleDbDataAdapter = Nothing

    Public Function ObterInformacaoPosicaoDoCaixa() As DataTable

        Try

            Dim DataMov As String = ""
            Dim DDataServ As Date = Date.Now
            ' The format has no time part, so the time in Date.Now is dropped and the literal
            ' means midnight of today. A DMOv value holding a time of day would not equal it.
            DataMov = "#" & DDataServ.ToString("MM/dd/yyyy") & "#"

            Command = New OleDb.OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Dim sqlstr As String = ""

            sqlstr = " Select * " & _
                     " From CX_CAIXA WHERE CX_CAIXA.DMOv = " & DataMov


            Command.CommandText = sqlstr
            _oledap = New OleDbDataAdapter(Command)
            Dt = New DataTable
            _oledap.Fill(Dt)
            Command.Dispose()
            Return Dt

        Catch ex As Exception
            Throw New Exception(ex.Message)

        Finally
            If Not IsNothing(_oledap) Then
                _oledap.Dispose()
                _oledap = Nothing
            End If
            If Not IsNothing(Command) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()
        End Try

    End Function

End Class
