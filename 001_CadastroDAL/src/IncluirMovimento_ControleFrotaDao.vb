Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Inserts one Manutencao_Meu_Veic row and writes each argument only when it is set.
''' </summary>
Public Class IncluirMovimento_ControleFrotaDao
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


    Public Function IncluirMovimento_ControleFrota(CVeic As Integer, Optional DMov As DateTime = Nothing, Optional Doc As String = "", Optional Tipo As String = "", Optional KM_U As Double = Nothing, Optional KM_R As Double = Nothing, Optional HR_U As String = "", Optional HR_R As String = "", Optional Produto_Servico As String = "", Optional UN As String = "", Optional VUN As Double = Nothing, Optional VTot As Double = Nothing, Optional DGarantia As DateTime? = Nothing, Optional CFunc As Integer = Nothing, Optional Quant As Double = Nothing) As Boolean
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
                Dim NumeroColunas As Integer = 15
                'DEFINIÇÃO DA VARIAVEL STRING QUE CONTERA O COMANDO A SER EXECUTADO 
                Dim ComandoSql As String = ""
                'DEFINIÇÃO E CONSTRUCAO DAS MATRIZ BIDIMENCIONAL PARA GUARDAR OS PARAMETROS INPUT A SER LIDO
                Dim _MatrizParametro(NumeroColunas, 1) As Object
                'CONTADOR PARA SER UTILIZADO NO LAÇO FOR
                Dim indf, indf2, totalstring As Integer
                ' obje collects column names and obje2 collects placeholders. VB array bounds are
                ' inclusive, so the matrix has 16 rows. Rows 0 to 14 are filled; row 15 stays
                ' Nothing, which VB compares equal to "", so the loops skip it.
                Dim obje As Object = ""
                Dim obje2 As Object = ""


                ' DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER UM CAMPO DA TABELA  ID CLifor integer 
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,0] COM NOME DO CAMPO CORRESPONDENTE DO BD
                ' CADA COLUNA DA MATRIZ DEVE SER PREENCHIDA COM [0,1] COM oVALOR A SER PERSISTIDO
                _MatrizParametro(0, 0) = "CVeic"
                ' Optional Integer and Double arguments default to Nothing, which is 0. An
                ' omitted, zero or negative CVeic, KM_U, KM_R, VUN, VTot, CFunc or Quant leaves
                ' its column out, so a real 0 cannot be stored this way.
                If (CVeic > 0) Then
                    _MatrizParametro(0, 1) = "?"
                    .Parameters.AddWithValue("?", CVeic)
                Else
                    _MatrizParametro(0, 1) = ""
                End If

                _MatrizParametro(1, 0) = "DMov"
                If (IsDate(DMov)) Then
                    _MatrizParametro(1, 1) = "?"
                    .Parameters.AddWithValue("?", DMov)
                Else
                    _MatrizParametro(1, 1) = ""
                End If

                _MatrizParametro(2, 0) = "Doc"
                ' Text arguments must not be Nothing, since Trim is called on them. They default
                ' to "", and blank ones are left out.
                If (Doc.Trim <> "") Then
                    _MatrizParametro(2, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Doc.ToString.Trim, 20))
                Else
                    _MatrizParametro(2, 1) = ""
                End If

                _MatrizParametro(3, 0) = "Tipo"
                If (Tipo.Trim <> "") Then
                    _MatrizParametro(3, 1) = "?"
                    .Parameters.AddWithValue("?", Left(Tipo.ToString.Trim, 20))
                Else
                    _MatrizParametro(3, 1) = ""
                End If

                _MatrizParametro(4, 0) = "Produto_Servico"
                If (Produto_Servico.Trim <> "") Then
                    _MatrizParametro(4, 1) = "?"
                    ' Produto_Servico is written at any length, unlike the other text fields.
                    .Parameters.AddWithValue("?", Produto_Servico.ToString.Trim)
                Else
                    _MatrizParametro(4, 1) = ""
                End If

                _MatrizParametro(5, 0) = "UN"
                If (UN.Trim <> "") Then
                    _MatrizParametro(5, 1) = "?"
                    .Parameters.AddWithValue("?", Left(UN.ToString.Trim, 5))
                Else
                    _MatrizParametro(5, 1) = ""
                End If

                _MatrizParametro(6, 0) = "HR_U"
                If (HR_U.Trim <> "") Then
                    _MatrizParametro(6, 1) = "?"
                    .Parameters.AddWithValue("?", Left(HR_U.ToString.Trim, 20))
                Else
                    _MatrizParametro(6, 1) = ""
                End If

                _MatrizParametro(7, 0) = "HR_R"
                If (HR_R.Trim <> "") Then
                    _MatrizParametro(7, 1) = "?"
                    .Parameters.AddWithValue("?", Left(HR_R.ToString.Trim, 20))
                Else
                    _MatrizParametro(7, 1) = ""
                End If

                ' The rows do not follow the signature order; KM_U comes after HR_R. Each
                ' AddWithValue must stay in the same order as its row, because OLE DB binds every
                ' ? by position.
                _MatrizParametro(8, 0) = "KM_U"
                If (KM_U > 0) Then
                    _MatrizParametro(8, 1) = "?"
                    .Parameters.AddWithValue("?", KM_U)
                Else
                    _MatrizParametro(8, 1) = ""
                End If

                _MatrizParametro(9, 0) = "KM_R"
                If (KM_R > 0) Then
                    _MatrizParametro(9, 1) = "?"
                    .Parameters.AddWithValue("?", KM_R)
                Else
                    _MatrizParametro(9, 1) = ""
                End If


                _MatrizParametro(10, 0) = "VUN"
                If (VUN > 0) Then
                    _MatrizParametro(10, 1) = "?"
                    .Parameters.AddWithValue("?", VUN)
                Else
                    _MatrizParametro(10, 1) = ""
                End If

                _MatrizParametro(11, 0) = "VTot"
                If (VTot > 0) Then
                    _MatrizParametro(11, 1) = "?"
                    .Parameters.AddWithValue("?", VTot)
                Else
                    _MatrizParametro(11, 1) = ""
                End If

                _MatrizParametro(12, 0) = "DGarantia"
                ' DGarantia is nullable, so an omitted date is told apart from a given one by
                ' HasValue rather than by a value test.
                If (DGarantia.HasValue) Then
                    _MatrizParametro(12, 1) = "?"
                    .Parameters.AddWithValue("?", DGarantia)
                Else
                    _MatrizParametro(12, 1) = ""
                End If

                _MatrizParametro(13, 0) = "CFunc"
                If (CFunc > 0) Then
                    _MatrizParametro(13, 1) = "?"
                    .Parameters.AddWithValue("?", CFunc)
                Else
                    _MatrizParametro(13, 1) = ""
                End If

                _MatrizParametro(14, 0) = "Quant"
                If (Quant > 0) Then
                    _MatrizParametro(14, 1) = "?"
                    .Parameters.AddWithValue("?", Quant)
                Else
                    _MatrizParametro(14, 1) = ""
                End If
                'FIM DA DEFINIÇÃO DA MATRIZ ONDE CADA LINHA DEVE SER PREENCHIDA COM UM CAMPO DA TABELA, CONTENDO O NOME DA COLUMA E O VALOR A SER INCLIDO NO BD


                'PARA CONTRUIR A STRING DE COLUNAS UTILIZO UM FOR PARA LER AS AS COLUNAS DA MATRIZ QUE NÃO FORAM PREENCHIDAS COM ""

                For indf = 0 To NumeroColunas

                    If (_MatrizParametro(indf, 1) <> "") Then
                        obje = obje & _MatrizParametro(indf, 0) & ","
                    End If

                Next indf
                ' totalstring is one less than the length, so Left drops only the final comma. For
                ' example, "CVeic,Doc," (length 10) becomes "CVeic,Doc".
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

                ComandoSql = "INSERT  INTO  Manutencao_Meu_Veic  (" & obje & ")" & " VALUES (" & obje2 & ")"
                ' The n-th name in obje pairs with the n-th ? in obje2 and with the n-th parameter
                ' added above. All three come from the same filled rows in the same order.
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
            ' The transaction is released before Desconectar runs, on both the success and the
            ' failure path.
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
