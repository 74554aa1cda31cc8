' Looks up a CLI_IBGE entity through ObterCodigoIBGEDao, forwarding NUF, NCid and operador, each
' defaulting to an empty string. The result is assigned to the function name, which Visual Basic
' returns at End Function. A Nothing result or any error is raised as ObterCodigoIBGEExceprions
' instead.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterCodigoIBGEBo
    Private _DadosIBGE As ObterCodigoIBGEDao

    Public Function ObterCodigoIBGE(Optional ByVal NUF As String = "", Optional ByVal NCid As String = "", Optional ByVal operador As String = "") As CLI_IBGE

        Try
            _DadosIBGE = New ObterCodigoIBGEDao
            ObterCodigoIBGE = _DadosIBGE.ObterCodigoIBGE(NUF, NCid, operador)

            If ObterCodigoIBGE Is Nothing Then
                Throw New ObterCodigoIBGEExceprions
            End If

        Catch ex As Exception
            Throw New ObterCodigoIBGEExceprions(ex.Message)
        Finally
            _DadosIBGE = Nothing
            GC.Collect()
        End Try

    End Function

End Class
