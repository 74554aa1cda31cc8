''' <summary>
''' Thrown by IncluirKey_SysBo when a configuration key could not be added to KEY_SYS.
''' </summary>
Public Class IncluirKey_SysExceptions
    Inherits Exception

    Public Sub New()
        'Cria uma instância de uma mensagem de erro padrão
    End Sub

End Class
