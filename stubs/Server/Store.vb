''' <summary>An account of the maker's service as the stand-in keeps it.</summary>
Public Class Account
    Public UserId As String
    Public Password As String
    ''' <summary>Balance in hundredths of a yuan.</summary>
    Public Balance As Long
    ''' <summary>Only a test sets this; every account in the data is unpaid.</summary>
    Public Paid As Boolean
    Public RobList As New List(Of String)
    Public Domains As New List(Of String)
    Public Bill As New List(Of String)
End Class

''' <summary>A registered name in the stand-in's whois registry.</summary>
Public Class Registration
    Public Name As String
    ''' <summary>A date the registry row leaves empty is Date.MinValue (the whois answer lacks it).</summary>
    Public Created As Date
    Public Updated As Date
    Public Expiry As Date
    Public Status As String
    ''' <summary>When a name in pendingDelete leaves the registry; Date.MaxValue for never.</summary>
    Public DeleteAt As Date = Date.MaxValue
End Class

''' <summary>
''' The stand-in's state: loaded from the data folder (accounts.txt, prices.txt, registry.txt,
''' settings.txt, each `|`-separated, `#` lines are comments) and changed by the requests it serves.
''' </summary>
Public Module Store
    Public DataFolder As String
    Public Accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>suffix → {new, renewal} in hundredths.</summary>
    Public Prices As New Dictionary(Of String, Long())(StringComparer.OrdinalIgnoreCase)
    Public Registry As New Dictionary(Of String, Registration)(StringComparer.OrdinalIgnoreCase)
    Public Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Lock As New Object

    Public Function Rows(ByVal FileName As String) As List(Of String())
        Dim Result As New List(Of String())
        For Each Line As String In IO.File.ReadAllLines(IO.Path.Combine(DataFolder, FileName), System.Text.Encoding.UTF8)
            If Line.Trim() <> "" AndAlso Not Line.StartsWith("#") Then Result.Add(Line.Split("|"c))
        Next
        Return Result
    End Function

    Public Sub Load(ByVal Folder As String)
        SyncLock Lock
            DataFolder = Folder
            Accounts.Clear() : Prices.Clear() : Registry.Clear() : Settings.Clear()
            For Each R In Rows("accounts.txt")
                Accounts(R(0)) = New Account With {.UserId = R(0), .Password = R(1), .Balance = CLng(R(2))}
            Next
            For Each R In Rows("prices.txt")
                Prices(R(0)) = {CLng(R(1)), CLng(R(2))}
            Next
            For Each R In Rows("registry.txt")
                Dim Reg As New Registration With {.Name = R(0), .Created = RowDate(R(1)), .Updated = RowDate(R(2)), .Expiry = RowDate(R(3)), .Status = R(4)}
                If R.Length > 5 AndAlso R(5) <> "" Then Reg.DeleteAt = Now.AddSeconds(CDbl(R(5)))
                Registry(Reg.Name) = Reg
            Next
            For Each R In Rows("settings.txt")
                Settings(R(0)) = R(1)
            Next
        End SyncLock
    End Sub

    Private Function RowDate(ByVal Field As String) As Date
        If Field = "" Then Return Date.MinValue
        Return CDate(Field)
    End Function

    ''' <summary>The account when the user id and password (plain or MD5) fit, else Nothing.</summary>
    Public Function CheckAccount(ByVal UserId As String, ByVal Password As String) As Account
        Dim Found As Account = Nothing
        If UserId Is Nothing OrElse Not Accounts.TryGetValue(UserId, Found) Then Return Nothing
        If Password = Found.Password OrElse LCase(Password) = MD5(Found.Password) Then Return Found
        Return Nothing
    End Function

    Public Function MD5(ByVal Source As String) As String
        Dim Hash As Byte() = Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.Default.GetBytes(Source))
        Return String.Concat(Hash.Select(Function(B) B.ToString("x2")))
    End Function

    ''' <summary>
    ''' The registration of a name, or Nothing when it is free. A name in pendingDelete whose
    ''' deletion time has passed leaves the registry here.
    ''' </summary>
    Public Function Lookup(ByVal Name As String) As Registration
        SyncLock Lock
            Dim Reg As Registration = Nothing
            If Not Registry.TryGetValue(Name, Reg) Then Return Nothing
            If Reg.DeleteAt <= Now Then
                Registry.Remove(Name)
                Return Nothing
            End If
            Return Reg
        End SyncLock
    End Function
End Module
