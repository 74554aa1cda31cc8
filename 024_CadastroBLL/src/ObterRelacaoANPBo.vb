' Returns the DataTable from a new ObterRelacaoANPDao for CANP and NANP, both defaulting to empty
' strings. A Nothing table or any error is raised as ObterRelacaoANPExceptions with the original
' message. Finally releases the DAO and forces a collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoANPBo
    Private _ObterRelacaoANP As ObterRelacaoANPDao
    Private bterRelacaoANP As New DataTable

    Public Function ObterRelacaoANP(Optional ByVal CANP As String = "", Optional ByVal NANP As String = "") As DataTable

        Try
            _ObterRelacaoANP = New ObterRelacaoANPDao()
            bterRelacaoANP = _ObterRelacaoANP.ObterRelacaoANP(CANP, NANP)
            If bterRelacaoANP Is Nothing Then
                Throw New ObterRelacaoANPExceptions
            End If
            Return bterRelacaoANP

        Catch ex As Exception
            Throw New ObterRelacaoANPExceptions(ex.Message)
        Finally
            _ObterRelacaoANP = Nothing
            GC.Collect()
        End Try
    End Function

End Class
