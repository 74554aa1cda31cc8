''' <summary>
''' Produces one M611 line. It starts with '|M611|', then the text of IND_TIP_COOP left-padded with
''' zeros to at least two characters, so '1' becomes '01'. Four money fields formatted '0.00'
''' follow, each closed by '|'.
''' </summary>
Public Class REGISTRO_M611
    Public Property IND_TIP_COOP() As T_IND_TIP_COOP
    Public Property VL_BC_CONT_ANT_EXC_COOP() As Double
    Public Property VL_EXC_COOP_GER() As Double
    Public Property VL_EXC_ESP_COOP() As Double
    Public Property VL_BC_CONT() As Double


    Public Function RetornaRegistro() As String
        Dim strReg As String = ""

        strReg &= "|M611|"

        strReg &= (IND_TIP_COOP.ToString).PadLeft(2, "0"c) & "|"
        strReg &= Format(VL_BC_CONT_ANT_EXC_COOP, "0.00") & "|"
        strReg &= Format(VL_EXC_COOP_GER, "0.00") & "|"
        strReg &= Format(VL_EXC_ESP_COOP, "0.00") & "|"
        strReg &= Format(VL_BC_CONT, "0.00") & "|"

        Return strReg
    End Function
End Class
