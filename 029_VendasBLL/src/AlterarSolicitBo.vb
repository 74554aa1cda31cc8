' Forwards a change to the request identified by Controle to AlterarSolicitDao, with TipoRecado,
' Status and the optional obs and user fields. True comes back unchanged, while a False answer or
' an error becomes AlterarSolicitExceptions.
Imports Vendas.DAL

Public Class AlterarSolicitBo
    Private _AlterarSolicit As AlterarSolicitDao

    ''' <summary>
    ''' Here cusuario is a String, unlike the Integer Cusuario taken by AdicionarSolicitBo.
    ''' </summary>
    Public Function AlterarSolicit(ByVal Controle As String, ByVal TipoRecado As String, ByVal Status As Boolean, Optional ByVal obs As String = "", Optional ByVal cusuario As String = "", Optional ByVal nusuario As String = "", Optional ByVal senha As String = "") As Boolean
        Try
            _AlterarSolicit = New AlterarSolicitDao
            Dim Retorno As Boolean = _AlterarSolicit.AlterarSolicit(Controle, TipoRecado, Status, obs, cusuario, nusuario, senha)

            If Not Retorno Then
                Throw New AlterarSolicitExceptions
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSolicitExceptions(ex.Message)
        Finally
            _AlterarSolicit = Nothing
            GC.Collect()
        End Try
    End Function
End Class
