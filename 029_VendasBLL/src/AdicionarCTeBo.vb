' Passes every argument unchanged to a new AdicionarCTeDao and reports the outcome. A True result
' is returned as is, while a False result or any error leaves as an AdicionarSolicitExceptions.
Imports Vendas.DAL
Public Class AdicionarCTeBo
    Private _novoCTe As AdicionarCTeDao
    Public Function AdicionarCTe(ByVal DOC As String, ByVal SituacaoCte As String, ByVal DEMIS As Date, ByVal DataAutorizacao As Date, ByVal ProtocoloAutorizacao As String,
                                  ByVal ChaveCTe As String, ByVal CaminhoCTe As String, ByVal XMLString As String, ByVal tpEmit As String, ByVal CEmit As Integer,
                                  ByVal CDest As Integer, ByVal CReme As Integer, ByVal vTPrest As Double, Optional ByVal cMDF As String = "") As Boolean
        Try
            _novoCTe = New AdicionarCTeDao
            Dim Retorno As Boolean = _novoCTe.AdicionarCTe(DOC, SituacaoCte, DEMIS, DataAutorizacao, ProtocoloAutorizacao,
                                                          ChaveCTe, CaminhoCTe, XMLString, tpEmit, CEmit, CDest, CReme, vTPrest, cMDF)

            If Not Retorno Then
                ' This is thrown inside the Try, so the Catch below catches it and throws a second
                ' AdicionarSolicitExceptions that carries this one's message.
                Throw New AdicionarSolicitExceptions
            Else
                Return Retorno
            End If

        Catch ex As Exception
            Throw New AdicionarSolicitExceptions(ex.Message)
        Finally
            ' The DAO is created for each call and released here, so no instance outlives a single
            ' AdicionarCTe call.
            _novoCTe = Nothing
            GC.Collect()
        End Try

    End Function
End Class
