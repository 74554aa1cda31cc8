Imports Financeiro.DAL

''' <summary>
''' Tells whether Tabela already holds an entry matching the filters. Errors surface as
''' ObterFinanceirodoDiaExceptions, as in VerificarSeoNumeroOrigemEstaUsadoBo.
''' </summary>
Public Class ChecarSejaFoiGeradoFinanceiroBo

    Dim _Checar As ChecarSejaFoiGeradoFinanceiroDao

    ''' <summary>
    ''' True when the DAO finds at least one row.
    ''' </summary>
    Public Function ChecarSejaFoiGeradoFinanceiro(ByVal Tabela As String, Optional ByVal Doc As String = "",
                                                  Optional ByVal CCLifor As Integer = 0,
                                                  Optional ByVal Valor As Double = 0, Optional ByVal DVenc As Date = Nothing,
                                                  Optional ByVal Origem As String = "", Optional ByVal mDC As String = "") As Boolean
        Dim jaTem As Boolean = False
        Try
            _Checar = New ChecarSejaFoiGeradoFinanceiroDao

            Dim dt As DataTable = _Checar.ChecarSejaFoiGeradoFinanceiro(Tabela, Doc, CCLifor, Valor, DVenc, Origem, mDC)
            jaTem = dt IsNot Nothing AndAlso dt.Rows.Count > 0

        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _Checar = Nothing
            GC.Collect()
        End Try
        Return jaTem
    End Function
End Class
