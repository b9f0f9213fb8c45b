Imports System.Reflection

''' <summary>
''' Test helpers: the stand-in started once for the run, a message pump, and message boxes answered
''' and recorded instead of waiting for a person.
''' </summary>
Public Module Ui
    Private Started As Boolean = False

    ''' <summary>Starts the stand-in on the ports .ci/run gives through http_proxy and DOASS_WHOIS.</summary>
    Public Sub StartStub()
        If Started Then Exit Sub
        Dim HttpPort As Integer = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
        Dim WhoisPort As Integer = CInt(Environment.GetEnvironmentVariable("DOASS_WHOIS").Split(":"c)(1))
        Stubs.StubServer.Start(HttpPort, WhoisPort)
        Started = True
    End Sub

    Private TablesCopied As Boolean = False

    ''' <summary>
    ''' The program reads access\ beside its start folder, which under the test runner is the
    ''' runner's: the tables go there as the build puts them beside DoAss.exe, the database anew.
    ''' </summary>
    Public Sub CopyTables()
        If TablesCopied Then Exit Sub
        Dim Access As String = IO.Path.Combine(Application.StartupPath, "access")
        IO.Directory.CreateDirectory(Access)
        IO.File.Delete(IO.Path.Combine(Access, "myword.mdb"))
        For Each Table As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "access"), "*.txt")
            IO.File.Copy(Table, IO.Path.Combine(Access, IO.Path.GetFileName(Table)), True)
        Next
        TablesCopied = True
    End Sub

    ''' <summary>Starts a copy of the program under Mono from a new start folder, which it returns.</summary>
    Public Function StartCopy(ByRef Running As Process) As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "doass-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        For Each Library In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(F) F.Contains("DoAss.exe") Or F.EndsWith(".dll"))
            IO.File.Copy(Library, IO.Path.Combine(Folder, IO.Path.GetFileName(Library)))
        Next
        Running = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "DoAss.exe") & """") With {.UseShellExecute = False})
        Return Folder
    End Function

    ''' <summary>Pumps messages until Done is true or the seconds run out; returns Done.</summary>
    Public Function WaitFor(ByVal Done As Func(Of Boolean), Optional ByVal Seconds As Double = 20) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return Done()
    End Function

    ''' <summary>
    ''' Runs Action while a timer answers every message box with Answer; returns their texts.
    ''' </summary>
    Public Function Messages(ByVal Action As Action, Optional ByVal Answer As DialogResult = DialogResult.Cancel) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Closer As New Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        Dim TextField As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                        If TextField Is Nothing Then Continue For
                                        Texts.Add(CStr(TextField.GetValue(Box)))
                                        Box.DialogResult = Answer
                                        Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        Try
            Action()
        Finally
            Closer.Stop()
        End Try
        Return Texts
    End Function
End Module
