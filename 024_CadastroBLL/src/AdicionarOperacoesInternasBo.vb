' Saves the COI entity placed in the public _COI field through a new
' AdicionarOperacoesInternasDao. AdicionarOperacaoInterna returns True or throws
' AdicionarOperacoesInternasExceptions.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class AdicionarOperacoesInternasBo
    Dim _novaOperacaoInterna As AdicionarOperacoesInternasDao
    Public _COI As COI
    Function AdicionarOperacaoInterna() As Boolean
        Try
            _novaOperacaoInterna = New AdicionarOperacoesInternasDao
            ' This must run before the DAO call, which reads its input from this field.
            _novaOperacaoInterna._COI = _COI
            Dim _retorno As Boolean = _novaOperacaoInterna.AdicionarOperacaoInterna
            If _retorno = False Then Throw New AdicionarOperacoesInternasExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarOperacoesInternasExceptions(ex.Message)
        Finally
            _novaOperacaoInterna = Nothing
            GC.Collect()
        End Try
    End Function
End Class
