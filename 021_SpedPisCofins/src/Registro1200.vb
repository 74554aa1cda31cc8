''' <summary>
''' Builds pipe-delimited lines for records 1200, 1210 and 1220. A 1200 carries two child lists that
''' start empty with each instance. Its RetornaRegistro writes only its own fields, so callers walk
''' REG_1210 and REG_1220 and call each child's RetornaRegistro separately. Amounts use the 0.00
''' pattern and dates use ddMMyyy. The optional 1200 values leave an empty field when missing.
''' </summary>
Public Class REGISTRO_1200
    Public Property PER_APUR_ANT As String
    Public Property NAT_CONT_REC As String
    Public Property VL_CONT_APUR As Double
    Public Property VL_CRED_PIS_DESC As Double
    Public Property VL_CONT_DEV As Double
    Public Property VL_OUT_DED As Double
    Public Property VL_CONT_EXT As Double
    Public Property VL_MUL As Double?
    Public Property VL_JUR As Double?
    Public Property DT_RECOL As Date?
    Public Property REG_1210 As List(Of REGISTRO_1210) = New List(Of REGISTRO_1210)
    Public Property REG_1220 As List(Of REGISTRO_1220) = New List(Of REGISTRO_1220)

    ''' <summary>
    ''' The constructor is private, so only code inside this class can create an instance with New.
    ''' </summary>
    Private Sub New()
    End Sub

    Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg &= "|1200|"
        Reg &= PER_APUR_ANT & "|"
        Reg &= NAT_CONT_REC & "|"
        Reg &= Format(VL_CONT_APUR, "0.00") & "|"
        Reg &= Format(VL_CRED_PIS_DESC, "0.00") & "|"
        Reg &= Format(VL_CONT_DEV, "0.00") & "|"
        Reg &= Format(VL_OUT_DED, "0.00") & "|"
        Reg &= Format(VL_CONT_EXT, "0.00") & "|"

        ' A missing optional value still writes its pipe, so the field count stays fixed. With
        ' VL_CONT_EXT 0, VL_MUL missing, VL_JUR 10 and DT_RECOL missing, the line ends
        ' 0.00||10.00||.
        If VL_MUL.HasValue Then
            Reg &= Format(VL_MUL, "0.00") & "|"
        Else
            Reg &= "|"
        End If

        If VL_JUR.HasValue Then
            Reg &= Format(VL_JUR, "0.00") & "|"
        Else
            Reg &= "|"
        End If

        If DT_RECOL.HasValue Then
            ' The nullable date is passed to Format directly, so 3 January 2023 gives 03012023.
            Reg &= Format(DT_RECOL, "ddMMyyy") & "|"
        Else
            Reg &= "|"
        End If

        Return Reg
    End Function

End Class


Public Class REGISTRO_1210
    Public Property CNPJ As String
    Public Property CST_PIS As String
    Public Property COD_PART As String
    Public Property DT_OPER As Date
    Public Property VL_OPER As Double
    Public Property VL_BC_PIS As Double
    Public Property ALIQ_PIS As Double
    Public Property VL_PIS As Double
    Public Property COD_CTA As String
    Public Property DESC_COMPL As String

    Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg &= "|1210|"
        Reg &= CNPJ & "|"
        ' Written exactly as stored, with no zero padding, unlike the integer CST_PIS of record
        ' 1101.
        Reg &= CST_PIS & "|"
        Reg &= COD_PART & "|"
        Reg &= Format(DT_OPER, "ddMMyyy") & "|"
        Reg &= Format(VL_OPER, "0.00") & "|"
        Reg &= Format(VL_BC_PIS, "0.00") & "|"
        Reg &= Format(ALIQ_PIS, "0.00") & "|"
        Reg &= Format(VL_PIS, "0.00") & "|"
        Reg &= COD_CTA & "|"
        Reg &= DESC_COMPL & "|"

        Return Reg

    End Function
End Class

Public Class REGISTRO_1220
    Public Property PER_APU_CRED As String
    Public Property ORIG_CRED As T_ORIG_CRED
    Public Property COD_CRED As String
    Public Property VL_CRED As Double

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""
        Reg &= "|1220|"
        Reg &= PER_APU_CRED & "|"
        ' Concatenating the enum writes its numeric value.
        Reg &= ORIG_CRED & "|"
        Reg &= COD_CRED & "|"
        Reg &= Format(VL_CRED, "0.00") & "|"
        Return Reg
    End Function

End Class
