''' <summary>
''' Carries a 1500 record's values plus a list of REGISTRO_1501 children, and builds the record's
''' own pipe-delimited line. Required amounts are always written with two decimals. Each nullable
''' amount is written only when it holds a value; otherwise it leaves an empty field, so the field
''' count and positions stay fixed. The returned text contains only this record, never the lines of
''' its children.
''' </summary>
Public Class REGISTRO_1500
    Public Property PER_APU_CRED As String
    Public Property ORIG_CRED As T_ORIG_CRED
    Public Property CNPJ_SUC As String
    Public Property COD_CRED As String
    Public Property VL_CRED_APU As Double
    Public Property VL_CRED_EXT_APU As Double?
    Public Property VL_TOT_CRED_APU As Double
    Public Property VL_CRED_DESC_PA_ANT As Double
    Public Property VL_CRED_PER_PA_ANT As Double?
    Public Property VL_CRED_DCOMP_PA_ANT As Double?
    Public Property SD_CRED_DISP_EFD As Double
    Public Property VL_CRED_DESC_EFD As Double?
    Public Property VL_CRED_PER_EFD As Double?
    Public Property VL_CRED_DCOMP_EFD As Double?
    Public Property VL_CRED_TRANS As Double?
    Public Property VL_CRED_OUT As Double?
    Public Property SLD_CRED_FIM As Double?

    ''' <summary>
    ''' Backing list for REG_1501; the setter accepts any list, including Nothing, and replaces the
    ''' one created by the constructor.
    ''' </summary>
    Private _REG_1501 As List(Of REGISTRO_1501)

    Public Property REG_1501 As List(Of REGISTRO_1501)
        Get
            Return _REG_1501
        End Get
        Set(value As List(Of REGISTRO_1501))
            _REG_1501 = value
        End Set
    End Property

    ''' <summary>
    ''' Starts REG_1501 as an empty list so items can be added without a null check; being Private,
    ''' it runs only from code inside this class.
    ''' </summary>
    Private Sub New()
        Me.REG_1501 = New List(Of REGISTRO_1501)
    End Sub

    Public Function RetornaRegistro() As String
        Dim strReg As String = ""
        Dim strCampos As String

        strReg += "|1500|"
        ' String fields are concatenated unchanged; an unset one becomes empty text, giving an
        ' empty field between two pipes.
        strCampos = Me.PER_APU_CRED & "|"
        strCampos += Me.ORIG_CRED & "|"
        strCampos += Me.CNPJ_SUC & "|"
        strCampos += Me.COD_CRED & "|"
        strCampos += Format(Me.VL_CRED_APU, "0.00") & "|"
        ' An absent optional amount appends only the delimiter. With VL_CRED_APU at 100 and
        ' VL_CRED_EXT_APU unset, the text reads |100.00||, which keeps every later field in its
        ' place.
        If Me.VL_CRED_EXT_APU.HasValue Then
            strCampos += Format(Me.VL_CRED_EXT_APU, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        strCampos += Format(Me.VL_TOT_CRED_APU, "0.00") & "|"
        strCampos += Format(Me.VL_CRED_DESC_PA_ANT, "0.00") & "|"
        If Me.VL_CRED_PER_PA_ANT.HasValue Then
            strCampos += Format(Me.VL_CRED_PER_PA_ANT, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.VL_CRED_DCOMP_PA_ANT.HasValue Then
            strCampos += Format(Me.VL_CRED_DCOMP_PA_ANT, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        strCampos += Format(Me.SD_CRED_DISP_EFD, "0.00") & "|"
        If Me.VL_CRED_DESC_EFD.HasValue Then
            strCampos += Format(Me.VL_CRED_DESC_EFD, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.VL_CRED_PER_EFD.HasValue Then
            strCampos += Format(Me.VL_CRED_PER_EFD, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.VL_CRED_DCOMP_EFD.HasValue Then
            strCampos += Format(Me.VL_CRED_DCOMP_EFD, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.VL_CRED_TRANS.HasValue Then
            strCampos += Format(Me.VL_CRED_TRANS, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.VL_CRED_OUT.HasValue Then
            strCampos += Format(Me.VL_CRED_OUT, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        If Me.SLD_CRED_FIM.HasValue Then
            strCampos += Format(Me.SLD_CRED_FIM, "0.00") & "|"
        Else
            strCampos += "|"
        End If
        ' The result starts with |1500| and ends with the pipe after SLD_CRED_FIM; REG_1501 items
        ' must be serialised separately through their own RetornaRegistro.
        strReg += strCampos

        Return strReg
    End Function
End Class
