' Checks that KeyLog.Log returns an empty string and appends each message as its own line to the
' file in the folder named by the third argument plus .txt.
Imports System.IO
Imports Key.LOG
Imports Xunit

Public Class KeyLogTests
    <Fact>
    Public Sub LogAppendsEachLineToTheUsersFileOfTheDay()
        ' The folder has a unique GUID name and ends in a separator, because the file path is
        ' built by plain concatenation. It is deleted recursively at the end.
        Dim pasta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString()) & Path.DirectorySeparatorChar
        Dim log As New KeyLog()
        Assert.Equal("", log.Log(pasta, "Incluiu cliente|7-ANA", "7-ANA-14122026"))
        Assert.Equal("", log.Log(pasta, "Excluiu cliente|7-ANA", "7-ANA-14122026"))
        Assert.Equal({"Incluiu cliente|7-ANA", "Excluiu cliente|7-ANA"}, File.ReadAllLines(pasta & "7-ANA-14122026.txt"))
        Directory.Delete(pasta, True)
    End Sub
End Class
