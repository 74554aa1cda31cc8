' Returns the DataTable from a new ObterRelacaoCFOPDao, forwarding CCFOP, NCFOP and IniciaCom
' unchanged, each defaulting to an empty string. A Nothing table is thrown as
' ObterRelacaoCFOPExceptions and rewrapped by the Catch like any other error. Finally drops the
' DAO reference and runs GC.Collect.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoCFOPBo
    Private _RelacaoCFOP As ObterRelacaoCFOPDao
    Private relacaoCFOP As New DataTable

    Public Function ObterRelacaoCFOP(Optional ByVal CCFOP As String = "",
                             Optional ByVal NCFOP As String = "",
                             Optional ByVal IniciaCom As String = "") As DataTable

        Try
            _RelacaoCFOP = New ObterRelacaoCFOPDao()
            relacaoCFOP = _RelacaoCFOP.ObterRelacaoCFOP(CCFOP, NCFOP, IniciaCom)
            If relacaoCFOP Is Nothing Then
                Throw New ObterRelacaoCFOPExceptions
            End If
            Return relacaoCFOP

        Catch ex As Exception
            Throw New ObterRelacaoCFOPExceptions(ex.Message)
        Finally
            _RelacaoCFOP = Nothing
            GC.Collect()
        End Try
    End Function

End Class
