''' <summary>
''' Checks window behaviour under Mono. DoDrag and DoDragC must return on a shown form. The thread
''' in myVscrollX's MoveTh field, which mouse down starts, must end within the default 20 seconds
''' once its form closes. The scroll bar test waits a second for the form to paint. It then moves
''' the myVscroll thumb 40 pixels down through OnMouseDown and OnMouseMove, which are invoked by
''' reflection because they are not public. The screen pixel at (10, 30) lies inside the old thumb
''' but above the new one, so it must show the bar's background colour.
''' </summary>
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

    <Fact>
    Public Sub DraggedScrollThumbLeavesNoTraceWhereItWas()
        Dim Box As New Form
        Dim Bar As New myVscroll
        Box.Controls.Add(Bar)
        Box.Show()
        WaitFor(Function() False, 1)
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(Bar, {New MouseEventArgs(MouseButtons.Left, 1, 10, 20, 0)})
        GetType(Control).GetMethod("OnMouseMove", Flags).Invoke(Bar, {New MouseEventArgs(MouseButtons.Left, 0, 10, 60, 0)})
        ' The thumb (11 wide) was at 10 to 190 and is now at 50 to 230; the track covers columns 0 to 8.
        Dim Shot As New Bitmap(1, 1)
        Using G As Graphics = Graphics.FromImage(Shot)
            G.CopyFromScreen(Bar.PointToScreen(New Point(10, 30)), Point.Empty, New Size(1, 1))
        End Using
        Assert.Equal(Bar.BackColor.ToArgb(), Shot.GetPixel(0, 0).ToArgb())
        Box.Close()
    End Sub
End Class
