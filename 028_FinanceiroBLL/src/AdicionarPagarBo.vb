Imports Key.Entidades
Imports Financeiro.DAL
''' <summary>
''' Returns True or throws AdicionarAPagarExceptions, never False. _APagar is cleared after every
''' call, so set it before each one.
''' </summary>
Public Class AdicionarPagarBo
    Dim _novoApagar As AdicionarAPagarDao
    ''Propriedades
    Public _APagar As Apagar
    ''Métodos
    Public Function AdicionarAPagar() As Boolean
        Try
            _novoApagar = New AdicionarAPagarDao
            _novoApagar._Apagar = _APagar
            Dim result = _novoApagar.AdicionarAPagar
            If result = False Then
                Throw New AdicionarAPagarExceptions
            End If
            Return result
        Catch ex As Exception

            Throw New AdicionarAPagarExceptions(ex.Message)
        Finally
            _APagar = Nothing
            _novoApagar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
