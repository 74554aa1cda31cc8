''' <summary>
''' Holds one 1100 credit-control record and renders it as a single pipe-delimited line of seventeen
''' fields after the record code. Required amounts are always printed with two decimals. Each
''' nullable amount prints as an empty field when unset, so field positions stay fixed either way.
''' The REG_1101 children are kept on the record but are not part of this line.
''' </summary>
Public Class REGISTRO_1100

    Public Property PER_APU_CRED As String
    Public Property ORIG_CRED As T_ORIG_CRED
    Public Property CNPJ_SUC As String
    Public Property COD_CRED As String
    Public Property VL_CRED_APU As Double
    Public Property VL_CRED_EXT_APU As Nullable(Of Double)
    Public Property VL_TOT_CRED_APU As Double
    Public Property VL_CRED_DESC_PA_ANT As Double
    Public Property VL_CRED_PER_PA_ANT As Nullable(Of Double)
    Public Property VL_CRED_DCOMP_PA_ANT As Nullable(Of Double)
    Public Property SD_CRED_DISP_EFD As Double
    Public Property VL_CRED_DESC_EFD As Nullable(Of Double)
    Public Property VL_CRED_PER_EFD As Nullable(Of Double)
    Public Property VL_CRED_DCOMP_EFD As Nullable(Of Double)
    Public Property VL_CRED_TRANS As Nullable(Of Double)
    Public Property VL_CRED_OUT As Nullable(Of Double)
    Public Property SLD_CRED_FIM As Double


    ''' <summary>
    ''' Child 1101 records; RetornaRegistro never reads this list, so they have to be rendered
    ''' separately.
    ''' </summary>
    Public Property REG_1101 As List(Of REGISTRO_1101)

    ''' <summary>
    ''' Creates the child list so REG_1101 starts empty rather than Nothing.
    ''' </summary>
    Private Sub New()


        REG_1101 = New List(Of REGISTRO_1101)

    End Sub

    Public Function RetornaRegistro() As String
        Dim Reg As String = ""

        Reg = Reg & "|1100|"
        Reg = Reg & PER_APU_CRED & "|"
        Reg = Reg & ORIG_CRED & "|"
        Reg = Reg & CNPJ_SUC & "|"
        Reg = Reg & COD_CRED & "|"
        ' The 0.00 pattern rounds to two places with no digit grouping, so 1234.5 becomes 1234.50;
        ' the decimal separator follows the current culture.
        Reg = Reg & Format(VL_CRED_APU, "0.00") & "|"
        ' Unset amounts still emit a pipe, so 12.3 gives 12.30| and Nothing gives an empty field.
        If VL_CRED_EXT_APU.HasValue Then
            Reg = Reg & Format(VL_CRED_EXT_APU, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If
        Reg = Reg & Format(VL_TOT_CRED_APU, "0.00") & "|"
        Reg = Reg & Format(VL_CRED_DESC_PA_ANT, "0.00") & "|"

        If VL_CRED_PER_PA_ANT.HasValue Then
            Reg = Reg & Format(VL_CRED_PER_PA_ANT, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        If VL_CRED_DCOMP_PA_ANT.HasValue Then
            Reg = Reg & Format(VL_CRED_DCOMP_PA_ANT, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        Reg = Reg & Format(SD_CRED_DISP_EFD, "0.00") & "|"

        If VL_CRED_DESC_EFD.HasValue Then
            Reg = Reg & Format(VL_CRED_DESC_EFD, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        If VL_CRED_PER_EFD.HasValue Then
            Reg = Reg & Format(VL_CRED_PER_EFD, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        If VL_CRED_DCOMP_EFD.HasValue Then
            Reg = Reg & Format(VL_CRED_DCOMP_EFD, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        If VL_CRED_TRANS.HasValue Then
            Reg = Reg & Format(VL_CRED_TRANS, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        If VL_CRED_OUT.HasValue Then
            Reg = Reg & Format(VL_CRED_OUT, "0.00") & "|"
        Else
            Reg = Reg & "|"
        End If

        ' The closing balance is required and always written, printing 0.00 when it is zero.
        Reg = Reg & Format(SLD_CRED_FIM, "0.00") & "|"

        Return Reg

    End Function
End Class
