' Inserts a cost-centre row into CX_CCUSTO from the public _CX_Custo entity. Unlike the other
' inserts, it always sends all five columns. It first gets the code from
' ObterUltimoCentroDecustosDao and writes it into the entity's CCusto. Then, inside a
' ReadCommitted transaction, it binds five positional parameters, commits on success or rolls back
' on error, and in the Finally block releases the command and calls Desconectar.
Imports Key.Entidades
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.DAL
Imports GENERIC.BLL
Imports System.Data.OleDb
Imports Extencoes_Solar.Solar.Utility

Public Class AdicionarCentroDecustosDao

    Private _transacao As OleDb.OleDbTransaction = Nothing
    Private _retvalor As Boolean = False

    Private _ultimoCCusto As ObterUltimoCentroDecustosDao
    ''' <summary>
    ''' The initial value 1 is overwritten by the lookup in AdicionarCentroDeCustos before it is
    ''' used.
    ''' </summary>
    Private ultimoCentroDeCustos As Integer = 1

    ''' <summary>
    ''' The caller must assign _CX_Custo before calling AdicionarCentroDeCustos, and its CCusto is
    ''' replaced there.
    ''' </summary>
    Public _CX_Custo As CX_CUSTO

    Private Command As New OleDbCommand

    Public Function AdicionarCentroDeCustos() As Boolean

        Dim IsSucesso As Boolean = False

        Try

            ' The code is obtained before this method calls Conectar, so that lookup is not part
            ' of the transaction below.
            _ultimoCCusto = New ObterUltimoCentroDecustosDao
            ultimoCentroDeCustos = _ultimoCCusto.ObterUltimoUltimoCentroDeCustos
            _CX_Custo.CCusto = ultimoCentroDeCustos

            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)

            With Command
                .Connection = connection
                .CommandType = CommandType.Text

                .CommandText = "INSERT INTO CX_CCUSTO (CCUSTO,NCUSTO,CC,STATUS,DESAB) VALUES (?, ?, ?, ?, ?)"
                .Parameters.AddWithValue("?", _CX_Custo.CCusto)
                ' NCusto is cut to 40 characters and Status to its first character, and each is
                ' trimmed after cutting. All five parameters bind by position to the five
                ' placeholders, in column order.
                .Parameters.AddWithValue("?", Left(_CX_Custo.NCusto.ToString, 40).Trim)
                .Parameters.AddWithValue("?", _CX_Custo.CC)
                .Parameters.AddWithValue("?", Left(_CX_Custo.Status.ToString, 1).Trim)
                .Parameters.AddWithValue("?", _CX_Custo.Desab)


                .Transaction = _transacao
                .ExecuteNonQuery()

            End With

            _transacao.Commit()
            _retvalor = True
            IsSucesso = True

            Return IsSucesso

        Catch exc As Exception
            _transacao.Rollback()
            Throw New Exception(exc.Message)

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
