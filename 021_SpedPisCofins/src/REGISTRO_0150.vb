''' <summary>
''' Holds the fields of one 0150 record. RetornaRegistro joins them into a line that starts with
''' "|0150|" and puts a pipe after every field, so the line also ends with a pipe.
''' </summary>
Public Class REGISTRO_0150
    Public Property COD_PART As String
    Public Property NOME As String
    Public Property COD_PAIS As Int32
    Public Property CNPJ As String
    Public Property CPF As String
    Public Property IE As String
    Public Property COD_MUN As Int64?
    Public Property SUFRAMA As String
    Public Property ENDE As String
    Public Property NUM As String
    Public Property COMPL As String
    Public Property BAIRRO As String
    Public Function RetornaRegistro() As String
        Dim sRetorno As String = ""
        sRetorno += "|0150|"
        sRetorno += Me.COD_PART + "|"
        sRetorno += Me.NOME + "|"
        sRetorno += Me.COD_PAIS & "|"
        sRetorno += Me.CNPJ + "|"
        sRetorno += Me.CPF + "|"
        sRetorno += Me.IE + "|"
        ' A Nothing COD_MUN compares to Nothing, which If treats as False, so a null and a zero
        ' both give an empty field. Any other value is padded on the left to seven digits, for
        ' example 123 becomes "0000123".
        If Me.COD_MUN <> 0 Then
            sRetorno += Me.COD_MUN.ToString().PadLeft(7, "0"c) + "|"
        Else
            sRetorno += "|"
        End If

        sRetorno += Me.SUFRAMA + "|"
        If Not ENDE Is Nothing AndAlso ENDE.Trim() <> "" Then
            ' Padding to 60 characters and taking the first 60 cuts longer text at 60. The trim
            ' then removes the padding. Null or blank text gives an empty field.
            sRetorno += Me.ENDE.PadRight(60).Substring(0, 60).Trim() + "|"
        Else
            sRetorno += "|"
        End If

        sRetorno += Me.NUM + "|"
        If Not COMPL Is Nothing AndAlso COMPL.Trim <> "" Then
            sRetorno += Me.COMPL.PadRight(60).Substring(0, 60).Trim() + "|"
        Else
            sRetorno += "|"
        End If
        If Not BAIRRO Is Nothing AndAlso BAIRRO.Trim() <> "" Then
            sRetorno += Me.BAIRRO.PadRight(60).Substring(0, 60).Trim() + "|"
        Else
            sRetorno += "|"
        End If
        Return sRetorno
    End Function

End Class
