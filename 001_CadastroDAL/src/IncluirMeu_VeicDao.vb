Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one MEU_VEIC row. Only a positive cclifor and non-blank text fields are written. Ativo
''' is written every time, so the column list is never empty.
''' </summary>
Public Class IncluirMeu_VeicDao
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


    Public Function IncluirMeu_Veic(CVeic As Integer, NVeic As String, Optional Placa As String = "", Optional Chassi As String = "", Optional Renavan As String = "", Optional AnoModelo As String = "", Optional Obs As String = "", Optional Ativo As Boolean = True, Optional cclifor As Integer = Nothing) As Boolean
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
                Dim NumeroColunas As Integer = 8
                'DEFINIÇÃO DA VARIAVEL STRING QUE CONTERA O COMANDO A SER EXECUTADO 
                Dim ComandoSql As String = ""
                'DEFINIÇÃO E CONSTRUCAO DAS MATRIZ BIDIMENCIONAL PARA GUARDAR OS PARAMETROS INPUT A SER LIDO
                Dim _MatrizParametro(NumeroColunas, 1) As Object
                'CONTADOR PARA SER UTILIZADO NO LAÇO FOR
                Dim indf, indf2, totalstring As Integer
                ' obje collects column names and obje2 collects placeholders. VB array bounds are
                ' inclusive, so the matrix has 9 rows. Only rows 0 to 7 are filled; row 8 stays
                ' Nothing, which VB compares equal to "", so the loops skip it.
                Dim obje As Object = ""
                Dim obje2 As Object = ""


                ' DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER UM CAMPO DA TABELA  ID CLifor integer 
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,0] COM NOME DO CAMPO CORRESPONDENTE DO BD
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,1] COM oVALOR A SER PERSISTIDO
                _MatrizParametro(0, 0) = "cclifor"
                ' cclifor defaults to Nothing, which is 0 for an Integer. An omitted, zero or
                ' negative value therefore leaves the column out.
                If (cclifor > 0) Then
                    _MatrizParametro(0, 1) = "?"
                    .Parameters.AddWithValue("?", cclifor)
                Else
                    _MatrizParametro(0, 1) = ""
                End If

                _MatrizParametro(1, 0) = "NVeic"
                ' NVeic must not be Nothing, since Trim is called on it. The optional text
                ' arguments default to "" and are left out when blank.
                If (NVeic.Trim <> "") Then
                    _MatrizParametro(1, 1) = "?"
                    ' The value is trimmed before cutting, so all 100 characters can hold text.
                    .Parameters.AddWithValue("?", Left(NVeic.ToString.Trim, 100))
                Else
                    _MatrizParametro(1, 1) = ""
                End If

                _MatrizParametro(2, 0) = "Placa"
                If (Placa.Trim <> "") Then
                    _MatrizParametro(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Placa.ToString.Trim, 10))
                Else
                    _MatrizParametro(2, 1) = ""
                End If

                _MatrizParametro(3, 0) = "Chassi"
                If (Chassi.Trim <> "") Then
                    _MatrizParametro(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Chassi.ToString.Trim, 100))
                Else
                    _MatrizParametro(3, 1) = ""
                End If

                _MatrizParametro(4, 0) = "Renavan"
                If (Renavan.Trim <> "") Then
                    _MatrizParametro(4, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Renavan.ToString.Trim, 50))
                Else
                    _MatrizParametro(4, 1) = ""
                End If

                _MatrizParametro(5, 0) = "AnoModelo"
                If (AnoModelo.Trim <> "") Then
                    _MatrizParametro(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(AnoModelo.ToString.Trim, 15))
                Else
                    _MatrizParametro(5, 1) = ""
                End If

                _MatrizParametro(6, 0) = "Obs"
                If (Obs.Trim <> "") Then
                    _MatrizParametro(6, 1) = "?"
                    ' Obs is written at any length.
                    .Parameters.AddWithValue("?", Obs.ToString.Trim)
                Else
                    _MatrizParametro(6, 1) = ""
                End If

                _MatrizParametro(7, 0) = "Ativo"
                ' Parameters must be added in the same order as the matrix rows, because OLE DB
                ' binds each ? by position, not by name.
                _MatrizParametro(7, 1) = "?"
                .Parameters.AddWithValue("?", Ativo)


                'FIM DA DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER PREENCHIDA COM UM CAMPO DA TABELA, CONTENDO O NOME DA COLUMA E O VALOR A SER INCLIDO NO BD


                'PARA CONTRUIR A STRING DE COLUNAS UTILIZO UM FOR PARA LER AS AS COLUNAS DA MATRIZ QUE NÃO FORAM PREENCHIDAS COM ""

                For indf = 0 To NumeroColunas

                    If (_MatrizParametro(indf, 1) <> "") Then
                        obje = obje & _MatrizParametro(indf, 0) & ","
                    End If

                Next indf
                ' Example: NVeic "Van" and Placa "ABC1234" with the rest blank give
                ' "NVeic,Placa,Ativo," of length 18. totalstring is then 17, and the trailing
                ' comma is cut.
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

                ComandoSql = "INSERT  INTO  MEU_VEIC  (" & obje & ")" & " VALUES (" & obje2 & ")"
                ' That example becomes "INSERT INTO MEU_VEIC (NVeic,Placa,Ativo) VALUES (?,?,?)"
                ' with three parameters.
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
