''' <summary>
''' Log of the users' actions and of the screens' errors, kept as text files. The screens call
''' Log(_pathApp &amp; "\LOG\", msgLog, nome): the line msgLog (action|user code-name|Windows
''' user|date and time, or an error with its stack trace) is added at the end of the file
''' nome.txt in that folder, so each user gets one file per day ("7-ANA-14122025") and each
''' screen one error file ("Erros View.Compras").
''' </summary>
Public Class KeyLog

    ''' <summary>
    ''' Appends msgLog as one line to Pasta &amp; NomeArquivo &amp; ".txt", making the folder when
    ''' it is missing. Returns "" when the line was written, or else the error's message: the
    ''' screens log from Catch and Finally blocks, so a log that can't be written stops nothing.
    ''' </summary>
    Public Function Log(Pasta As String, msgLog As String, NomeArquivo As String) As String
        Try
            If Not IO.Directory.Exists(Pasta) Then
                IO.Directory.CreateDirectory(Pasta)
            End If
            IO.File.AppendAllText(Pasta & NomeArquivo & ".txt", msgLog & vbCrLf)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
