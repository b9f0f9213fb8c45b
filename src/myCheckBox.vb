''' <summary>
''' Painted check box: Checks is 1 when ticked and 0 when not; a click toggles it.
''' </summary>
Public Class myCheckBox
    Inherits UserControl
    Private CheckState As Integer = 0

    Public Property Checks() As Integer
        Get
            Return CheckState
        End Get
        Set(ByVal value As Integer)
            CheckState = value
            Me.Invalidate()
        End Set
    End Property
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        Checks = 1 - CheckState
        MyBase.OnClick(e)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ControlPaint.DrawCheckBox(e.Graphics, 0, 0, Math.Min(Me.Width, 20), Math.Min(Me.Height, 20), If(CheckState = 1, ButtonState.Checked, ButtonState.Normal))
    End Sub
End Class
