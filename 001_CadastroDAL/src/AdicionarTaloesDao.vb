Imports Loguin.DAL.Conexao
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one row into Talao using only the arguments that carry a value; every other column is
''' left out of the INSERT.
''' </summary>
Public Class AdicionarTaloesDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    ''' <summary>
    ''' Created once per instance, then disposed and set to Nothing in Finally, so each instance can
    ''' run AdicionarTaloes only once. Use a new instance for each call.
    ''' </summary>
    Dim Command As New OleDbCommand

    ''' <summary>
    ''' String arguments must not be Nothing, because .Trim on Nothing throws inside the Try.
    ''' Returns True on success. Any failure rolls back and is rethrown as a plain Exception
    ''' carrying only the original message, never returned as False.
    ''' </summary>
    Public Function AdicionarTaloes(Optional NBloco As Integer = 0, _
                                    Optional CBanco As Integer = 0, _
                                    Optional Folha As Integer = 0, _
                                    Optional CDestino As Integer = 0, _
                                    Optional ObsUso As String = "", _
                                    Optional DTUso As DateTime? = Nothing, _
                                    Optional usada As Boolean? = Nothing, _
                                    Optional DocOrigem As String = "", _
                                    Optional desab As Boolean? = Nothing, _
                                    Optional CopiadaFolha As String = "") As Boolean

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
                ' Rows 0 to 10. Row 10 is never filled, and its Nothing compares equal to "", so
                ' the loops skip it.
                Dim Params(10, 1) As Object
                Dim i As Integer = 0
                Dim campos As Object = ""
                Dim valores As Object = ""

                ' OLE DB "?" placeholders bind by position, so each parameter must be added in the
                ' same row order the loops below use to list the columns.
                Params(0, 0) = "NBloco"
                ' Zero or negative leaves NBloco out of the INSERT. The same holds for CBanco,
                ' Folha and CDestino.
                If Val(NBloco) > 0 Then
                    Params(0, 1) = "?"
                    .Parameters.AddWithValue("?", NBloco)
                Else
                    Params(0, 1) = ""
                End If

                Params(1, 0) = "CBanco"
                If Val(CBanco) > 0 Then
                    Params(1, 1) = "?"
                    .Parameters.AddWithValue("?", CBanco)
                Else
                    Params(1, 1) = ""
                End If

                Params(2, 0) = "Folha"
                If Val(Folha) > 0 Then
                    Params(2, 1) = "?"
                    .Parameters.AddWithValue("?", Folha)
                Else
                    Params(2, 1) = ""
                End If

                Params(3, 0) = "CDestino"
                If Val(CDestino) > 0 Then
                    Params(3, 1) = "?"
                    .Parameters.AddWithValue("?", CDestino)
                Else
                    Params(3, 1) = ""
                End If

                Params(4, 0) = "ObsUso"
                ' Blank or spaces-only text is left out. Otherwise the trimmed text is cut to 255
                ' characters.
                If ObsUso.Trim <> "" Then
                    Params(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(ObsUso.Trim, 255))
                Else
                    Params(4, 1) = ""
                End If

                Params(5, 0) = "DTUso"
                If DTUso IsNot Nothing Then
                    Params(5, 1) = "?"
                    .Parameters.AddWithValue("?", DTUso)
                Else
                    Params(5, 1) = ""
                End If

                Params(6, 0) = "usada"
                ' Only Nothing leaves the column out; False is still written. The same holds for
                ' desab.
                If usada IsNot Nothing Then
                    Params(6, 1) = "?"
                    .Parameters.AddWithValue("?", usada)
                Else
                    Params(6, 1) = ""
                End If

                Params(7, 0) = "DocOrigem"
                If DocOrigem.Trim <> "" Then
                    Params(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(DocOrigem.Trim, 20))
                Else
                    Params(7, 1) = ""
                End If

                Params(8, 0) = "[Desab]"
                If desab IsNot Nothing Then
                    Params(8, 1) = "?"
                    .Parameters.AddWithValue("?", desab)
                Else
                    Params(8, 1) = ""
                End If

                Params(9, 0) = "CopiadaFolha"
                If CopiadaFolha.Trim <> "" Then
                    Params(9, 1) = "?"
                    ' Trimmed but not cut to a length, unlike ObsUso and DocOrigem.
                    .Parameters.AddWithValue("?", CopiadaFolha.Trim)
                Else
                    Params(9, 1) = ""
                End If


                For i = 0 To 10
                    If Params(i, 1) <> "" Then
                        campos &= Params(i, 0) & ","
                    End If
                Next
                ' Drops the trailing comma, e.g. "NBloco,Folha," (13 chars) becomes
                ' "NBloco,Folha". When no field was filled, campos is "", the comma check fails
                ' and Left is never called with -1. The INSERT then has an empty column list and
                ' the database rejects it.
                Dim lenght As Integer = campos.ToString.Length - 1
                If Right(campos, 1) = "," Then
                    campos = Left(campos, lenght)
                End If


                For i = 0 To 10
                    If Params(i, 1) <> "" Then
                        valores &= Params(i, 1) & ","
                    End If
                Next
                lenght = valores.ToString.Length - 1
                If Right(valores, 1) = "," Then
                    valores = Left(valores, lenght)
                End If

                'Gerando o comando sql
                SQLCommand = ("INSERT  INTO  Talao  (" & campos & ")" & " VALUES (" & valores & ")")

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
