Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Solar.Extencao

    ' Dates as the screens, the charts, the fiscal XML and the document numbers write them.
    Partial Public Module ExtencaoSolar

        Private ReadOnly NomesDosMeses() As String = {"JANEIRO", "FEVEREIRO", "MARÇO", "ABRIL", "MAIO", "JUNHO",
                                                      "JULHO", "AGOSTO", "SETEMBRO", "OUTUBRO", "NOVEMBRO", "DEZEMBRO"}

        ''' <summary>
        ''' The name of a month from its number ("03" or "3" gives "MARÇO"), for the charts' labels;
        ''' a text that is no month from 1 to 12 comes back as it was.
        ''' </summary>
        <Extension()>
        Public Function MesLiteral(ByVal mes As String) As String
            Dim n As Integer
            If mes IsNot Nothing AndAlso Integer.TryParse(mes.Trim, n) AndAlso n >= 1 AndAlso n <= 12 Then
                Return NomesDosMeses(n - 1)
            End If
            Return If(mes, "")
        End Function

        ''' <summary>
        ''' A date and time as digits only, "yyyyMMddHHmmss" (5 March 2024 14:07:09 gives
        ''' "20240305140709"), for a document number made from the moment.
        ''' </summary>
        Public Function ParaDataHoraString_EX(ByVal data As Date) As String
            Return data.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A date or date-time of the fiscal XML ("2024-03-05" or "2024-03-05T14:07:09-04:00") as a
        ''' Date, in the clock time written there; a text that is no date gives Date.MinValue.
        ''' </summary>
        Public Function GetDateTime(ByVal texto As String) As DateTime
            If String.IsNullOrWhiteSpace(texto) Then Return DateTime.MinValue
            Dim comFuso As DateTimeOffset
            If DateTimeOffset.TryParse(texto.Trim, CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal, comFuso) Then
                Return comFuso.DateTime
            End If
            Dim data As DateTime
            If DateTime.TryParse(texto.Trim, CultureInfo.CurrentCulture, DateTimeStyles.None, data) Then Return data
            Return DateTime.MinValue
        End Function

        ''' <summary>
        ''' A date of the screens (text in the program's culture, or a Date) as the fiscal XML writes
        ''' it, "yyyy-MM-dd"; a text that is no date gives "".
        ''' </summary>
        Public Function DataInvertidaNFe(ByVal data As Object) As String
            If data Is Nothing OrElse Not IsDate(data) Then Return ""
            Return CDate(data).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A date of the fiscal XML ("2024-03-05", or a Date read from it) as the screens write it, in
        ''' the program's short date format ("05/03/2024"); any other text comes back as it was.
        ''' </summary>
        Public Function InverteDataXML(ByVal data As Object) As String
            If data Is Nothing Then Return ""
            If TypeOf data Is Date Then Return FormatDateTime(CDate(data), DateFormat.ShortDate)
            Dim texto As String = data.ToString.Trim
            Dim lida As DateTime
            If texto.Length >= 10 AndAlso DateTime.TryParseExact(texto.Substring(0, 10), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, lida) Then
                Return FormatDateTime(lida, DateFormat.ShortDate)
            End If
            Return texto
        End Function

        ''' <summary>
        ''' A date and time of the screens as a MySQL server takes it, "yyyy-MM-dd HH:mm:ss"; a text
        ''' that is no date gives "".
        ''' </summary>
        Public Function ConvertDataMysql(ByVal data As String) As String
            If data Is Nothing OrElse Not IsDate(data) Then Return ""
            Return CDate(data).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>True when the text is a date in the program's culture ("31/01/2024").</summary>
        Public Function ValidaData(ByVal data As String) As Boolean
            Return data IsNot Nothing AndAlso data.Trim <> "" AndAlso IsDate(data)
        End Function

    End Module

End Namespace
