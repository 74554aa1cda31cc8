' Returns the DataTable from a new ObterRelacaoCOICFOPDao, forwarding CST, CCoi, CCFOPDE and
' CCFOPFE unchanged; they default to empty strings and 0. A Nothing table or any error is raised
' as ObterRelacaoCOICFOPExceptions carrying the message. Finally releases the DAO and forces a
' garbage collection after every call.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Public Class ObterRelacaoCOICFOPBo
    Private _RelacaoCOICFOP As ObterRelacaoCOICFOPDao
    Private relacaoCOICFOP As New DataTable

    Public Function ObterRelacaoCOICFOP(Optional ByVal CST As String = "",
                                        Optional ByVal CCoi As Integer = 0,
                                        Optional ByVal CCFOPDE As String = "",
                                        Optional ByVal CCFOPFE As String = "") As DataTable

        Try
            _RelacaoCOICFOP = New ObterRelacaoCOICFOPDao()
            relacaoCOICFOP = _RelacaoCOICFOP.ObterRelacaoCOICFOP(CST, CCoi, CCFOPDE, CCFOPFE)
            If relacaoCOICFOP Is Nothing Then
                Throw New ObterRelacaoCOICFOPExceptions
            End If
            Return relacaoCOICFOP

        Catch ex As Exception
            Throw New ObterRelacaoCOICFOPExceptions(ex.Message)
        Finally
            _RelacaoCOICFOP = Nothing
            GC.Collect()
        End Try
    End Function

End Class
