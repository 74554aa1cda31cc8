' Lists rows of CPRodForn, each joined with the product name from PRODUTO and the name from
' CLIFOR, filtered by whichever of party code, product code and supplier product code the caller
' passes. Filters are collected as rows of Colunas_Tabela, and their parameters are added in the
' same order the WHERE text is written. The resulting DataTable is ordered by CPRodForn.ID.
Imports Key.Entidades
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

Public Class ObterRelacaoProdXMLDao
    Dim Dt As DataTable
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter

    Public Function ObterProdXML(Optional ByVal CClifor As Integer = 0, Optional ByVal CPRod As Integer = 0, _
                                Optional ByVal CPRodForn As String = "") As DataTable
        Try

            Dim query As String = ""
            With Command
                Conectar()
                .Connection = connection
                .CommandType = CommandType.Text
                Dim Colunas_Tabela(3, 1) As Object
                Dim cont As Integer = 0
                Dim where As Object = ""
                Colunas_Tabela(0, 0) = "ID="
                ' CClifor filters the ID column, the same column the CLIFOR join matches on
                ' CCLIFOR; zero or less means no filter.
                If Val(CClifor) > 0 Then
                    Colunas_Tabela(0, 1) = "@ID"
                    .Parameters.Add("@ID", OleDbType.Integer).Value = CClifor
                Else
                    Colunas_Tabela(0, 1) = ""
                End If
                Colunas_Tabela(1, 0) = "CPRodForn.CPRod="
                If Val(CPRod) > 0 Then
                    Colunas_Tabela(1, 1) = "@CPRod"
                    .Parameters.Add("@CPRod", OleDbType.Integer).Value = CPRod
                Else
                    Colunas_Tabela(1, 1) = ""
                End If
                Colunas_Tabela(2, 0) = "CPRodForn.CPRodForn ="
                ' The supplier product code is compared exactly after trimming, not with Like.
                If CPRodForn.Trim <> "" Then
                    Colunas_Tabela(2, 1) = "@CPRodForn"
                    .Parameters.Add("@CPRodForn", OleDbType.Char).Value = CPRodForn.Trim
                Else
                    Colunas_Tabela(2, 1) = ""
                End If


                ' Row 3 is never set and stays Nothing, which compares equal to "" and drops out.
                For i As Integer = 0 To 3
                    If Colunas_Tabela(i, 1) <> "" Then
                        cont = cont + 1
                        where = where & Colunas_Tabela(i, 0) & Colunas_Tabela(i, 1) & " AND "
                    End If
                Next
                ' With only CPRod 3, the clause is "WHERE CPRodForn.CPRod=@CPRod" after the
                ' trailing " AND " is removed.
                If where.ToString <> "" Then where = "WHERE " & Left(where, Len(where) - 5)
                ' Both joins are LEFT JOINs, so rows without a matching product or party still
                ' return, with NProd or NCLifor null. The first join is parenthesised so the
                ' second can follow it.
                query = "SELECT CPRodForn.*,CLIFOR.NCLifor,Produto.NProd " & _
                "from (CPRodForn LEFT JOIN PRODUTO ON PRODUTO.CProd=CPRodForn.CProd) " & _
                "LEFT JOIN CLIFOR ON CLIFOR.CCLIFOR=CPRodForn.ID " & where & " order by CPRodForn.ID"



                .CommandText = query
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
            Desconectar()

        End Try
    End Function

End Class
