Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one phone number for a customer into CLI_FONES, writing only the columns whose arguments
''' carry a value.
''' </summary>
Public Class AdicionarTelefoneClienteDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so IncluirTelefone works once per instance.
    ''' </summary>
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' Tipo and Fone must not be Nothing, because .Trim on Nothing throws inside the Try. Returns
    ''' True on success. Failures roll back and are rethrown with only the original message.
    ''' </summary>
    Public Function IncluirTelefone(CClifor As Integer, Tipo As String, Fone As String) As Boolean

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
                ' Rows 0 to 3. Row 3 stays Nothing, which compares equal to "", so it is skipped.
                Dim Params(3, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                ' "?" placeholders bind by position, so parameters are added in the same row order
                ' the loops use to list the columns.
                Params(0, 0) = "CClifor"
                If Val(CClifor) > 0 Then
                    Params(0, 1) = "?"
                    .Parameters.AddWithValue("?", CClifor)
                Else
                    Params(0, 1) = ""
                End If

                ' The Tipo argument goes to column TipoFone, trimmed and cut to 30 characters.
                ' Fone is cut to 50.
                Params(1, 0) = "TipoFone"
                If Tipo.Trim <> "" Then
                    Params(1, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Tipo.Trim, 30))
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "Fone"
                If Fone.Trim <> "" Then
                    Params(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Fone.Trim, 50))
                Else
                    Params(2, 1) = ""
                End If

                For i = 0 To 3
                    If Params(i, 1) <> "" Then
                        campos &= Params(i, 0) & ","
                    End If
                Next
                ' Removes the trailing comma, e.g. "CClifor,Fone," (13 chars) becomes
                ' "CClifor,Fone". If nothing was filled, campos is "" and Left is not reached.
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
                SQLCommand = ("INSERT  INTO  CLI_FONES  (" & campos & ")" & " VALUES (" & valores & ")")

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
