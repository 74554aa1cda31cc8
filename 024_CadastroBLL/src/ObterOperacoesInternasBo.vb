' Forwards seven optional filters, among them an Apenas and a MostrarNFSe choice, unchanged to a
' new ObterOperacoesInternasDao and returns its DataTable. A Nothing table or any error is raised
' as ObterOperacoesInternasExceptions carrying the message. Finally drops the DAO and forces a
' garbage collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterOperacoesInternasBo
    Private _RelacaoDeOperacoesInternas As ObterOperacoesInternasDao
    Private relacaoDeOperacoesInternas As New DataTable

    Public Enum Apenas
        NFe = 0
        Todos = 1
        NaoFiscal = 2
    End Enum

    Public Enum MostrarNFSe
        Sim = 0
        Nao = 1
        TantoFaz = 2
    End Enum

    Public Function ObterOperacoesInternas(Optional ByVal ccoi As String = "",
                                            Optional ByVal ncoi As String = "",
                                            Optional ByVal _class As String = "",
                                            Optional ByVal tipo As String = "",
                                            Optional ByVal NFe_ As Apenas = ObterOperacoesInternasBo.Apenas.Todos,
                                            Optional ByVal strQuery As String = "",
                                            Optional ByVal _NFSe As MostrarNFSe = MostrarNFSe.TantoFaz) As DataTable
        Try
            _RelacaoDeOperacoesInternas = New ObterOperacoesInternasDao()
            relacaoDeOperacoesInternas = _RelacaoDeOperacoesInternas.ObterOperacoesInternas(ccoi, ncoi, _class, tipo, NFe_, strQuery, _NFSe)
            If relacaoDeOperacoesInternas Is Nothing Then
                Throw New ObterOperacoesInternasExceptions
            End If
            Return relacaoDeOperacoesInternas

        Catch ex As Exception
            Throw New ObterOperacoesInternasExceptions(ex.Message)
        Finally
            _RelacaoDeOperacoesInternas = Nothing
            GC.Collect()
        End Try
    End Function

End Class
