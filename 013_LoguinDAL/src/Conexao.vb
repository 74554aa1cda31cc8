Imports System.Data.OleDb
Imports StringDeConecao

''' <summary>
''' The program's one database connection, shared by every DAO. Conectar opens it on the
''' connection string that the program sets in LinhaDeConexao (frmMenu sets it when a company is
''' chosen); Desconectar closes it. A module, so callers that import Loguin.DAL use connection,
''' Conectar and Desconectar unqualified, and C# callers see them as static members.
''' </summary>
Public Module Conexao

    Public connection As OleDbConnection

    ''' <summary>
    ''' Opens the connection. One that is already open stays open, so a DAO called from inside
    ''' another one's work shares it. A closed one takes the current connection string first, so a
    ''' change of company reaches the next Conectar.
    ''' </summary>
    Public Sub Conectar()
        If connection Is Nothing Then
            connection = New OleDbConnection()
        End If
        If connection.State = ConnectionState.Open Then Exit Sub
        If connection.State <> ConnectionState.Closed Then connection.Close()
        connection.ConnectionString = LinhaDeConexao.StringDeConexaoDoSistema
        connection.Open()
    End Sub

    ''' <summary>
    ''' Closes the connection. Its connection string stays, for callers that read it afterwards.
    ''' </summary>
    Public Sub Desconectar()
        If connection IsNot Nothing AndAlso connection.State <> ConnectionState.Closed Then
            connection.Close()
        End If
    End Sub

End Module
