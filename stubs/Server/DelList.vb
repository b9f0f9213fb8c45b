''' <summary>
''' Stand-in for the maker's deletion lists (softcilent/deldomain.asp), from the whois registry, as
''' "|name|name…": action readydel gives the names now in pendingDelete, action overdel the names past
''' their expiry, with those in data/expired.txt that have since left the registry.
''' </summary>
Public Module DelList
    Public Function Answer(ByVal Request As StubRequest) As Byte()
        Dim Names As New List(Of String)
        Dim Regs As List(Of Registration)
        SyncLock Store.Lock
            Regs = Registry.Values.ToList()
        End SyncLock
        Select Case Request.Query("action")
            Case "readydel"
                For Each Reg In Regs
                    If InStr(1, Reg.Status, "pendingDelete", CompareMethod.Text) > 0 AndAlso Lookup(Reg.Name) IsNot Nothing Then Names.Add(Reg.Name)
                Next
            Case "overdel"
                For Each Reg In Regs
                    If Reg.Expiry > Date.MinValue AndAlso Reg.Expiry < Now Then Names.Add(Reg.Name)
                Next
                For Each R In Rows("expired.txt")
                    If Not Names.Contains(R(0)) Then Names.Add(R(0))
                Next
            Case Else
                Return Nothing
        End Select
        Return Text(String.Concat(Names.Select(Function(N) "|" & N)))
    End Function
End Module
