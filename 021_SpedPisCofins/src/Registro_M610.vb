''' <summary>
''' Builds one M610 line in a fixed field order, each field closed by '|'. It starts with '|M610|',
''' then COD_CONT converted with CDbl and formatted '00', so a value of 1 becomes 01, then the money
''' and rate fields. ALIQ_COFINS, QUANT_BC_COFINS and ALIQ_COFINS_QUANT are nullable: each is
''' formatted '0.00' when set and left as an empty field when Nothing, giving '||', so the field
''' count stays the same either way. RetornaRegistro does not read the child lists, including
''' REG_M610, which holds REGISTRO_M611 items.
''' </summary>
Public Class REGISTRO_M610
    Public Property COD_CONT() As T_COD_CONT
    Public Property VL_REC_BRT() As Double
    Public Property VL_BC_CONT() As Double
    Public Property ALIQ_COFINS() As Double?
    Public Property QUANT_BC_COFINS() As Double?
    Public Property ALIQ_COFINS_QUANT() As Double?
    Public Property VL_CONT_APUR() As Double
    Public Property VL_AJUS_ACRES() As Double
    Public Property VL_AJUS_REDUC() As Double
    Public Property VL_CONT_DIFER() As Double
    Public Property VL_CONT_DIFER_ANT() As Double
    Public Property VL_CONT_PER() As Double

    Public Property REG_M610 As New List(Of REGISTRO_M611)
    Public Property REG_M620 As New List(Of REGISTRO_M620)
    Public Property REG_M630 As New List(Of REGISTRO_M630)

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""

        strReg &= "|M610|"
        strReg &= Format(CDbl(COD_CONT), "00") & "|"
        strReg &= Format(VL_REC_BRT, "0.00") & "|"
        strReg &= Format(VL_BC_CONT, "0.00") & "|"
        If ALIQ_COFINS.HasValue Then
            strReg &= Format(ALIQ_COFINS, "0.00") & "|"
        Else
            strReg &= "|"
        End If

        If QUANT_BC_COFINS.HasValue Then
            strReg &= Format(QUANT_BC_COFINS, "0.00") & "|"
        Else
            strReg &= "|"
        End If

        If ALIQ_COFINS_QUANT.HasValue Then
            strReg &= Format(ALIQ_COFINS_QUANT, "0.00") & "|"
        Else
            strReg &= "|"
        End If

        strReg &= Format(VL_CONT_APUR, "0.00") & "|"
        strReg &= Format(VL_AJUS_ACRES, "0.00") & "|"
        strReg &= Format(VL_AJUS_REDUC, "0.00") & "|"
        strReg &= Format(VL_CONT_DIFER, "0.00") & "|"
        strReg &= Format(VL_CONT_DIFER_ANT, "0.00") & "|"
        strReg &= Format(VL_CONT_PER, "0.00") & "|"


        Return strReg
    End Function
End Class
