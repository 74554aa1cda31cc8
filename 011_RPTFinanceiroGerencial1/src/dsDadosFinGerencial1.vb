' Extends the dataset's result table with a handler attached to its row-changing event, whose
' empty body leaves row changes unaltered.
Partial Public Class dsDadosFinGerencial1
    Partial Public Class dtResultadoDataTable
        Private Sub dtResultadoDataTable_dtResultadoRowChanging(ByVal sender As Object, ByVal e As dtResultadoRowChangeEvent) Handles Me.dtResultadoRowChanging

        End Sub

    End Class

End Class
