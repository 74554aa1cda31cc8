' Reads municipalities from CLI_IBGE, either as a whole list ordered by NCid and optionally
' limited to one state, or as the rows for a single CCid code. Both methods share the Command and
' adapter fields and connect before using the connection. In Finally they dispose those fields,
' set them to Nothing and disconnect.
Imports Loguin.DAL
Imports System.Data
Imports System.Data.OleDb

Public Class ObterRelacaoCidadesDao

    Private Ds As DataSet
    Dim Command = New OleDbCommand
    Dim _oledap As OleDbDataAdapter = Nothing

   
    Public Function ObterRelacaoCidades(Optional ByVal Estado As String = "") As DataSet

        Try

            Conectar()
            Command.Connection = connection
            Dim comando As String = ""

            ' A blank or whitespace-only state returns every row; otherwise the trimmed value
            ' filters on NUF.
            If Estado.Trim = "" Then
                comando = "Select * from CLI_IBGE " & _
                " order by NCid asc"
            Else
                comando = "Select * from CLI_IBGE where NUF=@NUF order by NCid asc"
                Command.Parameters.Add("@NUF", OleDbType.Char).Value = Estado.Trim
            End If


            Command.CommandText = comando
            _oledap = New OleDbDataAdapter(Command)
            Ds = New DataSet
            _oledap.Fill(Ds)
            Return Ds
        Catch ex As Exception
            ' Throw rethrows the original exception with its type and stack trace, unlike
            ' ObterCidade, which wraps only the message in a plain Exception.
            Throw
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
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
    Public Function ObterCidade(ByVal CodigoMunicipio As String) As DataTable

        Try
            Dim dt As New DataTable
            ' A fresh command is created here because the Finally blocks leave the Command field
            ' as Nothing.
            Command = New OleDbCommand
            Conectar()
            Command.Connection = connection
            Dim Comando As String = ""

            Comando = "SELECT  * from CLI_IBGE where CCid=@CCid"
            Command.Parameters.Add("@CCid", OleDbType.Char).Value = CodigoMunicipio.Trim


            Command.CommandText = Comando
            _oledap = New OleDbDataAdapter(Command)
            dt = New DataTable
            _oledap.Fill(dt)
            Command.Dispose()
            Return dt

           
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If _oledap IsNot Nothing Then
                _oledap.Dispose()
                _oledap = Nothing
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
