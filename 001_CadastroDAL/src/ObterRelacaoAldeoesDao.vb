Imports Key.Entidades
Imports System.Data
Imports System.Data.OleDb
Imports Loguin.DAL
Imports Extencoes_Solar.Solar.Extencao

''' <summary>
''' Holds only data-access fields and exposes no members.
''' </summary>
Public Class ObterRelacaoAldeoesDao

    Dim Dt As DataTable
    Dim Command As New OleDb.OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim _transacao As OleDb.OleDbTransaction = Nothing

End Class
