Imports Vendas.DAL

Public Class AdicionarTecnico_ServicoBo

    Dim _Adicionar As AdicionarTecnico_ServicoDao

    ''' <summary>
    ''' Every argument goes to the DAO unchanged; a default value leaves that column out of the
    ''' insert. A false result raises ObterRelacaoGenericExceptions, as for the delete.
    ''' </summary>
    Function AdicionarTecnico_Servico(Optional ByVal CProd As Integer = 0, Optional ByVal CTec As Integer = 0, Optional ByVal CCLifor As Integer = 0, Optional ByVal CVeic As Integer = 0, Optional ByVal CEqp As Integer = 0, Optional ByVal DOc As String = "", Optional ByVal VServ As Double = 0, Optional ByVal Situacao As Boolean? = Nothing, Optional ByVal Dmov As Date = Nothing) As Boolean

        Try
            _Adicionar = New AdicionarTecnico_ServicoDao

            Dim ret As Boolean

            ret = _Adicionar.AdicionarTecnico_Servico(CProd, CTec, CCLifor, CVeic, CEqp, DOc, VServ, Situacao, Dmov)

            If ret = False Then
                Throw New ObterRelacaoGenericExceptions
            Else
                Return ret
            End If

        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _Adicionar = Nothing
            GC.Collect()
        End Try

    End Function

End Class
