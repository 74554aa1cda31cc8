' Stores a payable or receivable forecast entry by forwarding its values to the data layer. This
' method does no parsing or validation. A False result or any exception surfaces as
' AdicionarPrevisaoPRExceptions.
Imports Key.Entidades
Imports Financeiro.DAL
Public Class AdicionarPrevisaoPRBo
    Dim _nova As AdicionarPrevisaoPRDao

#Region "Métodos"
    ''' <summary>
    ''' DataHora and Previsao arrive as strings and are forwarded unparsed, so their format is the
    ''' caller's responsibility. CClifor is the only numeric argument.
    ''' </summary>
    Public Function AdicionarPrevisaoPR(ByVal Usuaio As String, _
                                        ByVal Tipo As String, _
                                        ByVal DataHora As String, _
                                        ByVal Previsao As String, _
                                        ByVal CClifor As Integer, _
                                        ByVal NClifor As String, _
                                        ByVal Informacoes As String, _
                                        ByVal doc As String _
                                        ) _
                                            As Boolean
        Try
            _nova = New AdicionarPrevisaoPRDao
            Dim result = _nova.AdicionarPrevisaoPR(Usuaio, Tipo, DataHora, Previsao, CClifor, NClifor, Informacoes, doc)
            ' The exception raised here is caught and rewrapped below, keeping only its message.
            If result = False Then
                Throw New AdicionarPrevisaoPRExceptions
            End If
            Return result
        Catch ex As Exception
            Throw New AdicionarPrevisaoPRExceptions(ex.Message)
        Finally
            _nova = Nothing
            GC.Collect()
        End Try
    End Function
#End Region

End Class
