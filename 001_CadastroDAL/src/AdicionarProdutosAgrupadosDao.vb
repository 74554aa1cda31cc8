Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one row into ProdAgru linking CProd to CAgru with quantity Quant, leaving out any column
''' whose argument is not positive.
''' </summary>
Public Class AdicionarProdutosAgrupadosDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so a new instance is needed for each call.
    ''' </summary>
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' Returns True on success. Any failure rolls back and is rethrown as a plain Exception with
    ''' only the original message.
    ''' </summary>
    Public Function AdicionarProdutosAgrupados(CAgru As Integer, _
                                               CProd As Integer, _
                                               Quant As Double) As Boolean

        Dim Retorno As Boolean = False
        Try

            'Conectando Com o banco de dados
            Conectar()

            'Abrindo Transação
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                'Vinculando o comando com a conexão do banco
                .Connection = connection
                .CommandType = CommandType.Text
                Dim SQLCommand As String = ""
                ' Rows 0 to 3. Row 3 is never filled, and its Nothing compares equal to "", so the
                ' loops skip it.
                Dim Params(3, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                ' Parameters bind to "?" by position, so the add order here must match the row
                ' order used to build campos and valores.
                Params(0, 0) = "CAgru"
                If CAgru > 0 Then
                    Params(0, 1) = "?"
                    .Parameters.AddWithValue("?", CAgru)
                Else
                    Params(0, 1) = ""
                End If

                Params(1, 0) = "CProd"
                If CProd > 0 Then
                    Params(1, 1) = "?"
                    .Parameters.AddWithValue("?", CProd)
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "Quant"
                ' A fractional quantity such as 0.5 is kept. Zero or negative leaves Quant out.
                If Quant > 0 Then
                    Params(2, 1) = "?"
                    .Parameters.AddWithValue("?", Quant)
                Else
                    Params(2, 1) = ""
                End If


                For i = 0 To 3
                    If Params(i, 1) <> "" Then
                        campos &= Params(i, 0) & ","
                    End If
                Next
                ' Cuts the trailing comma, e.g. "CAgru,CProd,Quant," (18 chars) becomes
                ' "CAgru,CProd,Quant". If every argument is zero or less, campos stays "", Left is
                ' skipped and the database rejects the empty column list.
                Dim lenght As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then
                    campos = Left(campos, lenght)
                End If


                For i = 0 To 3
                    If Params(i, 1) <> "" Then
                        valores &= Params(i, 1) & ","
                    End If
                Next
                lenght = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then
                    valores = Left(valores, lenght)
                End If

                'Gerando o comando sql
                SQLCommand = ("INSERT  INTO  ProdAgru  (" & campos & ")" & " VALUES (" & valores & ")")


                'Atribuindo o comando ao objeto OleDbCommand
                .CommandText = SQLCommand

                'Atribuindo a transação que está em aberto ao OleDbCommand
                .Transaction = _transacao

                'Executando a inserção
                .ExecuteNonQuery()

                'Remove os parametros conforme estão inseridos de forma sequencial 
                .Parameters.Clear()

            End With

            'Comitando as inserções no Banco de dados
            _transacao.Commit()

            'Alterando o valor do retorno
            _retvalor = True

            'Alterando a variável de retorno
            Retorno = True


        Catch ex As Exception

            'Solicitando o cancelamento das transações em andamento
            _transacao.Rollback()

            'Erro ao efetuar a inclusão de dados
            Throw New Exception(ex.Message)

        Finally

            'Verificando se existe alguma transação em andamento
            'Se existir ele exclui
            If _transacao IsNot Nothing Then

                'Destruindo o objeto transaction
                _transacao.Dispose()

                'Atribuindo um valor nulo ao objeto Transaction
                _transacao = Nothing
            End If

            'Verificando se o OleDbCommand foi alocado com alguma informação
            'Se houver ele limpa os objetos.
            If Command IsNot Nothing Then

                'Cancelando o comando
                Command.Cancel()

                'Destruindo o objeto
                Command.Dispose()

                'Atribuindo um valor nulo ao objeto Command
                Command = Nothing
            End If

            'Chamando o garbage collector 
            GC.Collect()

            'Desconectando do banco de dados
            Desconectar()
        End Try

        'Retornando verdadeiro ou falso
        Return Retorno

    End Function

End Class
