''' <summary>
''' Models block A records as nested objects, each turning its own fields into one pipe-delimited
''' line through RetornaRegistro. BLOCO_A holds A010 entries, each A010 holds A100 documents, and
''' each A100 holds A110, A111, A120 and A170 lists. RetornaRegistro never visits these children, so
''' a caller must walk the lists itself to write child lines. A001 stands outside the BLOCO_A tree.
''' </summary>
Public Class BLOCO_A


    ''' <summary>
    ''' Created together with the instance, so a caller can add entries without a null check.
    ''' </summary>
    Public Property REG_A010 As New List(Of REGISTRO_A010)

End Class

Public Class REGISTRO_A001

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        ' Each line opens with a pipe and the register code, and every field is followed by a
        ' pipe, so a line with one field reads |A001|value|.
        vRetorno = vRetorno & "|" & "A001" & "|"
        vRetorno = vRetorno & IND_MOV & "|"

        Return vRetorno
    End Function

    Public Property IND_MOV As T_IND_MOV

End Class

Public Class REGISTRO_A010

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "A010" & "|"
        vRetorno = vRetorno & CNPJ & "|"


        Return vRetorno
    End Function


    Public Property CNPJ As String

    ''' <summary>
    ''' Child documents of this A010; the A010 line itself carries only CNPJ.
    ''' </summary>
    Public Property REG_A100 As New List(Of REGISTRO_A100)

End Class

Public Class REGISTRO_A100
    Public Sub New()

    End Sub

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "A100" & "|"
        vRetorno = vRetorno & IND_OPER & "|"
        vRetorno = vRetorno & IND_EMIT & "|"
        ' String fields left as Nothing become empty text under &, giving an empty field between
        ' two pipes rather than an error.
        vRetorno = vRetorno & COD_PART & "|"
        vRetorno = vRetorno & Format(COD_SIT.ToString, "00") & "|"
        vRetorno = vRetorno & SER & "|"
        vRetorno = vRetorno & SUBS & "|"
        vRetorno = vRetorno & NUM_DOC & "|"
        vRetorno = vRetorno & CHV_NFSE & "|"
        ' DT_DOC is not nullable, so it is always written as two-digit day, two-digit month and
        ' four-digit year with no separators, and has no empty case.
        vRetorno = vRetorno & Format(DT_DOC, "ddMMyyyy") & "|"
        ' Optional values write an empty field when missing, so every later field keeps its
        ' position in the line.
        If DT_EXE_SERV.HasValue Then
            vRetorno = vRetorno & Format(DT_EXE_SERV, "ddMMyyyy") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        ' Plain doubles go through default string conversion and carry no fixed decimals, so 1500
        ' is written as 1500, not 1500.00, unlike the nullable amounts below.
        vRetorno = vRetorno & VL_DOC & "|"
        vRetorno = vRetorno & IND_PGTO & "|"
        If VL_DESC.HasValue Then
            ' A value of 12.5 appends 12.50| where the current culture uses a dot as its decimal
            ' separator, because Format follows the current culture.
            vRetorno = vRetorno & Format(VL_DESC, "0.00") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        vRetorno = vRetorno & VL_BC_PIS & "|"
        vRetorno = vRetorno & VL_PIS & "|"
        vRetorno = vRetorno & VL_BC_COFINS & "|"
        vRetorno = vRetorno & VL_COFINS & "|"
        If VL_PIS_RET.HasValue Then
            vRetorno = vRetorno & Format(VL_PIS_RET, "0.00") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        If VL_COFINS_RET.HasValue Then
            vRetorno = vRetorno & Format(VL_COFINS_RET, "0.00") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        If VL_ISS.HasValue Then
            vRetorno = vRetorno & Format(VL_ISS, "0.00") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If

        Return vRetorno
    End Function

    Public Property IND_OPER As T_IND_OPER

    Public Property IND_EMIT As T_IND_EMIT

    Public Property COD_PART As String

    Public Property COD_SIT As T_COD_SIT

    Public Property SER As String

    Public Property SUBS As String

    Public Property NUM_DOC As String

    Public Property CHV_NFSE As String

    Public Property DT_DOC As DateTime

    Public Property DT_EXE_SERV As Nullable(Of DateTime)

    Public Property VL_DOC As Double

    Public Property IND_PGTO As T_IND_PGTO

    Public Property VL_DESC As Nullable(Of Double)

    Public Property VL_BC_PIS As Double

    Public Property VL_PIS As Double

    Public Property VL_BC_COFINS As Double

    Public Property VL_COFINS As Double

    Public Property VL_PIS_RET As Nullable(Of Double)

    Public Property VL_COFINS_RET As Nullable(Of Double)

    Public Property VL_ISS As Nullable(Of Double)

    ''' <summary>
    ''' These child lists start empty and are only held here; RetornaRegistro writes none of them.
    ''' </summary>
    Public Property REG_A110 As New List(Of REGISTRO_A110)

    Public Property REG_A111 As New List(Of REGISTRO_A111)

    Public Property REG_A120 As New List(Of REGISTRO_A120)

    Public Property REG_A170 As New List(Of REGISTRO_A170)

End Class

Public Class REGISTRO_A110

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "A110" & "|"
        vRetorno = vRetorno & COD_INF & "|"
        vRetorno = vRetorno & TXT_COMPL & "|"

        Return vRetorno
    End Function

    Public Property COD_INF As String

    Public Property TXT_COMPL As String

End Class


Public Class REGISTRO_A111
    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "A111" & "|"
        vRetorno = vRetorno & NUM_PROC & "|"
        vRetorno = vRetorno & IND_PROC & "|"

        Return vRetorno
    End Function
    Public Property NUM_PROC As String

    Public Property IND_PROC As T_IND_PROC

End Class

Public Class REGISTRO_A120

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "A120" & "|"
        ' All A120 amounts are strings and are appended unchanged, so any numeric formatting must
        ' happen before assignment.
        vRetorno = vRetorno & VL_TOT_SERV & "|"
        vRetorno = vRetorno & VL_BC_PIS & "|"
        vRetorno = vRetorno & VL_PIS_IMP & "|"
        ' A missing payment date leaves an empty field, and a present one uses the same ddMMyyyy
        ' layout as A100.
        If DT_PAG_PIS.HasValue Then
            vRetorno = vRetorno & Format(DT_PAG_PIS, "ddMMyyyy") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        vRetorno = vRetorno & VL_BC_COFINS & "|"
        vRetorno = vRetorno & VL_COFINS_IMP & "|"
        If DT_PAG_COFINS.HasValue Then
            vRetorno = vRetorno & Format(DT_PAG_COFINS, "ddMMyyyy") & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        vRetorno = vRetorno & LOC_EXE_SERV & "|"

        Return vRetorno
    End Function

    Public Property VL_TOT_SERV As String

    Public Property VL_BC_PIS As String

    Public Property VL_PIS_IMP As String

    Public Property DT_PAG_PIS As Nullable(Of DateTime)

    Public Property VL_BC_COFINS As String

    Public Property VL_COFINS_IMP As String

    Public Property DT_PAG_COFINS As Nullable(Of DateTime)

    Public Property LOC_EXE_SERV As T_LOC_EXE_SERV

End Class
