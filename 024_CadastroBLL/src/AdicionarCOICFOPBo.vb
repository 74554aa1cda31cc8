' Passes a COI id with its CFOPDE, CFOPFE and STClicada values to AdicionarCOICFOPDao and signals
' failure with AdicionarAnexosExceptions, so a normal return is always True.
Imports Cadastro.DAL
Public Class AdicionarCOICFOPBo

    Private _novo As AdicionarCOICFOPDao

    Public Function AdicionarCOICFOP(oCOI As Integer, CFOPDE As String, CFOPFE As String, STClicada As String) As Boolean

        Try
            _novo = New AdicionarCOICFOPDao

            Dim OK = _novo.AdicionarCOICFOP(oCOI, CFOPDE, CFOPFE, STClicada)

            If Not OK Then
                Throw New AdicionarAnexosExceptions()
            End If

            Return OK

        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            ' Clears the per-call Dao reference and forces a collection whether or not the insert
            ' succeeded.
            _novo = Nothing
            GC.Collect()
        End Try

    End Function
End Class
