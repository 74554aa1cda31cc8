''' <summary>
''' Produces one M620 line in a fixed field order. COD_AJ is written after a literal '0'. The three
''' string fields are copied unchanged, and a Nothing value gives an empty field between the pipes.
''' </summary>
Public Class REGISTRO_M620
    Public Property IND_AJ() As T_IND_AJ
    Public Property VL_AJ() As Double
    Public Property COD_AJ() As T_COD_AJ
    Public Property NUM_DOC() As String
    Public Property DESCR_AJ() As String
    Public Property DT_REF() As String

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""

        strReg &= "|M620|"
        strReg &= IND_AJ & "|"
        strReg &= Format(VL_AJ, "0.00") & "|"
        strReg &= "0" & COD_AJ & "|"
        strReg &= NUM_DOC & "|"
        strReg &= DESCR_AJ & "|"
        strReg &= DT_REF & "|"

        Return strReg
    End Function
End Class
