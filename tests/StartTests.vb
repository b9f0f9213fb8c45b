Public Class StartTests
    <Fact>
    Public Sub StartShowsLoginAndMakesTheResultFolders()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "doass-start-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        For Each Library In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(F) F.Contains("DoAss.exe") Or F.EndsWith(".dll"))
            IO.File.Copy(Library, IO.Path.Combine(Folder, IO.Path.GetFileName(Library)))
        Next
        Dim Start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "DoAss.exe") & """") With {.UseShellExecute = False}
        Dim Running As Process = Process.Start(Start)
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
