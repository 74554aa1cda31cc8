' Fetches the due-date DataSet from ObterVencimentosPeriodoDao and returns it unchanged. A Nothing
' result or any DAO error reaches the caller as ObterVencimentosPeriodoExceptions; an empty
' DataSet is still returned normally.
Imports Financeiro.DAL

Public Class ObterVencimentosPeriodoBo

    Dim _Vencimentos As ObterVencimentosPeriodoDao


    ''' <summary>
    ''' Replaced by the DAO's result on each call; the initial empty DataSet is never returned.
    ''' </summary>
    Dim Vencimentos As New Data.DataSet


#Region "Métodos Sem Regras"


    Public Function ObterVencimentoPeriodo() As System.Data.DataSet
        Try
            _Vencimentos = New ObterVencimentosPeriodoDao

            Vencimentos = _Vencimentos.ObterVencimentoPeriodo()

            ' Caught by the Catch below and rewrapped, so the caller sees the exception's default
            ' message.
            If Vencimentos Is Nothing Then
                Throw New ObterVencimentosPeriodoExceptions
            End If

            Return Vencimentos
        Catch ex As Exception
            Throw New ObterVencimentosPeriodoExceptions(ex.Message)
        Finally
            _Vencimentos = Nothing

        End Try
    End Function

#End Region
End Class
