Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Solar = Extencoes_Solar.Solar.Extencao.ExtencaoSolar

''' <summary>
''' Inserts one row into GRUPO, SUBGRUPO or SECAO, chosen by Tipo. _GRUSUBSEC must be assigned
''' before the call.
''' </summary>
Public Class AdicionarGrupoSubGrupoSecaoDao
    ' Instância de CLASSE
    Public _GRUSUBSEC As Key.Entidades.GRUSUBSEC
    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private _UltimoRegistro As ObterUltimoGrupoSubGrupoSecaoDao
    Private ultimoRegistro As Int32 = 1
    ''' <summary>
    ''' These numbers are cast by value to ObterUltimoGrupoSubGrupoSecaoDao.Tipo, so both enums must
    ''' keep the same numbering.
    ''' </summary>
    Public Enum Tipo
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum

    Private Command As New OleDbCommand()
    ''' <summary>
    ''' Método responsável por CADASTRAR UM NOVO GrupoSubGrupoSecao no BANCO DE DADOS.
    ''' </summary>
    ''' <param name="oTipo"></param>
    Public Function AdicionarGrupoSubGrupoSecao(oTipo As AdicionarGrupoSubGrupoSecaoDao.Tipo) As Boolean
        Dim TABELA As String
        Dim CAMPOCODIGO As String
        Dim CAMPONOME As String

        Try


            ' Table and column names come only from these fixed literals. They are concatenated
            ' into the SQL text rather than bound as parameters.
            Select Case oTipo
                Case Tipo.GRUPO : TABELA = "GRUPO" : CAMPOCODIGO = "CGRU" : CAMPONOME = "NGRU"
                Case Tipo.SUBGRUPO : TABELA = "SUBGRUPO" : CAMPOCODIGO = "CSUB" : CAMPONOME = "NSUB"
                Case Tipo.SECAO : TABELA = "SECAO" : CAMPOCODIGO = "CSEC" : CAMPONOME = "NSEC"
            End Select
            '  Obtém o Úlimo GrupoSubGrupoSecao do tipo
            _UltimoRegistro = New ObterUltimoGrupoSubGrupoSecaoDao()
            ultimoRegistro = _UltimoRegistro.ObterUltimoGrupoSubGrupoSecao(CType(oTipo, ObterUltimoGrupoSubGrupoSecaoDao.Tipo))
            '  Armazena o Último GrupoSubGrupoSecao
            _GRUSUBSEC.Id = ultimoRegistro

            Conexao.Conectar()

            ' Atribui uma nova transação no comando para ser usada no bloco da conexão
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Monta a STRING de inclusão SQL.

            With Command
                .Connection = Conexao.connection
                .CommandType = CommandType.Text
                ' For SUBGRUPO this gives "INSERT INTO SUBGRUPO(NSUB,CSUB) VALUES (?,?)". The name
                ' comes first, then the code, matching the order of the two parameters below.
                .CommandText = "INSERT INTO " & TABELA & "(" & CAMPONOME & "," & CAMPOCODIGO & ") VALUES (?,?)"
                .Parameters.AddWithValue("?", Solar.Left(_GRUSUBSEC.nOme.ToString(), 40).Trim)
                .Parameters.AddWithValue("?", _GRUSUBSEC.Id)
                .Transaction = _transacao
                .ExecuteNonQuery()
            End With

            _transacao.Commit()
            _retvalor = True
            Return True

        Catch ex As Exception
            _transacao.Rollback()
            Throw New Exception(ex.Message)
        Finally
            ' Encerra a transação
            If _transacao IsNot Nothing Then
                _transacao.Dispose()
                _transacao = Nothing
            End If

            If Command IsNot Nothing Then
                ' Cancela o objeto Command
                Command.Cancel()
                'Libera os recursos alocados pelo Objeto Command
                Command.Dispose()
                ' Retorna valor NULL em Command
                Command = Nothing
            End If

            ' Libera memória alocada pela transação
            GC.Collect()

            Conexao.Desconectar()

        End Try
    End Function

End Class
