' Wraps ObterUltimaNFCeDao with the same set of delegating methods as ObterUltimaNFeBo. Only
' ObterUltimaNFCe and TabelaExiste create the DAO, and ObterUltimaNFCe drops it again in its
' Finally. So the other methods work only after TabelaExiste has run on the same instance and
' before any later ObterUltimaNFCe. Apart from ObterUltimaNFCe, which uses
' ObterUltimaNFCeExceptions, errors come out as ObterUltimaNFeExceptions.
Imports Vendas.DAL
Public Class ObterUltimaNFCeBo
    Private _ObterUltimaNFCe As ObterUltimaNFCeDao
    Private ultimaNFCe As Integer = 1
    ''' <summary>
    ''' This stays 0 until DefinirNumeroSequencia or UltimoNumeradorDisponivel copies the DAO's
    ''' ultimoDoc into it.
    ''' </summary>
    Public ultimoDoc As Integer = 0
    Public Function ObterUltimaNFCe() As Integer
        Try
            _ObterUltimaNFCe = New ObterUltimaNFCeDao
            ultimaNFCe = _ObterUltimaNFCe.ObterUltimaNFCe()

            ' A result of 0 or less counts as failure. This exception, and any other, is caught
            ' below and replaced by an ObterUltimaNFCeExceptions without the original message.
            If ultimaNFCe <= 0 Then
                Throw New ObterUltimaNFCeExceptions
            Else
                Return ultimaNFCe
            End If
        Catch ex As Exception
            Throw New ObterUltimaNFCeExceptions
        Finally
            _ObterUltimaNFCe = Nothing
            GC.Collect()

        End Try
    End Function

    Public Function TabelaExiste() As Boolean
        Dim Retorno As Boolean = False
        Try
            Try
                ' This instance survives the method, since the Finally only calls GC.Collect;
                ' later methods use it.
                _ObterUltimaNFCe = New ObterUltimaNFCeDao
                Retorno = _ObterUltimaNFCe.TabelaExiste()
            Catch ex As Exception
                ' Any failure here is reported with this fixed text instead of the original
                ' message.
                Throw New ObterUltimaNFeExceptions("Não Conseguimos criar a tabela de Controle de Sequência de Númeradores para controlar suas NFC-e's")
            End Try
        Finally
            GC.Collect()

        End Try
        Return Retorno
    End Function

    Public Function CriarTabelaNFe() As Boolean
        Dim Retorno As Boolean = False
        Try
            ' Relies on the DAO left by TabelaExiste; if it is Nothing, the null reference ends as
            ' ObterUltimaNFeExceptions.
            Retorno = _ObterUltimaNFCe.CriarTabelaNFe()
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function AdicionaNumeradoresAtabela(Optional Loops As Integer = 10, Optional apartirdDO As Integer = 0) As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFCe.AdicionaNumeradoresAtabela(Loops, apartirdDO)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function DefinirNumeroSequencia() As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFCe.DefinirNumeroSequencia()
            ultimoDoc = _ObterUltimaNFCe.ultimoDoc
            ' A positive ultimoDoc overrides the DAO's answer. Retorno False with ultimoDoc 15
            ' gives True, and ultimoDoc 0 gives the DAO's own result.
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
            ' The DAO's table, or Nothing if it returns that, replaces the empty one created
            ' above.
            dTable = _ObterUltimaNFCe.RelacionaTodasNotasFiscais()
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return dTable
    End Function

    Public Function UltimoNumeradorDisponivel() As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFCe.UltimoNumeradorDisponivel
            ultimaNFCe = _ObterUltimaNFCe.ultimoDoc
            ultimoDoc = ultimaNFCe
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function ExcluirUltimoNumeroNR(numero As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            Retorno = _ObterUltimaNFCe.ExcluirUltimoNumeroNR(numero)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

    Public Function ModificoStatusUltimoNUmeroNF(numero As String, status As Integer) As Boolean
        Dim Retorno As Boolean = False
        Try
            ' Goes to the DAO's NFC-named status method, the same one
            ' AlterarSituacaoUltimoNumeroUsadoNFCeBo calls.
            Retorno = _ObterUltimaNFCe.ModificoStatusUltimoNUmeroNFC(numero, status)
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        End Try
        Return Retorno
    End Function

End Class
