''' <summary>
''' Lays out a header strip from five picture boxes, choosing images and positions by a style number
''' that is read once at Load. Set _ThisCtrSta before the control loads, because changing it later
''' does not redo the layout. Styles 0, 1, 4 and 6 finish inside their Case. Styles 2, 3, 5 and any
''' other number fall through to a final step that places PictureBox3 against PictureBox4 and trims
''' PictureBox2 to end at PictureBox4.
''' </summary>
Public Class TopBg
    ''' <summary>
    ''' Defaults to style 5 when no value is assigned before Load.
    ''' </summary>
    Private thisCtrSta As Integer = 5
    Public Property _ThisCtrSta() As Integer
        Get
            Return thisCtrSta
        End Get
        Set(ByVal value As Integer)
            thisCtrSta = value
        End Set
    End Property
    Private Sub TopBg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Disabled boxes take no mouse input, so the strip acts as a plain background.
        PictureBox1.Enabled = False
        PictureBox2.Enabled = False
        PictureBox3.Enabled = False
        PictureBox4.Enabled = False
        PictureBox5.Enabled = False
        Select Case thisCtrSta
            Case 0
                PictureBox1.Image = My.Resources.temp1
                PictureBox1.Left = 0
                PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox2.BackgroundImage = My.Resources.temp2
                PictureBox2.BackgroundImageLayout = ImageLayout.Tile
                PictureBox2.Left = 0
                PictureBox2.Width = Me.Width
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                PictureBox3.Image = My.Resources.temp3
                PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
                ' Example: a width of 400 and a 100-pixel image give Left 358, so the image
                ' reaches 458 and runs 58 pixels past the right edge.
                PictureBox3.Left = Me.Width - PictureBox3.Width + 58
                PictureBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                PictureBox4.SizeMode = PictureBoxSizeMode.StretchImage
                ' PictureBox4 gets no image here; it starts 20 pixels into PictureBox3 and matches
                ' its width.
                PictureBox4.Left = PictureBox3.Left + 20
                PictureBox4.Width = PictureBox3.Width
                PictureBox5.Image = My.Resources.temp5
                PictureBox5.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox5.Left = Me.Width - PictureBox5.Width
                Exit Sub
            Case 1
                PictureBox1.Image = My.Resources.temp1
                PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox2.BackgroundImage = My.Resources.temp2
                PictureBox2.BackgroundImageLayout = ImageLayout.Tile
                PictureBox2.Left = 0
                PictureBox2.Width = Me.Width
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                ' AutoSize, set two lines down, resizes the box to the image, so this 238 holds
                ' only until the image is applied.
                PictureBox3.Width = 238
                PictureBox3.Image = My.Resources.temp3
                PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
                ' Example: a width of 600 and a 200-pixel image give Left 232, and PictureBox4
                ' then starts 238 pixels further right, at 470.
                PictureBox3.Left = Me.Width - PictureBox3.Width - 168
                PictureBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                PictureBox4.SizeMode = PictureBoxSizeMode.StretchImage
                PictureBox4.Left = PictureBox3.Left + 238
                PictureBox4.Width = PictureBox3.Width
                PictureBox5.Image = My.Resources.temp5
                PictureBox5.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox5.Left = Me.Width - PictureBox5.Width
                Exit Sub
            Case 2
                PictureBox1.Image = My.Resources.temp7
                PictureBox2.Left = PictureBox1.Width
                PictureBox2.BackgroundImage = My.Resources.temp8
                PictureBox3.Image = My.Resources.temp9
                ' Parking PictureBox4 and PictureBox5 at the right edge makes the final step
                ' right-align PictureBox3 and stretch PictureBox2 from the right edge of
                ' PictureBox1 to the edge of the control.
                PictureBox4.Left = Me.Width
                PictureBox5.Left = Me.Width
                ' The final step below overwrites this width.
                PictureBox2.Width = Me.Width
                PictureBox3.Width = 238
            Case 3
                PictureBox1.Image = My.Resources.PIN1
                PictureBox1.SendToBack()
                PictureBox2.BackgroundImage = My.Resources.PIN2
                PictureBox2.Left = PictureBox1.Width
                ' Fills from the end of PictureBox1 to the right edge; the final step works out
                ' the same width because PictureBox4 sits at Me.Width.
                PictureBox2.Width = Me.Width - PictureBox2.Left
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                PictureBox3.Image = My.Resources.PIN3
                PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox4.Left = Me.Width
                PictureBox5.Visible = False
            Case 4
                PictureBox1.Image = My.Resources.temp10
                PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox2.BackgroundImage = My.Resources.temp11
                PictureBox2.Left = 0
                PictureBox2.Width = Me.Width
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                PictureBox3.Image = My.Resources.temp14
                PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox3.Left = Me.Width - PictureBox3.Width
                PictureBox3.BringToFront()
                PictureBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                Exit Sub
            Case 5
                PictureBox1.Image = My.Resources.temp19
                PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox2.BackgroundImage = My.Resources.temp17
                PictureBox2.Left = 0
                PictureBox2.Width = Me.Width
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                PictureBox3.Image = My.Resources.temp18
                PictureBox3.BringToFront()
                PictureBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                ' Moving PictureBox4 to the edge lets the final step right-align PictureBox3, and
                ' PictureBox2 keeps the full width because its Left is 0.
                PictureBox4.Left = Me.Width
                PictureBox5.Visible = False
            Case 6
                PictureBox1.Image = My.Resources.temp19
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                ' Normal mode with a fixed 90-pixel width shows only the left 90 pixels of the
                ' image instead of sizing the box to it.
                PictureBox1.Width = 90
                PictureBox2.BackgroundImage = My.Resources.temp17
                PictureBox2.Left = 0
                PictureBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                PictureBox2.Width = Me.Width
                PictureBox3.Image = My.Resources.temp18
                PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox3.BringToFront()
                PictureBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                PictureBox3.Left = Me.Width - PictureBox3.Width
                PictureBox4.Image = My.Resources.temp19
                PictureBox4.SizeMode = PictureBoxSizeMode.AutoSize
                PictureBox4.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                ' PictureBox4 repeats the same image 20 pixels to the right, and bringing
                ' PictureBox1 forward afterwards keeps it drawn over the overlap.
                PictureBox4.Left = 20
                PictureBox4.BringToFront()
                PictureBox1.BringToFront()
                PictureBox5.Visible = False
                Exit Sub
        End Select
        ' Example: Me.Width 500, a 120-pixel PictureBox3 and PictureBox4 at 500 give
        ' PictureBox3.Left 380, and PictureBox2.Width becomes 500 minus its Left.
        PictureBox3.Left = PictureBox4.Left - PictureBox3.Width
        PictureBox2.Width = PictureBox4.Left - PictureBox2.Left
    End Sub
End Class
