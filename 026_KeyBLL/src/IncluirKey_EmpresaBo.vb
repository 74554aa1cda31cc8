Imports Key.DAL

''' <summary>
''' Saves the company CEmpr, or with soRegime only its tax regime (CRT, kept in PrefixoNFe), through
''' IncluirKey_EmpresaDao. False when nothing was written; errors become
''' IncluirKey_EmpresaExceptions.
''' </summary>
Public Class IncluirKey_EmpresaBo
    Private _empresa As IncluirKey_EmpresaDao

    Public Function IncluirKey_Empresa(ByVal NEmpr As String, ByVal Fant As String, ByVal [End] As String, ByVal Bair As String,
                                       ByVal Cid As String, ByVal UF As String, ByVal Cep As String, ByVal Fone As String,
                                       ByVal CGC As String, ByVal IE As String, ByVal CCid As String, ByVal soRegime As Boolean,
                                       ByVal CRT As String, ByVal email As String, ByVal CEmpr As Integer) As Boolean
        Try
            _empresa = New IncluirKey_EmpresaDao()
            Return _empresa.IncluirKey_Empresa(NEmpr, Fant, [End], Bair, Cid, UF, Cep, Fone, CGC, IE, CCid, soRegime, CRT, email, CEmpr)
        Catch ex As Exception
            Throw New IncluirKey_EmpresaExceptions(ex.Message)
        Finally
            _empresa = Nothing
        End Try
    End Function
End Class
