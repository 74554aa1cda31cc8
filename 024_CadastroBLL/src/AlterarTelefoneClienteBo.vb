' Passes id, CClifor, Tipo and Fone to a new AlterarTelefoneClienteDao; a False result or any
' failure is rethrown as AlterarTelefoneClienteExceptions with its message, and the DAO is
' released in Finally.
Imports System.Data.SqlClient

Imports Cadastro.DAL

Public Class AlterarTelefoneClienteBo
    Dim _AlterarTelefone As AlterarTelefoneClienteDao
    Function AlterarTelefone(id As Integer, CClifor As Integer, Tipo As String, Fone As String) As Boolean
        Dim bln As Boolean = False
        Try
            _AlterarTelefone = New AlterarTelefoneClienteDao()
            bln = _AlterarTelefone.AlterarTelefone(id, CClifor, Tipo, Fone)

            If bln = False Then Throw New AlterarTelefoneClienteExceptions
            Return bln
        Catch ex As Exception
            Throw New AlterarTelefoneClienteExceptions(ex.Message)
        Finally
            _AlterarTelefone = Nothing
            GC.Collect()
        End Try
    End Function
End Class
