Imports Financeiro.DAL

''' <summary>
''' Returns the DAO's last slip number (or, with IDBanco, the highest bank code) unchanged. Errors
''' surface as ObtemUltimoBoletoBancoSelecionadoExceptions.
''' </summary>
Public Class ObtemUltimoBoletoBancoSelecionadoBo

    Dim _ultimo As ObtemUltimoBoletoBancoSelecionadoDao

    Public Function ObtemUltimoBoletoBancoSelecionado(Optional ByVal CBco As Integer = 0, Optional ByVal IDBanco As Boolean = False) As Integer
        Try
            _ultimo = New ObtemUltimoBoletoBancoSelecionadoDao

            Return _ultimo.ObtemUltimoBoletoBancoSelecionado(CBco, IDBanco)

        Catch ex As Exception
            Throw New ObtemUltimoBoletoBancoSelecionadoExceptions(ex.Message)
        Finally
            _ultimo = Nothing
            GC.Collect()
        End Try
    End Function
End Class
