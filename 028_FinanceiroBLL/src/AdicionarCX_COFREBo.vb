' Saves the CX_COFRE entity from the public field through the data layer. Failure or a False
' result is raised as AdicionarCX_CAIXAExceptions, carrying only the message.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarCX_COFREBo
    Dim _novoCofre As AdicionarCX_COFREDao
    'Propriedades  
    Public _CX_COFRE As CX_COFRE
    'Métodos  
    Public Function AdicionarCX_COFRE() As Boolean
        Try
            _novoCofre = New AdicionarCX_COFREDao
            _novoCofre._CX_COFRE = _CX_COFRE
            Dim result = _novoCofre.AdicionarCX_COFRE()
            If result = False Then
                Throw New AdicionarCX_CAIXAExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarCX_CAIXAExceptions(ex.Message)

        Finally
            ' Finally resets both fields, so _CX_COFRE must be set again before every call.
            _CX_COFRE = Nothing
            _novoCofre = Nothing
            GC.Collect()
        End Try
    End Function
End Class
