' Forwards a QUANT_CHUVA reading with its date, talhão, fazenda and responsável to
' AdicionarChuvaDao. A False result or any Dao error surfaces as AdicionarANPExceptions.
Imports Cadastro.DAL

Public Class AdicionarChuvaBo

    Private _novo As AdicionarChuvaDao

    Public Function AdicionarChuva(QUANT_CHUVA As Double, Data_Chuva As Date, ID_TALHAO As Integer, TALHAO As String, ID_FAZENDA As Integer, FAZENDA As String, RESPONSAVEL As String, Optional Obs As String = "") As Boolean

        Try
            _novo = New AdicionarChuvaDao

            ' Obs is the only optional argument and defaults to an empty string. IDs and names are
            ' both sent, without checking that they match.
            Dim OK = _novo.AdicionarChuva(QUANT_CHUVA, Data_Chuva, ID_TALHAO, TALHAO, ID_FAZENDA, FAZENDA, RESPONSAVEL, Obs)


            If Not OK Then
                Throw New AdicionarANPExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AdicionarANPExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
