Imports System.Data.OleDb
Imports Loguin.DAL

Public Class ObterPeriodosDao
    Private Dt As DataTable
    Private Command As New OleDbCommand
    Private da As New OleDbDataAdapter
    Private _transacao As OleDbTransaction = Nothing
End Class
