' Gathers the rows whose Sinc is false from three tables (clients, order headers and order
' products) and returns them together in one DataSet, with the tables named CLIENTES, PEDIDOS and
' PRODUTOS_PEDIDOS. One command is reused for the three selects, changing only its text, with a
' new adapter for each fill. Finally disposes the adapter held in da and the command, then
' disconnects.
Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoAppDao

    Private dadosCli As DataTable
    Private dadosDetPed As DataTable
    Private dadosProdPed As DataTable
    Private relacao As New DataSet
    Dim Command As New OleDbCommand ' Definindo que a Conexão será em um Banco de Dados
    Dim da As OleDbDataAdapter = Nothing


    Public Function ObterRelacaoApp() As DataSet
        Try
            '-----------Clientes--------------
            relacao.Clear()
            ' A new DataSet is made on each call, since a DataTable can belong to only one DataSet
            ' and the fresh tables below are added to it.
            relacao = New DataSet()
            dadosCli = New DataTable
            dadosDetPed = New DataTable
            dadosProdPed = New DataTable

            Dim Str_sql As String = ""

            Command = New OleDbCommand
            Conexao.Conectar()
            Command.Connection = Conexao.connection
            Str_sql = "SELECT * FROM TBClientesSAppinc where Sinc=false"

            Command.CommandText = Str_sql
            da = New OleDbDataAdapter(Command)

            dadosCli = New DataTable
            da.Fill(dadosCli)
            ' The table names set here are the keys by which the returned DataSet exposes its
            ' tables.
            dadosCli.TableName = "CLIENTES"

            '----------CABECALHOS------------
            Str_sql = "SELECT * FROM TBPedidosAppSinc where Sinc=false"

            Command.CommandText = Str_sql
            da = New OleDbDataAdapter(Command)

            dadosDetPed = New DataTable
            da.Fill(dadosDetPed)
            dadosDetPed.TableName = "PEDIDOS"

            '--------------------------------

            '-------PRODUTOS DO PEDIDO-------
            Str_sql = "SELECT * FROM TBProdutosPedidoAppSinc where Sinc=false"

            Command.CommandText = Str_sql
            da = New OleDbDataAdapter(Command)

            dadosProdPed = New DataTable
            da.Fill(dadosProdPed)
            dadosProdPed.TableName = "PRODUTOS_PEDIDOS"
            '--------------------------------

            relacao.Tables.Add(dadosCli)         ''Adiciona a tabela de clientes no dataset
            relacao.Tables.Add(dadosDetPed)      ''Adiciona a tabela de pedidos no dataset
            relacao.Tables.Add(dadosProdPed)     ''Adiciona a tabela de produtos no dataset

            Return relacao
        Catch ex As Exception
            ' Only the message is kept; the original exception type and stack trace are lost to
            ' the caller.
            Throw New Exception(ex.Message)
        Finally
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If Not (Command Is Nothing) Then
                Command.Cancel()
                Command.Dispose()
                Command = Nothing
            End If
            GC.Collect()
            Conexao.Desconectar()

        End Try

    End Function
End Class
