''' <summary>
''' Holds a C405 record with a date, counters and two optional totals, plus C481 and C485 child
''' lists. It renders only its own fields as one pipe-delimited line, so the children need their own
''' rendering.
''' </summary>
Public Class REGISTRO_C405
    Public Property DT_DOC As Date
    Public Property CRO As String
    Public Property CRZ As String
    Public Property NUM_COO_FIN As String
    Public Property GT_FIN As Nullable(Of Double)
    Public Property VL_BRT As Nullable(Of Double)

    Public Property REG_C481 As New List(Of REGISTRO_C481)
    Public Property REG_C485 As New List(Of REGISTRO_C485)

    Public Function RetornaRegistro() As String
        Dim Texto As String = ""

        Texto &= "|C405|"
        Texto &= Format(Me.DT_DOC, ("ddMMyyy")) & "|"
        Texto &= Me.CRO & "|"
        Texto &= Me.CRZ & "|"
        Texto &= Me.NUM_COO_FIN & "|"
        ' A missing total still writes its pipe; with neither GT_FIN nor VL_BRT set, the line ends
        ' in three pipes after NUM_COO_FIN's value.
        If (Me.GT_FIN.HasValue = True) Then
            Texto &= Format(Me.GT_FIN, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If
        If (Me.VL_BRT.HasValue = True) Then
            Texto &= Format(Me.VL_BRT, ("0.00")) & "|"
        Else
            Texto &= "|"
        End If

        Return Texto
    End Function

End Class
