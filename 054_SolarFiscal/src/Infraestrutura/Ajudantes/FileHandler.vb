' Helpers that copy, move, write, delete and read files. Copy and Create both call CreateFolder,
' which builds any missing directory with a full-control allow rule for the local all-users group.
' Create writes the text at the given path and then writes the same text again on drive C: through
' SaveXMLLocal. Cut is Copy followed by deleting the source.
Imports System.IO, System.Xml, System.Text
Imports System.Web.Script.Serialization
Imports System.Security.AccessControl
Imports System.Globalization

Namespace Infraestrutura.Ajudantes

Public Class FileHandler

    Public Sub Copy(source As String, destiny As String)
        Try
            ' destiny must contain a backslash, or LastIndexOf returns -1 and Substring throws.
            Dim destinyPath As String = destiny.Substring(0, destiny.LastIndexOf("\"c))
            Dim destinyName As String = destiny.Substring(destinyPath.Length + 1)
            CreateFolder(destinyPath)

            'Verifica se o arquivo já existe
            Dim parcela As Integer = 1

            While System.IO.File.Exists(destinyPath & "\" & destinyName)
                ' The name is rebuilt from destiny on each pass, so suffixes never pile up. For
                ' example, if nota.xml exists the loop tries nota(1).xml, then nota(2).xml.
                destinyName = destiny.Substring(destinyPath.Length + 1)
                ' Assumes a four-character extension such as ".xml" when placing the counter.
                destinyName = destinyName.Substring(0, destinyName.Length - 4) + "(" + parcela.ToString() + ")" + destinyName.Substring(destinyName.Length - 4)
                parcela += 1
            End While
            System.IO.File.Copy(source, destinyPath & "\" & destinyName)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function Create(path As String, name As String, text As String) As Boolean
        ' Removing separators and colons keeps the file name inside path.
        Dim pathName As String = BuildPathName(path, name.Replace("\", "").Replace("/", "").Replace(":", ""))

        Try
            CreateFolder(path)
            If System.IO.File.Exists(pathName) Then Delete(pathName)
            ' The file was just deleted, so appending amounts to overwriting it.
            Dim sw As StreamWriter = System.IO.File.AppendText(pathName)
            sw.Write(text)
            sw.Close()
            ' A failure here also returns False, even though the primary file was already written.
            SaveXMLLocal(path, pathName, text)
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Shared Sub CreateFolder(pathFolder As String)
        If IO.Directory.Exists(pathFolder) Then Return

        Try
            Dim directorySecurity As New DirectorySecurity()
            Dim user As String = "Todos"
            user = If(Not CultureInfo.InstalledUICulture.Name.Equals("pt-BR"), "Everyone", "Todos")
            directorySecurity.AddAccessRule(New FileSystemAccessRule(user, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))
            IO.Directory.CreateDirectory(pathFolder, directorySecurity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub CreateLog(path As String, name As String, text As String)
        Try
            Dim pathName As String = System.IO.Path.Combine(path, name.Replace("\", "").Replace("/", "").Replace(":", ""))
            CreateFolder(path)
            ' Any error is swallowed, so the caller cannot tell whether the log was written.
            If System.IO.File.Exists(pathName) Then System.IO.File.Delete(pathName)
            System.IO.File.WriteAllText(pathName, text)
        Catch
        End Try
    End Sub

    Public Sub Cut(source As String, destiny As String)
        Try
            Copy(source, destiny)
            ' The source is deleted only after Copy succeeds, and Copy may have renamed the
            ' destination.
            Delete(source)
        Catch
            Throw
        End Try
    End Sub

    Public Function Delete(pathName As String) As Boolean
        Try
            System.IO.File.Delete(pathName)
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function LerXML(caminhoXML As String) As String
        Dim doc As New XmlDocument()
        ' With no resolver, external DTDs and entities are not fetched.
        doc.XmlResolver = Nothing
        Dim xml As String = ""
        If IO.File.Exists(caminhoXML) Then
            doc.Load(caminhoXML)
            xml = doc.InnerXml
        End If
        Return xml
    End Function

    Private Function BuildPathName(path As String, name As String) As String
        Dim pathName As String = path
        If pathName.Substring(pathName.Length - 1, 1) <> "\" Then pathName = pathName & "\"
        pathName = pathName & name
        ' The test looks at the whole path, so a dot in a folder name also stops ".txt" from being
        ' added.
        If pathName.IndexOf(".") = -1 Then pathName = pathName & ".txt"
        Return pathName
    End Function

    Private Sub SaveXMLLocal(pathLocal As String, pathName As String, text As String)

        ' Swaps the first two characters for "C:", so "D:\xml" becomes "C:\xml".
        pathLocal = "C:" & pathLocal.Substring(2)

        CreateFolder(pathLocal)
        pathName = "C:" & pathName.Substring(2)

        If System.IO.File.Exists(pathName) Then Delete(pathName)
        Dim sw As StreamWriter = System.IO.File.AppendText(pathName)
        sw.Write(text)
        sw.Close()
    End Sub

End Class
End Namespace
