' Renames one group, subgroup or section record. The caller sets _GRUSUBSEC, then calls
' AlterarGrupoSubGrupoSecao with a Tipo that picks the table and its key and name columns. The
' single UPDATE runs in its own transaction: a failure rolls it back and rethrows, and Finally
' disposes the command and disconnects.
Imports System.Data.OleDb

Imports Loguin.DAL.Conexao
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Entidades
Imports GENERIC.BLL
Public Class AlterarGrupoSubGrupoSecaoDao
#Region "ATIBUTOS"
    Private _transacao As OleDbTransaction = Nothing
#End Region
#Region "PROPRIEDADES"
    Public _GRUSUBSEC As GRUSUBSEC
#End Region
#Region "ENUMS"
    ''' <summary>
    ''' Each member maps to one table, one key column and one name column in the Select Case below.
    ''' </summary>
    Public Enum Tipo
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

#End Region
    Private Command As New OleDbCommand
#Region "MÉTODOS"
    Public Function AlterarGrupoSubGrupoSecao(ByVal oTipo As Tipo) As Boolean
        Dim Response As Boolean = False
        Dim Tabela, campo, Campo2 As String
        Try
            Conectar()
            _transacao = connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = connection
            'Transacao 1
            Select Case oTipo
                Case Tipo.GRUPO
                    Tabela = "GRUPO"
                    campo = "CGRU"
                    Campo2 = "NGRU"
                Case Tipo.SUBGRUPO
                    Tabela = "SUBGRUPO"
                    campo = "CSUB"
                    Campo2 = "NSUB"
                Case Tipo.SECAO
                    Tabela = "SECAO"
                    campo = "CSEC"
                    Campo2 = "NSEC"
            End Select
            Command.CommandText = "UPDATE  " & Tabela & " set  " & Campo2 & "=?  WHERE " + campo + "=?"
            Command.Parameters.AddWithValue("?", Left(_GRUSUBSEC.nOme.ToString, 40).Trim)
            Command.Parameters.AddWithValue("?", _GRUSUBSEC.Id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()
            Command.Parameters.Clear()
            _transacao.Commit()
            Response = True
            Return Response
        Catch ex As Exception
            _transacao.Rollback()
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
#End Region
End Class
