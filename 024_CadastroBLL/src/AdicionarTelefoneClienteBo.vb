' Adds a phone number of the given Tipo for CClifor through AdicionarTelefoneClienteDao.
' IncluirTelefone returns True or throws IncluirTelefoneClienteExceptions, which also wraps any
' exception the DAO raises.
Imports Cadastro.DAL

Public Class AdicionarTelefoneClienteBo
    Dim _novoFOne As AdicionarTelefoneClienteDao
    Function IncluirTelefone(ByVal CClifor As Integer, ByVal Tipo As String, _
                      ByVal Fone As String) As Boolean
        Try
            _novoFOne = New AdicionarTelefoneClienteDao()
            Dim retorno As Boolean = _novoFOne.IncluirTelefone(CClifor, Tipo, Fone)
            If retorno = False Then Throw New IncluirTelefoneClienteExceptions
            Return retorno
        Catch ex As Exception
            Throw New IncluirTelefoneClienteExceptions(ex.Message)
        Finally
            _novoFOne = Nothing
            GC.Collect()
        End Try
    End Function
End Class
