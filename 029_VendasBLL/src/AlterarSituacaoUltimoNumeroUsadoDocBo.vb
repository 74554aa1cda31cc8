Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoDocBo
    Private _AlterarSituacaoUltimoNumeroUsadoDoc As ObterUltimoDocDao

    ''' <summary>
    ''' Sets the status of a number of the non-fiscal numbering table of the given tipo (the
    ''' operation's class). A false result raises ObterUltimaNFeExceptions, the type the callers
    ''' catch, so callers never see False.
    ''' </summary>
    Public Function AlterarSituacaoUltimoNumeroUsadoDoc(numero As String, status As Integer, tipo As String) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoDoc = New ObterUltimoDocDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoDoc.ModificoStatusUltimoNUmeroNF(numero, status, tipo)

            If Not Retorno Then
                Throw New ObterUltimaNFeExceptions
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New ObterUltimaNFeExceptions(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoDoc = Nothing
            GC.Collect()
        End Try


    End Function
End Class
