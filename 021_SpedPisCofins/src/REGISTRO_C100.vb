''' <summary>
''' Carries the fields of one C100 document record and the lists of its child records, and turns the
''' fields into pipe-delimited text. RetornaRegistro appends the fields after the "|C100|" tag in a
''' fixed order, each one closed by a pipe. An optional value that is Nothing still adds a bare
''' pipe, so later fields keep their positions. The child lists are not included in the returned
''' text.
''' </summary>
Public Class REGISTRO_C100

    Public Property IND_OPER As T_IND_OPER
    Public Property IND_EMIT As T_IND_EMIT
    Public Property COD_PART As String
    Public Property COD_MOD As String
    Public Property COD_SIT As String
    Public Property SER As String
    Public Property NUM_DOC As String
    Public Property CHV_NFE As String
    Public Property DT_DOC As Date
    Public Property DT_E_S As Nullable(Of Date)
    Public Property VL_DOC As Double
    Public Property IND_PGTO As T_IND_PGTO
    Public Property VL_DESC As Nullable(Of Double)
    Public Property VL_ABAT_NT As Nullable(Of Double)
    Public Property VL_MERC As Nullable(Of Double)
    Public Property IND_FRT As T_IND_FRT
    Public Property VL_FRT As Nullable(Of Double)
    Public Property VL_SEG As Nullable(Of Double)
    Public Property VL_OUT_DA As Nullable(Of Double)
    Public Property VL_BC_ICMS As Nullable(Of Double)
    Public Property VL_ICMS As Nullable(Of Double)
    Public Property VL_BC_ICMS_ST As Nullable(Of Double)
    Public Property VL_ICMS_ST As Nullable(Of Double)
    Public Property VL_IPI As Nullable(Of Double)
    Public Property VL_PIS As Nullable(Of Double)
    Public Property VL_COFINS As Nullable(Of Double)
    Public Property VL_PIS_ST As Nullable(Of Double)
    Public Property VL_COFINS_ST As Nullable(Of Double)


    ' Registro Filhos 
    Public Property REG_C110 As New List(Of REGISTRO_C110)
    ''' <summary>
    ''' Each child list is created with the instance, so callers can add to it without checking for
    ''' Nothing.
    ''' </summary>
    Public Property REG_C111 As New List(Of REGISTRO_C111)
    Public Property REG_C120 As New List(Of REGISTRO_C120)
    Public Property REG_C170 As New List(Of REGISTRO_C170)
    Public Property REG_C175 As New List(Of REGISTRO_C175)

    Public Function RetornaRegistro() As String
        Dim Registro As String = ""

        ' The order of the appends below fixes the column order, so inserting or moving one shifts
        ' every later column.
        Registro &= "|C100|"
        ' Enum indicators go through the & operator, which writes their numeric value rather than
        ' the member name.
        Registro &= IND_OPER & "|"
        Registro &= IND_EMIT & "|"
        Registro &= COD_PART & "|"
        Registro &= COD_MOD & "|"
        Registro &= COD_SIT & "|"
        Registro &= SER & "|"
        Registro &= NUM_DOC & "|"
        Registro &= CHV_NFE & "|"
        ' DT_DOC is not nullable, so a date is always written: day, month and four-digit year,
        ' with no separators.
        Registro &= Format(DT_DOC, "ddMMyyyy") & "|"

        ' When DT_E_S is absent, only the closing pipe is added, which leaves an empty column
        ' between two consecutive pipes.
        If DT_E_S.HasValue = True Then
            Registro &= Format(DT_E_S, "ddMMyyy") & "|"
        Else
            Registro &= "|"
        End If

        ' Format with "0.00" always prints two decimals using the current culture's separator, so
        ' 1234.5 becomes 1234.50 or 1234,50.
        Registro &= Format(VL_DOC, "0.00") & "|"
        Registro &= IND_PGTO & "|"

        ' Each optional amount below follows this pattern: a value gets two decimals and Nothing
        ' gives an empty column. A zero is still printed as 0.00, not left empty.
        If VL_DESC.HasValue = True Then
            Registro &= Format(VL_DESC, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_ABAT_NT.HasValue = True Then
            Registro &= Format(VL_ABAT_NT, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_MERC.HasValue = True Then
            Registro &= Format(VL_MERC, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        Registro &= IND_FRT & "|"

        If VL_FRT.HasValue = True Then
            Registro &= Format(VL_FRT, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_SEG.HasValue = True Then
            Registro &= Format(VL_SEG, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_OUT_DA.HasValue = True Then
            Registro &= Format(VL_OUT_DA, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_BC_ICMS.HasValue = True Then
            Registro &= Format(VL_BC_ICMS, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_ICMS.HasValue = True Then
            Registro &= Format(VL_ICMS, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_BC_ICMS_ST.HasValue = True Then
            Registro &= Format(VL_BC_ICMS_ST, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_ICMS_ST.HasValue = True Then
            Registro &= Format(VL_ICMS_ST, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_IPI.HasValue = True Then
            Registro &= Format(VL_IPI, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_PIS.HasValue = True Then
            Registro &= Format(VL_PIS, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_COFINS.HasValue = True Then
            Registro &= Format(VL_COFINS, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_PIS_ST.HasValue = True Then
            Registro &= Format(VL_PIS_ST, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        If VL_COFINS_ST.HasValue = True Then
            Registro &= Format(VL_COFINS_ST, "0.00") & "|"
        Else
            Registro &= "|"
        End If

        ' The text ends with a pipe and carries no line terminator.
        Return Registro
    End Function

End Class
