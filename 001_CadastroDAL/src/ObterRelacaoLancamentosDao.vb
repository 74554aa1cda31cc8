Imports System.Data.OleDb
Imports Loguin.DAL.Conexao
Imports Cadastro.Entidades
Public Class ObterRelacaoLancamentosDao
    ''' <summary>
    ''' Declares only fields; this class exposes no methods.
    ''' </summary>
    Dim Dt As DataTable
    Dim ds As DataSet
    Dim Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Private _transacao As OleDbTransaction = Nothing

End Class
