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
