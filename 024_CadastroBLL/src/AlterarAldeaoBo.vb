Imports Cadastro.DAL
Public Class AlterarAldeaoBo

    Private _Alterar As AlterarAldeaoDao

    ''' <summary>
    ''' Updates the member id_aldeao with the same values that AdicionarAldeoesBo takes. Unset
    ''' optionals leave their columns as stored. Failures throw AlterarANPExceptions.
    ''' </summary>
    Public Function AlterarAldeao(id_aldeao As Integer, Nomealdeao As String, Optional OBS As String = "", Optional id_aldeia As Integer = 0, Optional nascimento As Date? = Nothing, Optional rg As String = "", Optional cpf As String = "", Optional sexo As String = "", Optional conjuje As String = "", Optional conta As String = "", Optional familia As String = "", Optional desligamento As String = "") As Boolean

        Try
            _Alterar = New AlterarAldeaoDao
            Dim OK = _Alterar.AlterarAldeao(id_aldeao, Nomealdeao, OBS, id_aldeia, nascimento, rg, cpf, sexo, conjuje, conta, familia, desligamento)
            If Not OK Then
                Throw New AlterarANPExceptions()
            End If
            Return OK
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try

    End Function
End Class
