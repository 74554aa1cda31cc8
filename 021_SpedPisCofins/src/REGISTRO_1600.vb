''' <summary>
''' Holds one 1600 record's values and turns them into a single pipe-delimited line that opens with
''' the literal 1600 and closes every field with a pipe. Amounts print with two decimals. The three
''' nullable trailing values leave an empty field when unset, so later fields keep fixed positions.
''' The REG_1610 and REG_1620 child lists are not written into this line.
''' </summary>
Public Class REGISTRO_1600
    Public Property PER_APUR_ANT As String
    Public Property NAT_CONT_REC As String
    Public Property VL_CONT_APUR As Double
    Public Property VL_CRED_COFINS_DESC As Double
    Public Property VL_CONT_DEV As Double
    Public Property VL_OUT_DED As Double
    Public Property VL_CONT_EXT As Double
    Public Property VL_MUL As Double?
    Public Property VL_JUR As Double?
    Public Property DT_RECOL As Date?

    Public Property REG_1610() As List(Of REGISTRO_1610)

    Public Property REG_1620() As List(Of REGISTRO_1620)

    Private Sub New()
        Me.REG_1620 = New List(Of REGISTRO_1620)
    End Sub

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        Registro += "|1600|"
        Registro += Me.PER_APUR_ANT & "|"
        Registro += Me.NAT_CONT_REC & "|"
        Registro += Format(Me.VL_CONT_APUR, "0.00") & "|"
        Registro += Format(Me.VL_CRED_COFINS_DESC, "0.00") & "|"
        Registro += Format(Me.VL_CONT_DEV, "0.00") & "|"
        Registro += Format(Me.VL_OUT_DED, "0.00") & "|"
        Registro += Format(Me.VL_CONT_EXT, "0.00") & "|"
        ' An unset value still appends a pipe, which leaves an empty field such as ...|0.00||...,
        ' so VL_JUR and DT_RECOL stay in their positions.
        If Me.VL_MUL.HasValue Then
            Registro += Format(Me.VL_MUL, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If Me.VL_JUR.HasValue Then
            Registro += Format(Me.VL_JUR, "0.00") & "|"
        Else
            Registro += "|"
        End If

        If Me.DT_RECOL.HasValue Then
            Registro += Format(Me.DT_RECOL, "ddMMyyy") & "|"
        Else
            Registro += "|"
        End If

        Return Registro
    End Function

End Class
