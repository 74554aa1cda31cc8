' Three read methods share one pattern: build a fresh DAO, take its DataTable, turn a Nothing
' result into an error and release the DAO in Finally. They also share the relacao field, which
' holds the table from the latest call. Buscar_Custos_de_producao filters rows by accounts, dates,
' description, total and ID, while the two Totalizados methods take a base account, an op code and
' a date range.
Imports Financeiro.DAL

''' <summary>
''' Reads production costs through Buscar_Custos_de_producaoDao. Filters are passed on unchanged.
''' A Nothing table or any failure surfaces as ObterPrevisaoPRExceptions.
''' </summary>
Public Class Buscar_Custos_de_producaoBo

    Private _Buscar As Buscar_Custos_de_producaoDao

    ''' <summary>
    ''' Starts as an empty table and is overwritten by each call. A call whose DAO throws leaves the
    ''' previous table here; one whose DAO returns Nothing leaves Nothing.
    ''' </summary>
    Dim relacao As New DataTable()

    Public Function Buscar_Custos_de_producao(Optional ByVal CContaBase As String = "", Optional ByVal NCOntaBase As String = "",
                                              Optional ByVal CConta As String = "", Optional ByVal NCOnta As String = "",
                                              Optional ByVal DataInicio As Date? = Nothing, Optional ByVal DataFim As Date? = Nothing,
                                              Optional ByVal DESCRICAO As String = "", Optional ByVal Total As Double = 0, Optional ByVal ID As Integer = 0) As DataTable
        Try
            _Buscar = New Buscar_Custos_de_producaoDao()
            relacao = _Buscar.Buscar_Custos_de_producao(CContaBase, NCOntaBase, CConta, NCOnta, DataInicio, DataFim, DESCRICAO, Total, ID)

            If relacao Is Nothing Then
                ' This throw is caught by the Catch below and replaced by a new
                ' ObterPrevisaoPRExceptions that carries its message, so the caller sees only the
                ' wrapped one.
                Throw New ObterPrevisaoPRExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterPrevisaoPRExceptions(ex.Message)
        Finally
            _Buscar = Nothing
            GC.Collect()
        End Try
    End Function

    Public Function Buscar_Totalizados(Optional ByVal CContaBase As String = "", Optional ByVal op As Byte = 0, Optional ByVal dIni As Date? = Nothing, Optional ByVal dFim As Date? = Nothing) As DataTable
        Try
            _Buscar = New Buscar_Custos_de_producaoDao()
            ' op is a Byte, so it runs from 0 to 255, and it is passed on as is.
            relacao = _Buscar.Buscar_Totalizados(CContaBase, op, dIni, dFim)

            If relacao Is Nothing Then
                Throw New ObterPrevisaoPRExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterPrevisaoPRExceptions(ex.Message)
        Finally
            _Buscar = Nothing
            GC.Collect()
        End Try
    End Function

    Public Function Buscar_Totalizados_Individual(Optional ByVal CContaBase As String = "", Optional ByVal op As Byte = 0, Optional ByVal dIni As Date? = Nothing, Optional ByVal dFim As Date? = Nothing) As DataTable
        Try
            _Buscar = New Buscar_Custos_de_producaoDao()
            ' Only the DAO method differs from Buscar_Totalizados; the arguments and checks are
            ' the same.
            relacao = _Buscar.Buscar_Totalizados_individual(CContaBase, op, dIni, dFim)

            If relacao Is Nothing Then
                Throw New ObterPrevisaoPRExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterPrevisaoPRExceptions(ex.Message)
        Finally
            _Buscar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
