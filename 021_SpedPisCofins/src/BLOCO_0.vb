''' <summary>
''' Holds the block 0 records. The 0001 opener and the 0990 closer are built by the writer, which
''' also writes each child line after its parent.
''' </summary>
Public Class BLOCO_0

    Public Property REG_0000 As New REGISTRO_0000
    Public Property REG_0100 As New List(Of REGISTRO_0100)
    ''' <summary>
    ''' Starts filled, so callers can set its fields at once; the writer skips it when Nothing.
    ''' </summary>
    Public Property REG_0110 As New REGISTRO_0110
    ''' <summary>
    ''' One 0140 per establishment; each owns its own 0150, 0190, 0200, 0400 and 0450 lists.
    ''' </summary>
    Public Property REG_0140 As New List(Of REGISTRO_0140)
    Public Property REG_0500 As New List(Of REGISTRO_0500)
    Public Property REG_0600 As New List(Of REGISTRO_0600)

End Class

''' <summary>
''' Opening record of the file: the period, the company and its nature.
''' </summary>
Public Class REGISTRO_0000

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "0000" & "|"
        vRetorno = vRetorno & COD_VER & "|"
        ' The & operator writes the enum's numeric value: 0 original, 1 rectifying.
        vRetorno = vRetorno & TIPO_ESCRIT & "|"
        ' Without a special situation the field stays empty.
        If IND_SIT_ESP.HasValue Then
            vRetorno = vRetorno & CInt(IND_SIT_ESP) & "|"
        Else
            vRetorno = vRetorno & "|"
        End If
        vRetorno = vRetorno & NUM_REC_ANTERIOR & "|"
        vRetorno = vRetorno & Format(DT_INI, "ddMMyyyy") & "|"
        vRetorno = vRetorno & Format(DT_FIN, "ddMMyyyy") & "|"
        vRetorno = vRetorno & NOME & "|"
        vRetorno = vRetorno & CNPJ & "|"
        vRetorno = vRetorno & UF & "|"
        ' The municipality code is written with 7 digits, e.g. 1234 becomes "0001234".
        vRetorno = vRetorno & COD_MUN.ToString.PadLeft(7, "0") & "|"
        vRetorno = vRetorno & SUFRAMA & "|"
        ' Two digits, e.g. 0 becomes "00".
        vRetorno = vRetorno & Format(CInt(IND_NAT_PJ), "00") & "|"
        vRetorno = vRetorno & IND_ATIV & "|"

        Return vRetorno
    End Function

    Public Property COD_VER As String
    Public Property TIPO_ESCRIT As T_TIPO_ESCRIT
    Public Property IND_SIT_ESP As T_IND_SIT_ESP?
    Public Property NUM_REC_ANTERIOR As String
    Public Property DT_INI As Date
    Public Property DT_FIN As Date
    Public Property NOME As String
    Public Property CNPJ As String
    Public Property UF As String
    Public Property COD_MUN As Long
    Public Property SUFRAMA As String
    Public Property IND_NAT_PJ As T_IND_NAT_PJ
    Public Property IND_ATIV As T_IND_ATIV

End Class

Public Class REGISTRO_0001

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "0001" & "|"
        vRetorno = vRetorno & IND_MOV & "|"

        Return vRetorno
    End Function

    Public Property IND_MOV As T_IND_MOV

End Class

''' <summary>
''' Accountant's data. Text fields go out as given; Nothing gives an empty field.
''' </summary>
Public Class REGISTRO_0100

    Public Function RetornaRegistro() As String
        Dim vRetorno As String
        vRetorno = ""

        vRetorno = vRetorno & "|" & "0100" & "|"
        vRetorno = vRetorno & NOME & "|"
        vRetorno = vRetorno & CPF & "|"
        vRetorno = vRetorno & CRC & "|"
        vRetorno = vRetorno & CNPJ & "|"
        vRetorno = vRetorno & CEP & "|"
        vRetorno = vRetorno & ENDE & "|"
        vRetorno = vRetorno & NUM & "|"
        vRetorno = vRetorno & COMPL & "|"
        vRetorno = vRetorno & BAIRRO & "|"
        vRetorno = vRetorno & FONE & "|"
        vRetorno = vRetorno & FAX & "|"
        vRetorno = vRetorno & EMAIL & "|"
        vRetorno = vRetorno & COD_MUN & "|"

        Return vRetorno
    End Function

    Public Property NOME As String
    Public Property CPF As String
    Public Property CRC As String
    Public Property CNPJ As String
    Public Property CEP As String
    Public Property ENDE As String
    Public Property NUM As String
    Public Property COMPL As String
    Public Property BAIRRO As String
    Public Property FONE As String
    Public Property FAX As String
    Public Property EMAIL As String
    Public Property COD_MUN As String

End Class
