' Adds one client vehicle row to CLI_VEIC inside a read-committed transaction. The caller sets
' _CLI_VEIC and _Pessoa before calling AdicionarVeiculoCliente. The method first gets the vehicle
' code from ObterUltimoVeiculoClienteDao, then calls Conectar, binds the row values and commits.
' Any failure rolls back and is rethrown carrying only the original message. Finally always
' disposes the transaction and command and calls Desconectar.
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao


Public Class AdicionarVeiculoClienteDao

    Private _transacao As OleDbTransaction = Nothing
    Private _retvalor As Boolean = False
    Private _UltimoVeiculo As ObterUltimoVeiculoClienteDao
    Private ultimoVeiculoClente As Integer = 1
    ''' <summary>
    ''' Must be assigned before the call; it supplies every column except the client code, client
    ''' name and CVeic.
    ''' </summary>
    Public _CLI_VEIC As CLI_VEIC
    ''' <summary>
    ''' At run time this must be a CCLifor, because the cast that reads IdClifor throws otherwise.
    ''' </summary>
    Public _Pessoa As Pessoa
    Private Command As New OleDbCommand

    Public Function AdicionarVeiculoCliente() As Boolean
        Try

            _UltimoVeiculo = New ObterUltimoVeiculoClienteDao()
            ultimoVeiculoClente = _UltimoVeiculo.ObterUltimoVeiculoCliente()
            ' Writes the code back onto the entity so the caller sees the CVeic that was stored;
            ' the same value is bound as the last parameter.
            _CLI_VEIC.CVeic = ultimoVeiculoClente

            'PASSO 1 - ABERTURA DA CONEXAO
            Conectar()
            'PASSO 2 - INICIALIZO A TRANSAÇÃO
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            'PASSO 3 - CONTINUO PREENCHENDO O OBJETO COMMAND COM OS DADOS NECESSÁRIOS PARA PERSISTENCIA
            With Command
                .Connection = connection
                .CommandType = CommandType.Text
                ' OleDb binds "?" markers by position, so the AddWithValue calls below must stay
                ' in this exact column order. End is bracketed because it is a reserved word.
                .CommandText = "INSERT INTO CLI_VEIC (CClifor,NCliFor,CLocal,NVeic,Placa,Modelo,Marca,Chassis,Serie,Ano,HM,Numero,KM,Tipo,Obs,Ativo,Energia,[End],Bair,UF,Cid,Desab,CVeic) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                .Parameters.AddWithValue("?", CType(_Pessoa, Key.Entidades.CCLifor).IdClifor)
                ' Each text value is cut to its column width before trimming, so leading spaces
                ' use up the limit: "  ABCDEFGHIJ" cut to 10 gives "  ABCDEFGH", which trims to 8
                ' characters.
                .Parameters.AddWithValue("?", Left(_Pessoa.NCliFor.ToString, 50).Trim)
                .Parameters.AddWithValue("?", _CLI_VEIC.CLocal)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.NVeic.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Placa.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Modelo.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Marca.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Chassis.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Serie.ToString, 20).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Ano.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.HM.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Numero.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.KM.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Tipo.ToString, 10).Trim)
                ' Obs is only trimmed, never cut to a length.
                .Parameters.AddWithValue("?", _CLI_VEIC.Obs.ToString.Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Ativo.ToString, 1).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Energia.ToString, 10).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.End.ToString, 50).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Bair.ToString, 30).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.UF.ToString, 3).Trim)
                .Parameters.AddWithValue("?", Left(_CLI_VEIC.Cid.ToString, 50).Trim)
                .Parameters.AddWithValue("?", _CLI_VEIC.Desab)
                .Parameters.AddWithValue("?", ultimoVeiculoClente)

                ' The command must be enlisted in the transaction that is open on the shared
                ' connection before it runs.
                .Transaction = _transacao
                'PASSO 4 - EXECUTO O COMANDO PARA PERSISTIR
                .ExecuteNonQuery()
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
                ' The command is released here and never recreated, so each instance supports only
                ' one insert.
                Command = Nothing
            End If
            GC.Collect()
            ' Runs on success and on failure alike, so the connection is released either way.
            Desconectar()
        End Try
    End Function
End Class
