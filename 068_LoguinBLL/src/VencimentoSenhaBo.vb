' Reads a user's password expiry as a ValidadeSenha through a new VencimentoSenhaDao, which is
' cleared after each call.
Imports Loguin.DAL
Imports Loguin.Entidades

''' <summary>
''' The date a user's password expires (VencimentoSenhaDao).
''' </summary>
Public Class VencimentoSenhaBo
    Private _vencimento As VencimentoSenhaDao

    ''' <summary>
    ''' CUSUARIO is a String here and is passed on unchanged.
    ''' </summary>
    Public Function ObterVencimentoSenha(ByVal CUSUARIO As String) As ValidadeSenha
        Try
            _vencimento = New VencimentoSenhaDao()
            Return _vencimento.ObterVencimentoSenha(CUSUARIO)
        Finally
            _vencimento = Nothing
        End Try
    End Function
End Class
