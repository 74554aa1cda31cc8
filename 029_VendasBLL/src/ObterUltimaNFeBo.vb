' Wraps ObterUltimaNFeDao for reading the last number, TabelaExiste and CriarTabelaNFe, adding
' numbers, choosing the next sequence value, and changing or removing a number. Only
' ObterUltimaNFe and TabelaExiste build the DAO, and ObterUltimaNFe releases it in its Finally.
' The remaining methods therefore need TabelaExiste called first on the same instance, with no
' ObterUltimaNFe call in between. Every method reports errors as ObterUltimaNFeExceptions.
Imports Vendas.DAL
Public Class ObterUltimaNFeBo
    Private _ObterUltimaNFe As ObterUltimaNFeDao
    ''' <summary>
    ''' This is private and overwritten by ObterUltimaNFe and UltimoNumeradorDisponivel, so its
    ''' starting value of 1 is never handed out.
    ''' </summary>
    Private ultimaNFe As Integer = 1
    Public ultimoDoc As Integer = 0
    Public Function ObterUltimaNFe() As Integer
        Try
            _ObterUltimaNFe = New ObterUltimaNFeDao
            ultimaNFe = _ObterUltimaNFe.ObterUltimaNFe()

            ' A DAO result of 0 or below counts as failure; the Catch wraps it again and keeps the
            ' message.
            If ultimaNFe <= 0 Then
                Throw New ObterUltimaNFeExceptions
            Else
                Return ultimaNFe
            End If
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        Finally
            _ObterUltimaNFe = Nothing
            GC.Collect()

        End Try
    End Function

    Public Function TabelaExiste() As Boolean
        Dim Retorno As Boolean = False
        Try
            Try
                ' This instance is kept alive after return, as the Finally only calls GC.Collect;
                ' later methods rely on it.
                _ObterUltimaNFe = New ObterUltimaNFeDao
                Retorno = _ObterUltimaNFe.TabelaExiste()
            Catch ex As Exception
                Throw New ObterUltimaNFeExceptions("Não Conseguimos criar a tabela de Controle de Sequência de Númeradores para controlar suas NF-e's")
            End Try
        Finally
            GC.Collect()

        End Try
        Return Retorno
    End Function

    Public Function CriarTabelaNFe() As Boolean
        Dim Retorno As Boolean = False
        Try
            ' Without a prior TabelaExiste the field is Nothing, and the resulting
            ' NullReferenceException comes back as ObterUltimaNFeExceptions.
            Retorno = _ObterUltimaNFe.CriarTabelaNFe()
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function AdicionaNumeradoresAtabela(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFe.AdicionaNumeradoresAtabela(Loops, apartirdDO)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function DefinirNumeroSequencia() As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFe.DefinirNumeroSequencia()
            ultimoDoc = _ObterUltimaNFe.ultimoDoc
            ' A positive ultimoDoc wins over the DAO's Boolean: Retorno False with ultimoDoc 7
            ' still yields True.
            If ultimoDoc > 0 Then
                Return True
            End If
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function RelacionaTodasNotasFiscais() As DataTable
        Dim dTable As New DataTable
        Try
            dTable = _ObterUltimaNFe.RelacionaTodasNotasFiscais()
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return dTable
    End Function

    Public Function UltimoNumeradorDisponivel() As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFe.UltimoNumeradorDisponivel
            ' Copies the DAO's ultimoDoc into both fields, while the returned Boolean is the DAO's
            ' own.
            ultimaNFe = _ObterUltimaNFe.ultimoDoc
            ultimoDoc = ultimaNFe
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function ExcluirUltimoNumeroNR(numero As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFe.ExcluirUltimoNumeroNR(numero)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function ModificoStatusUltimoNUmeroNF(numero As String, status As Integer) As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFe.ModificoStatusUltimoNUmeroNF(numero, status)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

End Class
