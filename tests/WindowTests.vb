Public Class WindowTests
    <Fact>
    Public Sub DragCallsReturnUnderMono()
        Dim Box As New Form
        Box.Show()
        DoDrag(Box)
        DoDragC(Box)
        Box.Close()
    End Sub

    <Fact>
    Public Sub MenuDragEndsWhenItsWindowCloses()
        Dim Box As New Form
        Dim Menu As New myVscrollX
        Box.Controls.Add(Menu)
        Box.Show()
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(Menu, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Dim Mover As Threading.Thread = GetType(myVscrollX).GetField("MoveTh", Flags).GetValue(Menu)
        Box.Close()
        Assert.True(WaitFor(Function() Not Mover.IsAlive))
    End Sub
End Class
