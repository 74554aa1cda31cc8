''' <summary>
''' Holds a 1501 detail record's values with an optional REGISTRO_1502 child, and renders them as
''' one pipe-delimited line in fixed field order. Strings are concatenated unchanged, amounts and
''' the rate use two-decimal formatting, and the CST code is zero padded. The child record is not
''' written by this method.
''' </summary>
Public Class REGISTRO_1501
    Public Property COD_PART As String
    Public Property COD_ITEM As String
    Public Property COD_MOD As String
    Public Property SER As String
    Public Property SUB_SER As String
    Public Property NUM_DOC As String
    Public Property DT_OPER As Date
    Public Property CHV_NFE As String
    Public Property VL_OPER As Double
    Public Property CFOP As String
    Public Property NAT_BC_CRED As String
    Public Property IND_ORIG_CRED As T_IND_ORIG_CRED
    Public Property CST_COFINS As Int32
    Public Property VL_BC_COFINS As Double
    Public Property ALIQ_COFINS As Double
    Public Property VL_COFINS As Double
    Public Property COD_CTA As String
    Public Property COD_CCUS As String
    Public Property DESC_COMPL As String
    Public Property PER_ESCRIT As String
    Public Property CNPJ As String


    ''' <summary>
    ''' A single child record rather than a list; it stays Nothing until assigned, and nothing in
    ''' this class reads it.
    ''' </summary>
    Private _REG_1502 As REGISTRO_1502
    Public Property REG_1502 As REGISTRO_1502
        Get
            Return _REG_1502
        End Get
        Set(value As REGISTRO_1502)
            _REG_1502 = value
        End Set
    End Property

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""
        Dim strCampos As String

        strReg += "|1501|"
        ' Unset string properties concatenate as empty text, so optional identifiers such as
        ' SUB_SER or CHV_NFE come out as empty fields.
        strCampos = Me.COD_PART & "|"
        strCampos += Me.COD_ITEM & "|"
        strCampos += Me.COD_MOD & "|"
        strCampos += Me.SER & "|"
        strCampos += Me.SUB_SER & "|"
        strCampos += Me.NUM_DOC & "|"
        strCampos += Format(Me.DT_OPER, "0.00") & "|"
        strCampos += Me.CHV_NFE & "|"
        strCampos += Format(Me.VL_OPER, "0.00") & "|"
        strCampos += Me.CFOP & "|"
        strCampos += Me.NAT_BC_CRED & "|"
        strCampos += Me.IND_ORIG_CRED & "|"
        ' Pads the CST to at least two digits: 1 becomes 01, 50 stays 50, and a value of three or
        ' more digits is left unchanged.
        strCampos += Me.CST_COFINS.ToString.PadLeft(2, "0"c) & "|"
        strCampos += Format(Me.VL_BC_COFINS, "0.00") & "|"
        ' The rate uses the same two-decimal pattern as the amounts, so 9.5 is written as 9.50.
        strCampos += Format(Me.ALIQ_COFINS, "0.00") & "|"
        strCampos += Format(Me.VL_COFINS, "0.00") & "|"
        strCampos += Me.COD_CTA & "|"
        strCampos += Me.COD_CCUS & "|"
        strCampos += Me.DESC_COMPL & "|"
        strCampos += Me.PER_ESCRIT & "|"
        strCampos += Me.CNPJ & "|"
        strReg += strCampos

        Return strReg
    End Function
End Class
