''' <summary>
''' Hands an NCM change (old code, new code, unit, PIS and COFINS codes) to a new AlterarNCMDao. It
''' raises AlterarNCMExceptions on a False result or any error, so callers only receive True.
''' </summary>
Public Class AlterarNCMBo

    Dim _AlterarNCM As Cadastro.DAL.AlterarNCMDao

    Public Function AlterarNCM(ByVal NCM As String, ByVal NNCM As String, ByVal UN As String, ByVal CPis As String, ByVal CCofins As String) As Boolean
        Try
            _AlterarNCM = New Cadastro.DAL.AlterarNCMDao
            Dim oVartetresult As Boolean = _AlterarNCM.AlterarNCM(NCM, NNCM, UN, CPis, CCofins)

            If oVartetresult = False Then Throw New AlterarNCMExceptions

            Return oVartetresult
        Catch ex As Exception
            Throw New AlterarNCMExceptions(ex.Message)
        Finally
            _AlterarNCM = Nothing
            GC.Collect()
        End Try
    End Function

End Class
