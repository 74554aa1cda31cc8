Imports System.Data.OleDb
Imports Key.Entidades
''' <summary>
''' Declares only a command, an adapter and a table field.
''' </summary>
Public Class ObterControledaFrotaDao

    Private Command As New OleDbCommand
    Dim da As New OleDbDataAdapter
    Dim Dt As DataTable


End Class
