''' <summary>
''' Starts a copy of the program under Mono from a fresh temporary folder. It then waits up to 60
''' seconds for SeriesNumber.txt and exactly nine subfolders, including 词条域名查询结果. It checks the
''' file's text and that the process is still running, and kills the process in Finally even when a
''' check fails.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsLoginAndMakesTheResultFolders()
        Dim Running As Process = Nothing
        Dim Folder As String = StartCopy(Running)
        Try
            Assert.True(WaitFor(Function() IO.File.Exists(IO.Path.Combine(Folder, "SeriesNumber.txt")) AndAlso
                                    IO.Directory.GetDirectories(Folder).Length = 9, 60))
            Assert.Contains(IO.Path.Combine(Folder, "词条域名查询结果"), IO.Directory.GetDirectories(Folder))
            Assert.Equal("sampleagent", IO.File.ReadAllText(IO.Path.Combine(Folder, "SeriesNumber.txt")).Trim())
            Assert.False(Running.HasExited)
        Finally
            Running.Kill()
        End Try
    End Sub
End Class
