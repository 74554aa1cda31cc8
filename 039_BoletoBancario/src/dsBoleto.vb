' Extends the dsBoleto dataset's dtBoleto table, through partial classes, with a handler that runs
' before each column value changes.
Partial Class dsBoleto
    Partial Class dtBoletoDataTable

        Private Sub dtBoletoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class
End Class
