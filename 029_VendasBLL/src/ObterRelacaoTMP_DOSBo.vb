' Lists records by document, date range, order type, search field and value, seller and cancelled
' view. Its own TipoParametro is converted into the DAO's enum before the query runs.
Imports Vendas.DAL
Public Class ObterRelacaoTMP_DOSBo
    ''' <summary>
    ''' Members convert to the DAO enum by numeric value, Documento 0 through NVeic 4, so their
    ''' order must match the DAO's enum.
    ''' </summary>
    Public Enum TipoParametro
        Documento
        NomeCliente
        Valor
        Obs
        NVeic
    End Enum
    Private _ObterOS As ObterRelacaoTMP_DOSDao
    Private relacao As New DataTable
    Function ObterRelacaoTMP_DOS(Optional ByVal Doc As String = "", Optional ByVal dinicio As Nullable(Of DateTime) = Nothing, Optional ByVal dtFinal As Nullable(Of DateTime) = Nothing, Optional ByVal tpComanda As Nullable(Of Boolean) = Nothing, Optional ByVal oTipoParametro As Nullable(Of TipoParametro) = Nothing, Optional ByVal oParametro As String = "", Optional ByVal oVendedor As String = "", Optional ByVal verCanceladas As Nullable(Of Boolean) = Nothing) As DataTable
        Try

            _ObterOS = New ObterRelacaoTMP_DOSDao
            ' CType on the nullable enum keeps Nothing as Nothing. Otherwise it maps by value; for
            ' example, Valor (2) becomes the DAO member whose value is 2.
            Me.relacao = _ObterOS.ObterRelacaoTMP_DOS(Doc, dinicio, dtFinal, tpComanda, CType(oTipoParametro, Nullable(Of ObterRelacaoTMP_DOSDao.TipoParametro)), oParametro, oVendedor, verCanceladas)
            If relacao Is Nothing Then
                Throw New ObterEventosNFeExceptions
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterEventosNFeExceptions(ex.Message)
        Finally
            _ObterOS = Nothing
            GC.Collect()
        End Try
    End Function

End Class
