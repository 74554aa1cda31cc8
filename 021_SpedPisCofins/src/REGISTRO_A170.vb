''' <summary>
''' One service-document item line of block A. Each property maps to the numbered field named in its
''' summary.
''' </summary>
Public Class REGISTRO_A170
    ''' <summary>
    ''' Campo 02 - NUM_ITEM
    ''' </summary>
    Public Property NUM_ITEM As String

    ''' <summary>
    ''' Campo 03 - COD_ITEM
    ''' </summary>
    Public Property COD_ITEM As String

    ''' <summary>
    ''' Campo 04 - DESCR_COMPL
    ''' </summary>
    Public Property DESCR_COMPL As String

    ''' <summary>
    ''' Campo 05 - VL_ITEM
    ''' </summary>
    Public Property VL_ITEM As Double

    ''' <summary>
    ''' Campo 06 - VL_DESC
    ''' </summary>
    Public Property VL_DESC As Double?

    ''' <summary>
    ''' Campo 07 - NAT_BC_CRED
    ''' </summary>
    Public Property NAT_BC_CRED As String

    ''' <summary>
    ''' Campo 08 - IND_ORIG_CRED
    ''' </summary>
    Public Property IND_ORIG_CRED As T_IND_ORIG_CRED

    ''' <summary>
    ''' Campo 09 - CST_PIS
    ''' </summary>
    Public Property CST_PIS As T_COD_SIT_PIS

    ''' <summary>
    ''' Campo 10 - VL_BC_PIS
    ''' </summary>
    Public Property VL_BC_PIS As Double?

    ''' <summary>
    ''' Campo 11 - ALIQ_PIS
    ''' </summary>
    Public Property ALIQ_PIS As Double?

    ''' <summary>
    ''' Campo 12 - VL_PIS
    ''' </summary>
    Public Property VL_PIS As Double?

    ''' <summary>
    ''' Campo 13 - CST_COFINS
    ''' </summary>
    Public Property CST_COFINS As T_COD_SIT_COFINS

    ''' <summary>
    ''' Campo 14 - VL_BC_COFINS
    ''' </summary>
    Public Property VL_BC_COFINS As Double?

    ''' <summary>
    ''' Campo 15 - ALIQ_COFINS
    ''' </summary>
    Public Property ALIQ_COFINS As Double?

    ''' <summary>
    ''' Campo 16 - VL_COFINS
    ''' </summary>
    Public Property VL_COFINS As Double?

    ''' <summary>
    ''' Campo 17 - COD_CTA
    ''' </summary>
    Public Property COD_CTA As String

    ''' <summary>
    ''' Campo 18 - COD_CCUS
    ''' </summary>
    Public Property COD_CCUS As String

    ''' <summary>
    ''' Field order is fixed only by this method. Every field ends with a pipe, so the line starts
    ''' and ends with "|". A null optional value still emits an empty field so later positions stay
    ''' aligned.
    ''' </summary>
    Public Function RetornaRegistro() As String
        Dim LINHA As String = ""
        LINHA &= "|A170|"
        LINHA &= NUM_ITEM & "|"
        LINHA &= COD_ITEM & "|"
        LINHA &= DESCR_COMPL & "|"
        ' Format follows the current culture's decimal separator, so 1234.5 gives "1234,50" under
        ' pt-BR but "1234.50" under an invariant culture.
        LINHA &= Format(Me.VL_ITEM, "0.00") & "|"

        If Me.VL_DESC IsNot Nothing Then
            LINHA &= Format(Me.VL_DESC, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        LINHA &= Me.NAT_BC_CRED & "|"

        ' NaoEspecificado leaves the field empty. Any other member is written as its numeric enum
        ' value.
        If Me.IND_ORIG_CRED <> T_IND_ORIG_CRED.NaoEspecificado Then
            LINHA &= Me.IND_ORIG_CRED & "|"
        Else
            LINHA &= "|"
        End If

        ' The "00" pattern pads to two digits, so situation code 1 becomes "01".
        LINHA &= Format(CDbl(Me.CST_PIS), "00") & "|"

        If Me.VL_BC_PIS IsNot Nothing Then
            LINHA &= Format(Me.VL_BC_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.ALIQ_PIS IsNot Nothing Then
            LINHA &= Format(Me.ALIQ_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.VL_PIS IsNot Nothing Then
            LINHA &= Format(Me.VL_PIS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        LINHA &= Format(CDbl(Me.CST_COFINS), "00") & "|"

        If Me.VL_BC_COFINS IsNot Nothing Then
            LINHA &= Format(Me.VL_BC_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.ALIQ_COFINS IsNot Nothing Then
            LINHA &= Format(Me.ALIQ_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        If Me.VL_COFINS IsNot Nothing Then
            LINHA &= Format(Me.VL_COFINS, "0.00") & "|"
        Else
            LINHA &= "|"
        End If

        LINHA &= Me.COD_CTA & "|"
        LINHA &= Me.COD_CCUS & "|"

        Return LINHA
    End Function

End Class
