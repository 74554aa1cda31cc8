Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterRelacaoANPDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ' Inclusão de Código : 12/07/2011
    Public Function ObterRelacaoANP(Optional ByVal CANP As String = "",
                                    Optional ByVal NANP As String = "") As DataTable
        Dim Validacao As Boolean = False
        ' Returns ANP rows ordered by NANP. Each non-blank argument adds a substring Like filter
        ' on CANP or NANP, and the filters are joined with AND.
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

                ' Definição de Códigos para a Tabela ANP
                WHERES(0, 0) = "CANP Like "
                If CANP.Trim <> "" Then
                    WHERES(0, 1) = "@CANP"
                    ' OLE DB binds by position, so the CANP parameter must be added before NANP,
                    ' matching the clause order.
                    .Parameters.Add("@CANP", OleDbType.Char).Value = "%" & CANP.Trim & "%"
                Else
                    WHERES(0, 1) = ""
                End If

                ' Definição de Nomes para a Tabela ANP
                WHERES(1, 0) = "NANP Like"
                If NANP.Trim <> "" Then
                    WHERES(1, 1) = "@NANP"
                    .Parameters.Add("@NANP", OleDbType.Char).Value = "%" & NANP.Trim & "%"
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
                    ' Removes the trailing " AND "; "CANP Like@CANP AND " becomes "WHERE CANP
                    ' Like@CANP".
                    MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
                End If

                sSql = "Select * From ANP " & MARCA_WHERE & " order By ANP.NANP"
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
            ' Runs on every path, so the adapter and command are disposed and Desconectar is
            ' called even after an exception.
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
