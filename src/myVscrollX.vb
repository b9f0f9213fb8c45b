''' <summary>
''' A user control that shows a column of fourteen navigation buttons in Panel1 with a draggable
''' thumb, PictureBox4, that scrolls the panel. A mouse press on the control records the grab offset
''' and starts a worker thread that loops while MouseIsMove stays true. MouseMove writes the latest
''' cursor Y into OldEy, which that loop reads. The loop hands each thumb position to MoveBarCmd on
''' the UI thread, which clamps the thumb and moves Panel1 in proportion. Button clicks set NowBtnId
''' and switch from NowShowForm to the target form, and Load uses NowBtnId to choose which button
''' gets its alternate image.
''' </summary>
Public Class myVscrollX

    ''' <summary>
    ''' Distance from the thumb's top to the press point, so the grab point stays under the cursor:
    ''' a press at Y=50 on a thumb whose top is 40 gives 10, and a cursor at 80 then puts the thumb
    ''' top at 70.
    ''' </summary>
    Private MouseOnShare As Integer = 0    '鼠标移动时，记录鼠标是点在滚动条的点上的
    Private NewEy As Integer = 0           '记录鼠标的最后Y位置
    Private OldEy As Integer = 0           ' 记录鼠标移动动作起时的初次Y位置
    Private MouseIsMove As Boolean = False ' 记录鼠标是否按下

    Private MoveTh As Threading.Thread  '移动线程

    ''' <summary>
    ''' The form currently shown; each click handler compares its Name with the target so that a
    ''' click on the active entry does not switch forms.
    ''' </summary>
    Private NowShowForm As Form
    Public Property _NowShowForm() As Form
        Get
            Return NowShowForm
        End Get
        Set(ByVal value As Form)
            NowShowForm = value
        End Set
    End Property
    Private Sub myVscrollX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Pins PictureBox1 as a 6-pixel strip against the right edge; this runs only on load, not
        ' on resize.
        PictureBox1.Width = 6
        PictureBox1.Left = Me.Width - 6

        On Error Resume Next
        ' NowBtnId values 0 to 13 pick MyBtnList1 to MyBtnList14 and resources LeftBtn00C to
        ' LeftBtn13C; any other value changes no button, and errors are skipped by the On Error
        ' above.
        Select Case NowBtnId  '当此栏显示出来时需要标识当前的按键按下状态
            Case 0
                MyBtnList1.MyMouseN_Pic = My.Resources.LeftBtn00C  '第二个图片置灰
            Case 1
                MyBtnList2.MyMouseN_Pic = My.Resources.LeftBtn01C  '第二个图片置灰
            Case 2
                MyBtnList3.MyMouseN_Pic = My.Resources.LeftBtn02C  '第二个图片置灰
            Case 3
                MyBtnList4.MyMouseN_Pic = My.Resources.LeftBtn03C  '第二个图片置灰
            Case 4
                MyBtnList5.MyMouseN_Pic = My.Resources.LeftBtn04C  '第二个图片置灰
            Case 5
                MyBtnList6.MyMouseN_Pic = My.Resources.LeftBtn05C  '第二个图片置灰
            Case 6
                MyBtnList7.MyMouseN_Pic = My.Resources.LeftBtn06C  '第二个图片置灰
            Case 7
                MyBtnList8.MyMouseN_Pic = My.Resources.LeftBtn07C  '第二个图片置灰
            Case 8
                MyBtnList9.MyMouseN_Pic = My.Resources.LeftBtn08C  '第二个图片置灰
            Case 9
                MyBtnList10.MyMouseN_Pic = My.Resources.LeftBtn09C  '第二个图片置灰
            Case 10
                MyBtnList11.MyMouseN_Pic = My.Resources.LeftBtn10C  '第二个图片置灰
            Case 11
                MyBtnList12.MyMouseN_Pic = My.Resources.LeftBtn11C  '第二个图片置灰
            Case 12
                MyBtnList13.MyMouseN_Pic = My.Resources.LeftBtn12C  '第二个图片置灰
            Case 13
                MyBtnList14.MyMouseN_Pic = My.Resources.LeftBtn13C  '第二个图片置灰
        End Select
    End Sub
    ''' <summary>
    ''' A release over the thumb also ends the drag, because the control's own MouseUp does not fire
    ''' for it.
    ''' </summary>
    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp
        MouseIsMove = False
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub
    Private Sub myVscrollX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' OldEy and the offset are set before MouseIsMove turns true and the thread starts, so the
        ' first loop pass already uses this press.
        MouseOnShare = e.Y - PictureBox4.Top '记录当前鼠标的位置，
        OldEy = e.Y
        MouseIsMove = True

        MoveTh = New Threading.Thread(AddressOf MoveBar)  '按下鼠标后，开始执行线程
        MoveTh.Start()
    End Sub
    Private Sub myVscrollX_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        MouseIsMove = False
    End Sub

    Private Sub myVscrollX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove


        ' Tracks only while a drag is active; OldEy becomes the newest cursor Y, which the worker
        ' loop reads on its next pass.
        If MouseIsMove Then
            NewEy = e.Y

            If OldEy <> NewEy Then
                OldEy = NewEy
            End If
        End If

    End Sub

    Private Sub myVscrollX_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        MouseIsMove = False

    End Sub

    '定义调用控件的元素的线程委托
    Delegate Sub DelegateHandler(ByVal str As Integer)
    Private Sub MoveBar()
        ' An error inside a pass resumes at the next statement, so the loop goes on to recheck its
        ' exit condition.
        On Error Resume Next
        ' This runs on a worker thread and leaves the loop when MouseUp or MouseLeave clears
        ' MouseIsMove or the control is disposed with its window. Each pass hands the position to
        ' the UI thread through Invoke, because controls may only be moved on the thread that owns them.
        While MouseIsMove = True And Not IsDisposed '鼠标没有释放
            Application.DoEvents()                 '窗体刷新一下
            ' With offset 10 and cursor at 80, BarTop is 70; MoveBarCmd clamps this value, not
            ' this method.
            Dim BarTop As Integer = OldEy - MouseOnShare       '控件的显示Y位置为鼠标现在的位置减去鼠标按下时和控件的Y偏移量
            Dim D As New DelegateHandler(AddressOf MoveBarCmd) '委托线程处理函数
            ' Invoke waits until MoveBarCmd has finished on the UI thread, so the loop runs no
            ' faster than the UI thread can process each move.
            Me.Invoke(D, {BarTop})                              '实例化线程处理函数
        End While

    End Sub
    Private Sub MoveBarCmd(ByVal NowBarY As Integer)
        Dim MaxBarY As Integer
        Dim MaxScrollY As Integer
        ' Example: control height 300 and thumb height 60 give MaxBarY 240; a panel height of 900
        ' gives MaxScrollY -600, so the panel moves upward as the thumb moves down.
        MaxBarY = Me.Height - PictureBox4.Height  '滚动条的最大Y位置
        MaxScrollY = Me.Height - Panel1.Height    '需要滚动的最大距离
        ' The upper clamp runs before the lower one, so if the thumb is taller than the control,
        ' the final position is 0.
        If NowBarY + PictureBox4.Height > Me.Height Then
            NowBarY = MaxBarY
        End If
        If NowBarY <= 0 Then
            NowBarY = 0
        End If
        PictureBox4.Top = NowBarY
        ' Scales the thumb position onto the panel range: 120 * -600 / 240 = -300; the result of
        ' the division is rounded when stored in Top.
        Panel1.Top = NowBarY * MaxScrollY / MaxBarY '滚动区域的位置相应更新
    End Sub

    Private Sub myVscrollX_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the thumb within the new height; Panel1 is not repositioned here and follows only
        ' on the next drag.
        If PictureBox4.Top < 0 Then PictureBox4.Top = 0
        If PictureBox4.Top > Me.Height - PictureBox4.Height Then
            PictureBox4.Top = Me.Height - PictureBox4.Height
        End If
    End Sub

    Private Sub MyBtnList1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBtnList1.Click
        On Error Resume Next

        NowBtnId = 0
        ' Every click handler follows this pattern: record the button index for Load, then switch
        ' forms only when a different form is shown.
        If NowShowForm.Name <> CmdList.Name Then
            ShowHideForm(NowShowForm, CmdList)
        End If
    End Sub

    Private Sub MyBtnList2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBtnList2.Click
        On Error Resume Next
        NowBtnId = 1

        If NowShowForm.Name <> SingleDo.Name Then
            ShowHideForm(NowShowForm, SingleDo)
        End If
    End Sub

    Private Sub MyBtnList3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList3.Click
        On Error Resume Next
        NowBtnId = 2

        If NowShowForm.Name <> RuleDo.Name Then
            ShowHideForm(NowShowForm, RuleDo)
        End If


    End Sub

    Private Sub MyBtnList4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList4.Click
        ' This handler has no On Error Resume Next, so an exception from the Name check or from
        ' ShowHideForm reaches the caller; the handlers for buttons 6, 7 and 14 behave the same
        ' way.
        NowBtnId = 3

        If NowShowForm.Name <> pInput.Name Then
            ShowHideForm(NowShowForm, pInput)
        End If
    End Sub

    Private Sub MyBtnList5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList5.Click
        On Error Resume Next

        NowBtnId = 4
        If NowShowForm.Name <> pinyin.Name Then
            ShowHideForm(NowShowForm, pinyin)
        End If
    End Sub

    Private Sub MyBtnList8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList8.Click
        On Error Resume Next

        NowBtnId = 7
        If NowShowForm.Name <> ReadyDel.Name Then
            ShowHideForm(NowShowForm, ReadyDel)
        End If
    End Sub

    Private Sub MyBtnList9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList9.Click
        On Error Resume Next
        NowBtnId = 8
        If NowShowForm.Name <> OverDel.Name Then
            ShowHideForm(NowShowForm, OverDel)
        End If
    End Sub

    Private Sub MyBtnList10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList10.Click
        On Error Resume Next
        NowBtnId = 9
        If NowShowForm.Name <> RobDomain.Name Then
            ShowHideForm(NowShowForm, RobDomain)
        End If
    End Sub

    Private Sub MyBtnList11_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBtnList11.Click
        On Error Resume Next
        NowBtnId = 10
        If NowShowForm.Name <> MyInFo.Name Then
            ShowHideForm(NowShowForm, MyInFo)
        End If
    End Sub

    Private Sub MyBtnList12_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBtnList12.Click
        On Error Resume Next
        NowBtnId = 11
        If NowShowForm.Name <> MyBill.Name Then
            ShowHideForm(NowShowForm, MyBill)
        End If
    End Sub

    Private Sub MyBtnList13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList13.Click
        On Error Resume Next
        NowBtnId = 12
        If NowShowForm.Name <> MyDoList.Name Then
            ShowHideForm(NowShowForm, MyDoList)
        End If
    End Sub

    Private Sub MyBtnList6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList6.Click
        NowBtnId = 5
        ' This check uses a literal instead of English.Name, so it matches only when the shown
        ' form's Name is exactly "English".
        If NowShowForm.Name <> "English" Then
            ShowHideForm(NowShowForm, English)
        End If
    End Sub

    Private Sub MyBtnList7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList7.Click
        NowBtnId = 6
        If NowShowForm.Name <> baidu.Name Then
            ShowHideForm(NowShowForm, baidu)
        End If
    End Sub

    Private Sub MyBtnList14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList14.Click
        NowBtnId = 13
        If NowShowForm.Name <> SendMail.Name Then
            ShowHideForm(NowShowForm, SendMail)
        End If
    End Sub
End Class
