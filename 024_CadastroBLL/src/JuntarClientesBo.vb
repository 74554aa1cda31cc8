' Calls JuntarClientesDao.JuntarClientes with Ficara, Saira and NClifor unchanged, using a new DAO
' for each call. A False result or any exception ends as JuntarClientesExceptions, so a normal
' return is always True. Finally drops the DAO and forces a garbage collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient

Public Class JuntarClientesBo
    Private _JuntarClientes As JuntarClientesDao

    Public Function JuntarClientes(Ficara As Integer, Saira As Integer, NClifor As String) As Boolean
        Dim Ok As Boolean = False
        Try
            _JuntarClientes = New JuntarClientesDao

            Ok = _JuntarClientes.JuntarClientes(Ficara, Saira, NClifor)
            If Not Ok Then
                Throw New JuntarClientesExceptions
            End If

            Return Ok
        Catch ex As Exception
            Throw New JuntarClientesExceptions(ex.Message)
        Finally
            _JuntarClientes = Nothing
            GC.Collect()
        End Try
    End Function

End Class
