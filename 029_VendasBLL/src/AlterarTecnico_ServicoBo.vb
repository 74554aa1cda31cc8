Imports Vendas.DAL

Public Class AlterarTecnico_ServicoBo

    Dim _Alterar As AlterarTecnico_ServicoDao

    ''' <summary>
    ''' Updates the Servicos_Tecnico row with the given ID; the other arguments go to the DAO
    ''' unchanged. A false result raises ObterRelacaoGenericExceptions, as for the delete.
    ''' </summary>
    Function AlterarTecnico_Servico(ByVal ID As Integer, Optional ByVal CProd As Integer = 0, Optional ByVal CTec As Integer = 0, Optional ByVal CCLifor As Integer = 0, Optional ByVal CVeic As Integer = 0, Optional ByVal CEqp As Integer = 0, Optional ByVal DOc As String = "", Optional ByVal VServ As Double = 0, Optional ByVal Situacao As Boolean? = Nothing, Optional ByVal Dmov As Date = Nothing) As Boolean

        Try
            _Alterar = New AlterarTecnico_ServicoDao

            Dim ret As Boolean

            ret = _Alterar.AlterarTecnico_Servico(ID, CProd, CTec, CCLifor, CVeic, CEqp, DOc, VServ, Situacao, Dmov)

            If ret = False Then
                Throw New ObterRelacaoGenericExceptions
            Else
                Return ret
            End If

        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try

    End Function

End Class
