Imports Key.Entidades
Imports System.Data.OleDb

Partial Public Class ObterUltimoProdutoDao

    ''' <summary>
    ''' Declared As Object, so command members are resolved only at run time.
    ''' </summary>
    Dim Command As Object = New OleDbCommand

    Dim _transacao As OleDbTransaction = Nothing

    Private da As OleDbDataAdapter = New OleDbDataAdapter

    Private Dt As DataTable
End Class
