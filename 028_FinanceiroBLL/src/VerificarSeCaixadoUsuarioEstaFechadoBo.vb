' Asks VerificarSeCaixadoUsuarioEstaFechadoDao whether the caixa is closed, passing every filter
' and its default (0, empty strings, "=" as operador, 0 as opcao) through unchanged. After a
' successful check it copies the DAO's Origem1 into a public field. Failures become
' ObterFinanceirodoDiaExceptions.
Imports Financeiro.DAL

Public Class VerificarSeCaixadoUsuarioEstaFechadoBo

    Dim _VerificarSeCaixadoUsuarioEstaFechado As VerificarSeCaixadoUsuarioEstaFechadoDao

    Dim jaTem As Boolean = False
    ''' <summary>
    ''' Updated only after a successful check; after a failed call it still holds the previous
    ''' call's value, or an empty string on a fresh instance.
    ''' </summary>
    Public Origem1 As String = ""
    Public Function VerificarSeCaixadoUsuarioEstaFechado(Optional ByVal CCx As Integer = 0, Optional dtCaixa As String = "", Optional cUsuario As Integer = 0, Optional DOC As String = "", Optional ByVal operador As String = "=", Optional ByVal opcao As Byte = 0) As Boolean

        Try
            _VerificarSeCaixadoUsuarioEstaFechado = New VerificarSeCaixadoUsuarioEstaFechadoDao

            jaTem = _VerificarSeCaixadoUsuarioEstaFechado.VerificarSeCaixadoUsuarioEstaFechado(CCx, dtCaixa, cUsuario, DOC, operador, opcao)
            ' Copied before the Finally drops the DAO, which is the only source of this value.
            Origem1 = _VerificarSeCaixadoUsuarioEstaFechado.Origem1

            Return jaTem
        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _VerificarSeCaixadoUsuarioEstaFechado = Nothing
            GC.Collect()
        End Try
    End Function
End Class
