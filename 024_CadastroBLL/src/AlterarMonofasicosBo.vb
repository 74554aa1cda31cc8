''' <summary>
''' Passes monophasic product changes to a new AlterarMonofasicosDao on each call. A False result or
''' any error becomes an AlterarMonofasicosExceptions, so a call either returns True or throws.
''' AlterarMonofasicos needs _Produto set beforehand because it is handed to the DAO;
''' AlterarMonofasicosGeral does not use it.
''' </summary>
Public Class AlterarMonofasicosBo

    Dim _AlterarMonofasicos As Cadastro.DAL.AlterarMonofasicosDao
    Public _Produto As Key.Entidades.PRODUTO

    Public Function AlterarMonofasicos(ByVal oNCM As String) As Boolean
        Try
            _AlterarMonofasicos = New Cadastro.DAL.AlterarMonofasicosDao
            _AlterarMonofasicos._Produto = _Produto
            Dim oVartetresult As Boolean = _AlterarMonofasicos.AlterarMonofasicos(oNCM)

            ' The exception thrown here is caught by the Catch below and thrown again as a new one
            ' carrying its message.
            If oVartetresult = False Then Throw New AlterarMonofasicosExceptions

            Return oVartetresult
        Catch ex As Exception
            Throw New AlterarMonofasicosExceptions(ex.Message)
        Finally
            _AlterarMonofasicos = Nothing
            GC.Collect()
        End Try
    End Function

    ''' <summary>
    ''' With no arguments, the DAO receives "04" and True.
    ''' </summary>
    Public Function AlterarMonofasicosGeral(Optional ByVal CSTpisCofinsAlterar As String = "04", Optional ByVal Monofasico As Boolean = True) As Boolean
        Try
            _AlterarMonofasicos = New Cadastro.DAL.AlterarMonofasicosDao

            Dim oVartetresult As Boolean = _AlterarMonofasicos.AlterarMonofasicosGeral(CSTpisCofinsAlterar, Monofasico)

            If oVartetresult = False Then Throw New AlterarMonofasicosExceptions

            Return oVartetresult
        Catch ex As Exception
            Throw New AlterarMonofasicosExceptions(ex.Message)
        Finally
            _AlterarMonofasicos = Nothing
            GC.Collect()
        End Try
    End Function

End Class
