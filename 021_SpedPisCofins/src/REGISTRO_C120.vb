''' <summary>
''' Builds one pipe-delimited text line for a C120 record. It writes the register tag, then each
''' property in a fixed order, and closes every field with a pipe. Unset amounts become empty
''' fields, so later positions never shift.
''' </summary>
Public Class REGISTRO_C120
    Public Property COD_DOC_IMP As T_COD_DOC_IMP
    Public Property NUM_DOC_IMP As String
    Public Property VL_PIS_IMP As Nullable(Of Double)
    Public Property VL_COFINS_IMP As Nullable(Of Double)
    Public Property NUM_ACDRAW As String


    Public Function RetornaRegistro() As String
        Dim reg As String = ""

        reg &= "|C120|"
        reg &= CInt(COD_DOC_IMP) & "|"
        reg &= NUM_DOC_IMP & "|"
        If VL_PIS_IMP.HasValue Then reg &= Format(VL_PIS_IMP, "0.00") & "|" Else reg &= "|"
        If VL_COFINS_IMP.HasValue Then reg &= Format(VL_COFINS_IMP, "0.00") & "|" Else reg &= "|"
        reg &= NUM_ACDRAW & "|"

        Return reg
    End Function
End Class
