' Hands the CLI_VEIC and Pessoa entities from the public fields to a new AlterarVeiculoClienteDao
' and runs its update. Both fields must be set first; a False result or any error becomes
' AlterarVeiculoClienteExceptions carrying the message.
Imports System.Data.SqlClient



Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarVeiculoClienteBo
    Dim _AlterarVeiculoCliente As AlterarVeiculoClienteDao
    Public _CLI_VEIC As Key.Entidades.CLI_VEIC
    Public _Pessoa As Key.Entidades.Pessoa
    Function AlterarVeiculoCliente() As Boolean
        Try
            _AlterarVeiculoCliente = New AlterarVeiculoClienteDao()
            _AlterarVeiculoCliente._CLI_VEIC = _CLI_VEIC
            _AlterarVeiculoCliente._Pessoa = _Pessoa
            Dim bln = _AlterarVeiculoCliente.AlterarVeiculoCliente()

            If bln = False Then Throw New AlterarVeiculoClienteExceptions()
            Return bln
        Catch ex As Exception
            Throw New AlterarVeiculoClienteExceptions(ex.Message)
        Finally
            _AlterarVeiculoCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class
