Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterProdutosAgrupadosDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ''' <summary>
    ''' Returns ProdAgru rows with FISICO and NPROD from PRODUTO, ordered by ProdAgru.ID. A CAgru of
    ''' zero or less adds no WHERE clause, so every row is returned.
    ''' </summary>
    Public Function ObterProdutosAgrupados(Optional ByVal CAgru As Integer = 0) As DataTable
        '_________________________________________________________
        '
        'Agrup.CAgru Codigo da Tabela Agrupadora de produtos
        'ProdAgru.*    Codigo,Descrição,Fator,Unidade do Pai ,CPROD,Fisico Fictício,NomeProd,Percentual da Estrutura,Unidade,Codigo de Barras,CComposto 
        '_________________________________________________________
        Dim sWhere As New List(Of String)
        Try
            Command = New OleDbCommand ' Definindo que a Conexão será em um Banco de Dados
            Dim sSql As String = ""
            With Command
                '''' Definindo que a Conexão será em um Banco de Dados
                '' Definindo que os Comandos SQL serão do Tipo Text
                Conexao.Conectar()
                Command.Connection = Conexao.connection
                .CommandType = CommandType.Text
                '---------------------------------------------------------------
                'Preenchendo Toda a estrutura de SQL para suprir a UI
                '---------------------------------------------------------------
                Dim WHERES(1, 1)
                Dim Quant_Campos As Integer = 0
                Dim MARCA_WHERE As Object = ""
                '1-Numero
                WHERES(0, 0) = "CAgru="
                ' The filter and its parameter are added together only for a positive code, so the
                ' placeholder and the parameter list stay in step.
                If Val(CAgru) > 0 Then
                    WHERES(0, 1) = "@CAgru"
                    .Parameters.Add("@CAgru", OleDbType.Integer).Value = CAgru
                Else
                    WHERES(0, 1) = ""
                End If

                'once the search criteria including OR if any is built
                'now we should check if it has any value in it or not

                Dim i As Integer
                For i = 0 To 1
                    If WHERES(i, 1) <> "" Then
                        Quant_Campos = Quant_Campos + 1
                        MARCA_WHERE = MARCA_WHERE & WHERES(i, 0) & WHERES(i, 1) & " AND "
                    End If
                Next

                If MARCA_WHERE.ToString <> "" Then
                    ' Each kept condition ends with " AND ", so the last five characters are
                    ' dropped; "CAgru=@CAgru AND " becomes "WHERE CAgru=@CAgru".
                    MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
                End If

                ' LEFT JOIN keeps grouped rows whose CPROD has no PRODUTO match; FISICO and NPROD
                ' are null for them.
                sSql = "Select ProdAgru.*,PRODUTO.FISICO,PRODUTO.NPROD From ProdAgru LEFT JOIN PRODUTO ON PRODUTO.CPROD = ProdAgru.CPROD  " & MARCA_WHERE & " order By ProdAgru.ID"

                ''Criando uma String contendo um comando SQL
                .CommandText = sSql
                '' Populando o Command de Conexao com o Comando SQL acima
            End With

            da = New OleDbDataAdapter(Command)
            Dt = New DataTable
            da.Fill(Dt)

            Return Dt
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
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
