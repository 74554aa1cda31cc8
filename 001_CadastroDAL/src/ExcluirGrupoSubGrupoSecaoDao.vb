' Deletes a group, subgroup or section, chosen by the Tipo argument, after checking that no
' PRODUTO row carries its id in the matching column. The enum sets both the table to delete from
' and the key column, so one method serves all three tables. The id comes from the public
' _GRUSUBSEC field, which must be set first. The delete runs in a ReadCommitted transaction on
' Conexao's connection, and Finally disposes and disconnects on every path.
Imports System.Data.OleDb
Imports Key.Entidades
Imports GENERIC.BLL
Imports Loguin.DAL
Public Class ExcluirGrupoSubGrupoSecaoDao


    Private _ConsultaGenericaBo As ConsultaGenericaBo
    Private _transacao As OleDbTransaction = Nothing
    Public _GRUSUBSEC As GRUSUBSEC
    Private resultado As Boolean = False
    Private Command As New OleDbCommand

    Public Enum Tipo
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

    Public Function ExcluirGrupoSubGrupoSecao(ByVal oTipo As Tipo) As Boolean
        Dim retorno As Boolean = False
        Try
            Dim oTabela As String
            Dim oCampoChave As String
            Dim oCampoDetalhe As String

            ' Example: Tipo.SUBGRUPO gives table SUBGRUPO and key CSUB. The check becomes "Select
            ' CSUB from PRODUTO" and the delete becomes "Delete from SUBGRUPO WHERE CSUB=?".
            Select Case oTipo
                Case Tipo.GRUPO
                    oTabela = "GRUPO"
                    oCampoChave = "CGRU"
                    oCampoDetalhe = "NGRU"
                Case Tipo.SUBGRUPO
                    oTabela = "SUBGRUPO"
                    oCampoChave = "CSUB"
                    oCampoDetalhe = "NSUB"
                Case Tipo.SECAO
                    oTabela = "SECAO"
                    oCampoChave = "CSEC"
                    oCampoDetalhe = "NSEC"
            End Select

            _ConsultaGenericaBo = New ConsultaGenericaBo

            ' The same key column is used to look up PRODUTO, so a product linked to this group,
            ' subgroup or section blocks the delete.
            resultado = _ConsultaGenericaBo.ConsultaGenerica("Select " & oCampoChave & " from PRODUTO", oCampoChave, _GRUSUBSEC.Id, OleDbType.Integer)

            If resultado = True Then
                Throw New ConsultaGenericaExceptions("Não será possível DELETAR este registro, visto que o mesmo já foi utilizado na tabela de Produtos.")
            End If

            Conexao.Conectar()
            _transacao = Conexao.connection.BeginTransaction(IsolationLevel.ReadCommitted)
            Command.Connection = Conexao.connection

            ' Table and column names are joined in from the fixed strings above because OleDb
            ' parameters bind only values. The id still goes through "?".
            Command.CommandText = "Delete  from " & oTabela & "  WHERE " & oCampoChave & "=?"
            Command.Parameters.AddWithValue("?", _GRUSUBSEC.Id)
            Command.Transaction = _transacao
            Command.ExecuteNonQuery()

            Command.Parameters.Clear()

            _transacao.Commit()
            retorno = True

            Return retorno

        Catch ex As Exception
            If _transacao IsNot Nothing Then
                _transacao.Rollback()
            End If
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

            Conexao.Desconectar()

        End Try
    End Function


End Class
