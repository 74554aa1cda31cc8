' Lists entries of KEY_LISTA whose chave contains PARC, ordered by ID and optionally narrowed by
' text in Dados or valor and by ID. The conditions and their parameters are collected in the same
' order in arrCampos and joined with AND into a WHERE clause. An adapter fills the DataTable on
' the shared Loguin.DAL connection, and Finally releases everything.
Imports System.Data.OleDb
Public Class ObterFormasDeParcelamentoDao
    Dim Dt As DataTable
    Private Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Public Function ObterFormasDeParcelamento(Optional ByVal id As Integer = 0, Optional ByVal dados As String = "", Optional ByVal valor As String = "") As DataTable
        Dim _Consulta As Boolean = False
        Try
            Dim s As String = ""
            With Command
                Loguin.DAL.Conexao.Conectar()
                Command.Connection = Loguin.DAL.Conexao.connection
                .CommandType = CommandType.Text
                Dim arrCampos(4, 1)
                Dim Contador As Integer = 0
                Dim Filtro As Object = ""
                arrCampos(0, 0) = "Dados Like"
                If dados.Trim <> "" Then
                    ' The @ names are only placeholders. OleDb binds by position, so the order of
                    ' the Parameters.Add calls must follow arrCampos rows 0 to 3.
                    arrCampos(0, 1) = "@Dados"
                    .Parameters.Add("@Dados", OleDbType.Char).Value = "%" & dados & "%"
                Else
                    arrCampos(0, 1) = ""
                End If
                arrCampos(1, 0) = "valor Like"
                If valor.Trim <> "" Then
                    arrCampos(1, 1) = "@valor"
                    .Parameters.Add("@valor", OleDbType.Char).Value = "%" & valor & "%"
                Else
                    arrCampos(1, 1) = ""
                End If

                Dim chave As String = "PARC"
                arrCampos(2, 0) = "chave Like"
                arrCampos(2, 1) = "@chave"
                ' The chave condition is always set, so the query has a WHERE clause even when no
                ' arguments are given.
                .Parameters.Add("@chave", OleDbType.Char).Value = "%" & chave & "%"
                arrCampos(3, 0) = "ID ="
                ' An id of 0 or less adds no ID filter.
                If Val(id) > 0 Then
                    arrCampos(3, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = id
                Else
                    arrCampos(3, 1) = ""
                End If
                Dim l As Integer
                For l = 0 To 4
                    If arrCampos(l, 1) <> "" Then
                        Contador = Contador + 1
                        Filtro = Filtro & arrCampos(l, 0) & arrCampos(l, 1) & " AND "
                    End If
                Next
                If Filtro.ToString <> "" Then
                    ' For example, dados 30 with id 0 gives a WHERE over Dados and chave, bound to
                    ' %30% and %PARC%, and Left cuts the final " AND ".
                    Filtro = "WHERE " & Left(Filtro, Len(Filtro) - 5)
                End If
                s = "Select * from KEY_LISTA  " & " " & Filtro & " order By ID"
                .CommandText = s
            End With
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
