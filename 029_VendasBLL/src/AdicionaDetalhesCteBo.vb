' Forwards a CTe's detail fields to AdicionaDetalhesCteDao and turns any non-success into
' AdicionaDetalhesCteExceptions. A new DAO is created for each call and dropped in Finally, after
' which a garbage collection is forced.
Imports Vendas.DAL

Public Class AdicionaDetalhesCteBo

    Dim _novoCTe As AdicionaDetalhesCteDao

    ''' <summary>
    ''' Arguments go to the DAO by position, in this order. Swapping CEmit, CDest or CReme, which
    ''' are all Integers, would still compile but would store the values in the wrong fields.
    ''' </summary>
    Function AdicionaDetalhesCte(Optional Doc As String = "",
        Optional DEmis As Date? = Nothing,
        Optional CEmit As Integer = 0,
        Optional CDest As Integer = 0,
        Optional CReme As Integer = 0,
        Optional tpEmit As String = "1-Normal",
        Optional vTPrest As Double = 0,
        Optional SituacaoCte As String = "",
        Optional DacteImpresso As Boolean = False,
        Optional ProtocoloAutorizacao As String = "",
        Optional ChaveCTe As String = "", Optional CaminhoCTe As String = "",
        Optional XMLString As String = "",
        Optional MDFeIniciado As Boolean = False,
        Optional DataAutorizacao As Date? = Nothing,
        Optional MDFeConcluido As Boolean = False,
        Optional cMDF As String = "") As Boolean


        Try


            _novoCTe = New AdicionaDetalhesCteDao

            Dim success As Boolean

            success = _novoCTe.AdicionaDetalhesCte(Doc, DEmis, CEmit, CDest, CReme, tpEmit, vTPrest, SituacaoCte, DacteImpresso, ProtocoloAutorizacao, ChaveCTe,
                                                   CaminhoCTe, XMLString, MDFeIniciado, DataAutorizacao, MDFeConcluido, cMDF)

            ' This throw is caught by the Catch below and rethrown with the same message, so
            ' callers get True or an exception, never False.
            If success = False Then
                Throw New AdicionaDetalhesCteExceptions
            Else
                Return success
            End If

        Catch ex As Exception
            Throw New AdicionaDetalhesCteExceptions(ex.Message)
        Finally
            _novoCTe = Nothing
            GC.Collect()
        End Try

    End Function



End Class
