' Looks up rows in PRINTER by name. Without forca it matches the exact name; with forca it matches
' names that begin with the given text.
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoPrinterDraftDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterRelacaoPrinterDraft(ByVal nPrint As String, _
                                             Optional ByVal forca As Boolean = False) As DataTable
        Dim _Lista As New List(Of String)
        Try
            Dim Sql As String = ""

            Conectar()
            Command.Connection = connection
            Command.CommandType = CommandType.Text
            If forca = False Then
                Sql = "Select * From PRINTER where nPrint = @nPrint"
                ' A null nPrint is bound as an empty string, so it matches only printers whose
                ' nPrint is empty.
                Command.Parameters.Add("@nPrint", OleDbType.Char).Value = If(nPrint, "")
            Else
                Sql = "Select * From PRINTER where nPrint like @nPrint"
                ' This is a prefix match: "LASER" becomes "LASER%". A null nPrint concatenates to
                ' "%", which matches every printer with a non-null name.
                Command.Parameters.Add("@nPrint", OleDbType.Char).Value = nPrint & "%"
            End If

            Command.CommandText() = Sql

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally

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
