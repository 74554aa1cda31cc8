' Passes a new aldeão record to AdicionarAldeoesDao unchanged, with no validation here, and
' reports any failure as AdicionarAnexosExceptions. The Dao is created for each call and released
' afterwards.
Imports Cadastro.DAL
Public Class AdicionarAldeoesBo

    Private _novo As AdicionarAldeoesDao

    Public Function AdicionarAldeoes(Nomealdeao As String, Optional OBS As String = "", Optional id_aldeia As Integer = 0, Optional nascimento As Date? = Nothing, Optional rg As String = "", Optional cpf As String = "", Optional sexo As String = "", Optional conjuje As String = "", Optional conta As String = "", Optional familia As String = "", Optional desligamento As String = "") As Boolean

        Try
            _novo = New AdicionarAldeoesDao
            Dim OK = _novo.AdicionarAldeoes(Nomealdeao, OBS, id_aldeia, nascimento, rg, cpf, sexo, conjuje, conta, familia, desligamento)
            ' A False result is thrown here and then caught below, so callers get an exception
            ' instead, and a normal return is always True.
            If Not OK Then
                Throw New AdicionarAnexosExceptions()
            End If
            Return OK
        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
