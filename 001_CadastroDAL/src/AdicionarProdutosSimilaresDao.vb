Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one row into PRODSIMIL pairing CProd with a similar product, leaving out columns whose
''' arguments are zero, negative or blank.
''' </summary>
Public Class AdicionarProdutosSimilaresDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Disposed and set to Nothing in Finally, so each instance handles a single call.
    ''' </summary>
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' RSimil and NSimil must not be Nothing. Returns True on success. Failures roll back and come
    ''' back as a plain Exception with only the original message.
    ''' </summary>
    Public Function AdicionarProdutosSimilares(CProd As Integer, _
                                               CSimil As Integer, _
                                               RSimil As String, _
                                               NSimil As String) As Boolean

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
                ' Rows 0 to 4. Row 4 is never filled, and its Nothing compares equal to "", so it
                ' is skipped.
                Dim Params(4, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                ' The "?" placeholders bind by position, so the add order must follow the row
                ' order.
                Params(0, 0) = "CProd"
                If CProd > 0 Then
                    Params(0, 1) = "?"
                    .Parameters.AddWithValue("?", CProd)
                Else
                    Params(0, 1) = ""
                End If

                Params(1, 0) = "CSimil"
                If CSimil > 0 Then
                    Params(1, 1) = "?"
                    .Parameters.AddWithValue("?", CSimil)
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "RSimil"
                If RSimil.Trim <> "" Then
                    Params(2, 1) = "?"
                    ' Trimmed and cut to 20 characters. NSimil below is cut to 50.
                    .Parameters.AddWithValue("?", Left(RSimil.ToString.Trim, 20))
                Else
                    Params(2, 1) = ""
                End If

                Params(3, 0) = "NSimil"
                If NSimil.Trim <> "" Then
                    Params(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(NSimil.ToString.Trim, 50))
                Else
                    Params(3, 1) = ""
                End If


                For i = 0 To 4
                    If Params(i, 1) <> "" Then
                        campos &= Params(i, 0) & ","
                    End If
                Next
                ' Drops the trailing comma, e.g. "CProd,CSimil," (13 chars) becomes
                ' "CProd,CSimil". With no filled field, campos is "", Left is skipped and the
                ' database rejects the empty INSERT.
                Dim lenght As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then
                    campos = Left(campos, lenght)
                End If


                For i = 0 To 4
                    If Params(i, 1) <> "" Then
                        valores &= Params(i, 1) & ","
                    End If
                Next
                lenght = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then
                    valores = Left(valores, lenght)
                End If

                'Gerando o comando sql
                SQLCommand = ("INSERT  INTO  PRODSIMIL  (" & campos & ")" & " VALUES (" & valores & ")")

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
