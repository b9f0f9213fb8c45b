''' <summary>
''' A custom-drawn vertical scroll bar whose thumb image is dragged with the left mouse button.
''' ShapeT is the thumb's top, ShapeH its fixed height and ShapeM the grab offset within it.
''' MouseDown sets ShapeM, and MouseMove moves ShapeT and redraws. OnPaint and the drag redraw paint
''' the same frame, caps and thumb, so a layout change must be made in both.
''' </summary>
Public Class myVscroll
    Private ShapeT As Integer = 10
    Private ShapeH As Integer = 217
    Private ShapeM As Integer = 0

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim spX As Single = 0.0!
        Dim spY As Single = 0.0!
        Dim wi As Int16 = Me.Width
        Dim he As Int16 = Me.Height
        Dim G As Graphics = e.Graphics
        Try
            Dim myBtn As Bitmap = New Bitmap(My.Resources.FrameLeft)

            ' The frame strip starts at x=25 and stretches to the full height, and the caps sit at
            ' y=5 and 19 pixels above the bottom.
            G.DrawImage(myBtn, 25, 0, myBtn.Width, Me.Height)
            myBtn.Dispose()

            myBtn = New Bitmap(My.Resources.Shape_48_1)
            G.DrawImage(myBtn, 0, 5, myBtn.Width, myBtn.Height)
            myBtn.Dispose()

            myBtn = New Bitmap(My.Resources.Shape_48_2)
            G.DrawImage(myBtn, 0, Me.Height - 19, myBtn.Width, myBtn.Height)
            myBtn.Dispose()

            myBtn = New Bitmap(My.Resources.Shape1)
            G.DrawImage(myBtn, 0, ShapeT, myBtn.Width, myBtn.Height)
            myBtn.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub myVscroll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub myVscroll_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' For example, a press at y=50 with the thumb at 10 stores 40, so a move to y=60 puts the
        ' thumb top at 20.
        ShapeM = e.Y - ShapeT

    End Sub

    Private Sub myVscroll_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Drags only while the pointer is inside the thumb's span, so a move fast enough to leave
        ' it stops the drag.
        If e.Button = Windows.Forms.MouseButtons.Left And e.Y < ShapeT + ShapeH And e.Y > ShapeT Then
            If ShapeT > 9 And ShapeT + ShapeH < Me.Height - 5 Then
                ShapeT = e.Y - ShapeM
                ' Clamps the top to between 10 and Height-6-ShapeH. With Height 300 the lowest top
                ' is 77, which still passes the check above on the next move.
                If ShapeT < 10 Then
                    ShapeT = 10
                End If
                If ShapeT + ShapeH > Me.Height - 6 Then
                    ShapeT = Me.Height - 6 - ShapeH
                End If
                ' Clears and repaints directly on the control instead of waiting for OnPaint.
                Dim G As Graphics = Me.CreateGraphics
                Try
                    G.Clear(Me.BackColor)
                    Dim myBtn As Bitmap = New Bitmap(My.Resources.FrameLeft)

                    G.DrawImage(myBtn, 25, 0, myBtn.Width, Me.Height)
                    myBtn.Dispose()

                    myBtn = New Bitmap(My.Resources.Shape_48_1)
                    G.DrawImage(myBtn, 0, 5, myBtn.Width, myBtn.Height)
                    myBtn.Dispose()

                    myBtn = New Bitmap(My.Resources.Shape_48_2)
                    G.DrawImage(myBtn, 0, Me.Height - 19, myBtn.Width, myBtn.Height)
                    myBtn.Dispose()

                    myBtn = New Bitmap(My.Resources.Shape1)
                    G.DrawImage(myBtn, 0, ShapeT, myBtn.Width, myBtn.Height)
                    myBtn.Dispose()

                Catch ex As Exception

                End Try
                G.Dispose()
            End If
        End If

    End Sub

End Class
