' Builds and runs an INSERT into Padrao_DRE that lists only the columns that have a value, binding
' one positional parameter per listed column. A two-column array pairs each column name with
' either a ? placeholder or an empty string. Two loops turn the rows marked ? into the column list
' and the values list. The insert runs in a read-committed transaction on the shared connection,
' which is closed in the Finally block.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao

Public Class AdicionarPadraoDReDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private Command As New OleDbCommand

    Public Function AdicionarPadraoDRe(ByVal Descricao As String, ByVal DCad As Date, ByVal uso As Boolean) As Boolean

        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                Dim SqlComandoInsert As String = ""
                ' Index 0 of each row holds a column name and index 1 holds ? or empty. A row
                ' whose index 1 is empty is left out of both lists.
                Dim Bvetor(0 To 3, 0 To 1) As Object
                Dim posicao As Integer = 0
                Dim CampoPreenchidos As Object = ""
                Dim ValorCampoPreenchidos As Object = ""
                Bvetor(0, 0) = "Descricao"
                ' A blank or whitespace-only description leaves out both the Descricao column and
                ' its parameter, so placeholders and parameters stay equal in number.
                If Descricao.Trim <> "" Then
                    Bvetor(0, 1) = "?"
                    .Parameters.AddWithValue("?", Descricao.ToString.Trim)
                Else
                    Bvetor(0, 1) = ""
                End If
                Bvetor(1, 0) = "DCad"
                If IsDate(DCad) Then
                    Bvetor(1, 1) = "?"
                    .Parameters.AddWithValue("?", DCad)
                Else
                    Bvetor(1, 1) = ""
                End If
                Bvetor(2, 0) = "uso"
                ' uso is always listed and always bound, so the statement never has an empty
                ' column list.
                Bvetor(2, 1) = "?"
                .Parameters.AddWithValue("?", uso)
                Dim Tamanho1 As Integer
                ' For example, with Descricao "Vendas" this loop yields "Descricao,DCad,uso,", and
                ' the next step cuts the trailing comma. With a blank description it yields
                ' "DCad,uso,".
                For countLinhas = 0 To 3
                    If Bvetor(countLinhas, 1) <> "" Then
                        CampoPreenchidos = CampoPreenchidos & Bvetor(countLinhas, 0) & ","
                    End If
                Next
                Tamanho1 = CampoPreenchidos.ToString.Length - 1
                If ExtencaoSolar.Right(CampoPreenchidos, 1) = "," Then CampoPreenchidos = ExtencaoSolar.Left(CampoPreenchidos, Tamanho1)

                ' Walks the same rows in the same order, giving "?,?,?" or "?,?". These line up
                ' with the parameters added above, since OleDb binds by position.
                For countLinhas = 0 To 3
                    If Bvetor(countLinhas, 1) <> "" Then
                        ValorCampoPreenchidos = ValorCampoPreenchidos & Bvetor(countLinhas, 1) & ","
                    End If
                Next
                Tamanho1 = ValorCampoPreenchidos.ToString.Length - 1
                If ExtencaoSolar.Right(ValorCampoPreenchidos, 1) = "," Then ValorCampoPreenchidos = ExtencaoSolar.Left(ValorCampoPreenchidos, Tamanho1)
                ' For the first example the result is INSERT INTO Padrao_DRE (Descricao,DCad,uso)
                ' VALUES (?,?,?).
                SqlComandoInsert = "INSERT  INTO  Padrao_DRE  (" & CampoPreenchidos & ")" & " VALUES (" & ValorCampoPreenchidos & ")"
                .CommandText = SqlComandoInsert
                .Transaction = _transacao
                .ExecuteNonQuery()

                .Parameters.Clear()
            End With
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            ' Undoes the insert, then rethrows only the message text of the original exception.
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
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
