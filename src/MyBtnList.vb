''' <summary>
''' Picture button: MyMouseN_Pic normally, MyMouseH_Pic under the mouse, MyMouseD_Pic while pressed.
''' Setting MyMouseN_Pic shows it at once and sizes the button to it.
''' </summary>
Public Class MyBtnList
    Inherits UserControl
    ''' <summary>
    ''' Images for the three mouse states; only MouseN_Pic's setter changes what is shown at once.
    ''' </summary>
    Private MouseN_Pic As Image
    Private MouseH_Pic As Image
    Private MouseD_Pic As Image

    Public Sub New()
        Me.BackgroundImageLayout = ImageLayout.None
        Me.Cursor = Cursors.Hand
    End Sub
    Public Property MyMouseN_Pic() As Image
        Get
            Return MouseN_Pic
        End Get
        Set(ByVal value As Image)
            MouseN_Pic = value
            Me.BackgroundImage = value
            ' A Nothing image clears the picture but keeps the current size.
            If value IsNot Nothing Then Me.Size = value.Size
        End Set
    End Property
    Public Property MyMouseH_Pic() As Image
        Get
            Return MouseH_Pic
        End Get
        Set(ByVal value As Image)
            MouseH_Pic = value
        End Set
    End Property
    Public Property MyMouseD_Pic() As Image
        Get
            Return MouseD_Pic
        End Get
        Set(ByVal value As Image)
            MouseD_Pic = value
        End Set
    End Property
    ''' <summary>
    ''' Handling MouseUp too puts the hover image back after a press, since the pointer is still
    ''' over the button. With no hover image, the pressed one stays until the mouse leaves.
    ''' </summary>
    Private Sub MyBtnList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, Me.MouseUp
        If MouseH_Pic IsNot Nothing Then Me.BackgroundImage = MouseH_Pic
    End Sub
    Private Sub MyBtnList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' Leaving restores the normal image, even when that is Nothing.
        Me.BackgroundImage = MouseN_Pic
    End Sub
    Private Sub MyBtnList_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If MouseD_Pic IsNot Nothing Then Me.BackgroundImage = MouseD_Pic
    End Sub
End Class
