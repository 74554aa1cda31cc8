Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one MotivoDesligamento row from a single reason text.
''' </summary>
Public Class IncluirMotivoDesligamentoDao
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private Command As New OleDbCommand

    '**********************************************************************
    '* EM RESUMO:
    '* ESTA FUNÇÃO ESTA PREPARADA PARA RECEBER QUANTOS PARAMETROS DE 
    '* CAMPOS FOREM NECESSÁRIOS NO ARRAY DE CAMPOS
    '* ESTA FUNÇÃO FAZ A VERIFICACAO DE CADA PARAMETRO VERIFICANDO SE EXISTE
    '* VALOR PORTANTO SE EXISTIR ELA RECEBE O CONTEUDO DO PARAMETRO CASO 
    '* SEJA NULO O TRATA COM VALOR VAZIO. ESTE ALOROTMO NÃO PERMITE EFETUAR
    '* A CONSULTA SEM QUE EXISTA ALGUM PARAMETRO.
    '* DESTA MANERIA OS CAMPOS DE PK E AK PODEM SER PREENCHIDOS GERANDO
    '* A CONSULT POR PK OU AK CASO OS CAMPOS SEJAM PREENCHIDOS
    '**********************************************************************


    Public Function IncluirMotivoDesligamento(motivo As String) As Boolean
        Try
            'PASSO 1 - ABERTURA DA CONEXAO
            Conectar()
            'PASSO 2 - INICIALIZO A TRANSAÇÃO
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            'PASSO 3 - CONTINUO PREENCHENDO O OBJETO COMMAND COM OS DADOS NECESSÁRIOS PARA PERSISTENCIA
            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                'DEFINIÇÃO DA QUANTIDADE DE COLUNAS PARA MATRIZ
                Dim NumeroColunas As Integer = 1
                'DEFINIÇÃO DA VARIAVEL STRING QUE CONTERA O COMANDO A SER EXECUTADO 
                Dim ComandoSql As String = ""
                'DEFINIÇÃO E CONSTRUCAO DAS MATRIZ BIDIMENCIONAL PARA GUARDAR OS PARAMETROS INPUT A SER LIDO
                Dim _MatrizParametro(NumeroColunas, 1) As Object
                'CONTADOR PARA SER UTILIZADO NO LAÇO FOR
                Dim indf, indf2, totalstring As Integer
                ' VB array bounds are inclusive, so the matrix has 2 rows. Only row 0 is filled;
                ' row 1 stays Nothing, which VB compares equal to "", so the loops skip it.
                Dim obje As Object = ""
                Dim obje2 As Object = ""


                ' DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER UM CAMPO DA TABELA  ID CLifor integer 
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,0] COM NOME DO CAMPO CORRESPONDENTE DO BD
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,1] COM oVALOR A SER PERSISTIDO
                _MatrizParametro(0, 0) = "motivo"
                ' motivo must not be Nothing, since Trim is called on it. A blank reason leaves
                ' both lists empty, so the statement has no column to write.
                If (motivo.Trim <> "") Then
                    _MatrizParametro(0, 1) = "?"
                    ' The value is trimmed before it is cut to 200 characters.
                    .Parameters.AddWithValue("?", Left(motivo.ToString.Trim, 200))
                Else
                    _MatrizParametro(0, 1) = ""
                End If

                'FIM DA DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER PREENCHIDA COM UM CAMPO DA TABELA, CONTENDO O NOME DA COLUMA E O VALOR A SER INCLIDO NO BD


                'PARA CONTRUIR A STRING DE COLUNAS UTILIZO UM FOR PARA LER AS AS COLUNAS DA MATRIZ QUE NÃO FORAM PREENCHIDAS COM ""

                For indf = 0 To NumeroColunas

                    If (_MatrizParametro(indf, 1) <> "") Then
                        obje = obje & _MatrizParametro(indf, 0) & ","
                    End If

                Next indf
                ' For the single filled row, obje is "motivo," of length 7, so totalstring is 6
                ' and Left keeps "motivo". With an empty list this is -1, and the comma check
                ' stops Left from receiving it.
                totalstring = obje.ToString.Length - 1

                If (Right(obje, 1) = ",") Then
                    obje = Left(obje, totalstring)
                End If

                'FIM DA DEFINIÇÃO DA CONSTRUCAO DA STRING DE COLUNAS


                'PARA CONTRUIR A STRING DE VALORES A SER INCLUIDOS UTILIZO UM FOR PARA LER AS AS COLUNAS DA MATRIZ QUE NÃO FORAM PREENCHIDAS COM ""

                For indf2 = 0 To NumeroColunas

                    If (_MatrizParametro(indf2, 1) <> "") Then
                        obje2 = obje2 & _MatrizParametro(indf2, 1) & ","
                    End If

                Next indf2
                totalstring = obje2.ToString.Length - 1

                If (Right(obje2, 1) = ",") Then
                    obje2 = Left(obje2, totalstring)
                End If

                'FIM DA CONSTRUCAO DA STRING COM VALRES

                ComandoSql = "INSERT  INTO  MotivoDesligamento  (" & obje & ")" & " VALUES (" & obje2 & ")"
                ' When a reason is given, the text is "INSERT INTO MotivoDesligamento (motivo)
                ' VALUES (?)", bound to one parameter.
                .CommandText = ComandoSql
                'FIM DA CONTRUCAO  DO COMANDOSQL

                .Transaction = _transacao
                'PASSO 4 - EXECUTO O COMANDO PARA PERSISTIR
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'PASSO 5 - COMMIT DA TRANSAÇÃO
            _transacao.Commit()
            _retvalor = True
            Return True
        Catch ex As Exception
            'PASSO 6 - ROLLBACK DA TRANSAÇÃO EM CASO DE ERRO
            _transacao.Rollback()
            'PASSO 7 - LANÇO A EXECEÇÃO CASO OCORRA PARA O FORM PRINCIPAL TRATAR
            Throw New Exception(ex.Message)
        Finally
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If
            ' Command is released and set to Nothing here, so each instance runs one insert.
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
