Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoCFOPDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    ' Inclusão de Código : 16/08/2013
    Public Function ObterRelacaoCFOP(Optional ByVal CCFOP As String = "",
                                    Optional ByVal NCFOP As String = "",
                                    Optional ByVal IniciaCom As String = "") As DataTable
        ' Returns CFOP rows ordered by CCFOP, always leaving out rows whose NCFOP is empty text.
        ' CCFOP and NCFOP filter by substring, and IniciaCom filters by the first character of
        ' CCFOP.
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
                Dim WHERES(4, 1)
                Dim Quant_Campos As Integer = 0
                Dim MARCA_WHERE As Object = ""

                ' Definição de Códigos para a Tabela CFOP
                WHERES(0, 0) = "CCFOP Like"
                If CCFOP.Trim <> "" Then
                    WHERES(0, 1) = "@CCFOP"
                    ' OLE DB binds by position, so parameters must be added in the same order as
                    ' the WHERES rows they fill.
                    .Parameters.Add("@CCFOP", OleDbType.Char).Value = "%" & CCFOP.Trim & "%"
                Else
                    WHERES(0, 1) = ""
                End If

                ' Definição de Nomes para a Tabela CFOP
                WHERES(1, 0) = "NCFOP Like"
                If NCFOP.Trim <> "" Then
                    WHERES(1, 1) = "@NCFOP"
                    .Parameters.Add("@NCFOP", OleDbType.Char).Value = "%" & NCFOP.Trim & "%"
                Else
                    WHERES(1, 1) = ""
                End If

                ' This condition is always present, so the WHERE clause is never empty for this
                ' query.
                WHERES(2, 0) = "NCFOP <>"
                ' The empty-text literal goes straight into the SQL and is not a parameter.
                WHERES(2, 1) = "''"


                '------------------------inicio campo de filtragem extrangeiro------------------------------------------
                If IniciaCom.Trim <> "" Then
                    '' extrangeiro
                    WHERES(3, 0) = "left(CCFOP,1) ="
                    If IniciaCom.Trim = "" Then
                        WHERES(3, 1) = ""
                    Else
                        WHERES(3, 1) = "@CCFOP"
                        ' The value is compared with left(CCFOP,1), so only a one-character
                        ' IniciaCom can match; "5" matches codes beginning with 5.
                        .Parameters.Add("@CCFOP", OleDbType.Char).Value = IniciaCom.Trim + ""
                    End If
                Else
                    WHERES(3, 1) = ""
                End If
                '------------------------fim campo de filtragem extrangeiro------------------------------------------

                'once the search criteria including OR if any is built
                'now we should check if it has any value in it or not

                Dim i As Integer
                ' Row 4 is never set, so it is skipped.
                For i = 0 To 4
                    If WHERES(i, 1) <> "" Then
                        Quant_Campos = Quant_Campos + 1
                        MARCA_WHERE = MARCA_WHERE & WHERES(i, 0) & WHERES(i, 1) & " AND "
                    End If
                Next

                If MARCA_WHERE.ToString <> "" Then
                    ' Removes the trailing " AND "; with no arguments, "NCFOP <>'' AND " becomes
                    ' "WHERE NCFOP <>''".
                    MARCA_WHERE = "WHERE " & Left(MARCA_WHERE, Len(MARCA_WHERE) - 5)
                End If

                sSql = "SELECT * FROM CFOP " & MARCA_WHERE & "  ORDER BY CFOP.CCFOP  "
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
