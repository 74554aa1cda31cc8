Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoBancosOrdemPagamentoDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ' Inclusão de Código : 30/09/2011
    Public Function ObterRelacaoBancosOrdemPagamento(Optional ByVal clientebancoDescricao As String = "",
                                                     Optional ByVal clientebancoID As Integer = 0) As DataTable
        Dim Validacao As Boolean = False
        ' Returns ClienteBancoOP rows ordered by clientebancoID. A blank description or an ID of
        ' zero or less leaves out that filter.
        Try
            Dim sSql As String = ""
            With Command

                ''''''''' Definindo que a Conexão será em um Banco de Dados
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                ''''''''''Definindo que os Comandos SQL serão do Tipo Text
                .CommandType = CommandType.Text

                '---------------------------------------------------------------
                'Preenchendo Toda a estrutura de SQL para suprir a UI
                '---------------------------------------------------------------
                Dim WHERES(2, 1)
                Dim Quant_Campos As Integer = 0
                Dim MARCA_WHERE As Object = ""

                ' Definição de Descrições para a Tabela ClienteBancoOP
                WHERES(0, 0) = "clientebancoDescricao Like "
                If clientebancoDescricao.Trim <> "" Then
                    WHERES(0, 1) = "@clientebancoDescricao"
                    ' The description is matched as a substring by wrapping it in "%".
                    .Parameters.Add("@clientebancoDescricao", OleDbType.Char).Value = "%" & clientebancoDescricao.Trim & "%"
                Else
                    WHERES(0, 1) = ""
                End If

                ' Definição de Códigos para a Tabela ClienteBancoOP
                WHERES(1, 0) = "clientebancoID = "
                If Val(clientebancoID) > 0 Then
                    WHERES(1, 1) = "@clientebancoID"
                    ' OLE DB binds by position, so this parameter must follow the description
                    ' parameter, matching the clause order.
                    .Parameters.Add("@clientebancoID", OleDbType.Integer).Value = clientebancoID
                Else
                    WHERES(1, 1) = ""
                End If

                'once the search criteria including OR if any is built
                'now we should check if it has any value in it or not

                Dim i As Integer
                ' Row 2 is never set, so it is skipped.
                For i = 0 To 2
                    If WHERES(i, 1) <> "" Then
                        Quant_Campos = Quant_Campos + 1
                        MARCA_WHERE = MARCA_WHERE & WHERES(i, 0) & WHERES(i, 1) & " AND "
                    End If
                Next

                If MARCA_WHERE.ToString <> "" Then
                    ' Removes the trailing " AND "; "clientebancoID = @clientebancoID AND "
                    ' becomes "WHERE clientebancoID = @clientebancoID".
                    MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
                End If

                sSql = "Select * From ClienteBancoOP " & MARCA_WHERE & " order By ClienteBancoOP.clientebancoID"
                ''Criando uma String contendo um comando SQL
                .CommandText = sSql
                '' Populando o Command de Conexao com o Comando SQL acima
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)
            Return Dt


        Catch ex As Exception

            ' Callers get a plain Exception with only the original message; the inner exception
            ' and stack trace are not kept.
            Throw New Exception(ex.Message)
        Finally
            'fecha a conexao com o banco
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
