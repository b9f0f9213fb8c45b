Public Class WindowTests
    <Fact>
    Public Sub DragCallsReturnUnderMono()
        Dim Box As New Form
        Box.Show()
        DoDrag(Box)
        DoDragC(Box)
        Box.Close()
    End Sub
End Class
