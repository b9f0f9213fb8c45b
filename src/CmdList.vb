' Acts as a navigation form. On load it limits maximizing to the primary screen's working area,
' applies shared form settings, and places BodyBox to the right of a 270-pixel left strip. Each
' menu click handler passes this form and a target form to ShowHideForm, and several buttons share
' a target (RuleDo, pInput). A drag of the form starts from the top band of the background
' control.
Imports DoAss.Module1

Public Class CmdList
    Dim myLeftBtnS As New ArrayList '所有左侧按钮数组
    Dim MyLeftBtn As System.Windows.Forms.Label

    Private Sub CmdList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maximizing to the working area rather than the full screen leaves the taskbar uncovered.
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea '设置最大化区域为客户区
        Dim f As New FormSet '定义窗体设置
        ' Runs before the layout below, so BodyBox is sized from whatever Width and Height the
        ' form has after this call.
        f.myFormSet(Me) '设置当前窗体参数
        '<快捷变量定义
        With BodyBox
            .Top = 60
            ' For a 1000 by 600 form this gives Top 60, Height 496, Left 270 and Width 710, which
            ' leaves a 44-pixel bottom margin and a 20-pixel right margin; the four-side anchor
            ' then keeps those margins fixed as the form resizes.
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        '快捷变量定义>
    End Sub 'Private Sub CmdList_Load

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowHideForm(Me, RuleDo)
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)

    End Sub


    Private Sub MyBtnList1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       '好友订餐
       ShowHideForm(Me, RuleDo)
    End Sub

    Private Sub MyBtnList4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       ShowHideForm(Me, pInput)
    End Sub

    Private Sub MyBtnList4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub MinBtn_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub MaxBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      
    End Sub

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      
    End Sub

    Private Sub MyBtnList1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub CloseBtn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub MyBtnList11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       ShowHideForm(Me, MyInFo)
    End Sub

    Private Sub MyBtnList11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub MyBtnList12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       ShowHideForm(Me, MyBill)

    End Sub

    Private Sub MyBtnList12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub MyBtnList10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same target as MyBtnList4, so both buttons open pInput.
        ShowHideForm(Me, pInput)
    End Sub

    Private Sub MyBtnList10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub MyBtnList13_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub MyFormBg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub MyFormBg1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only mouse moves within the top 50 pixels of the background, in that control's own
        ' coordinates, start a drag, so this band serves as the title bar.
        If e.Y < 50 Then
            DoDrag(Me)
        End If

    End Sub


    Private Sub MyBtnList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowHideForm(Me, SingleDo)
    End Sub

    Private Sub MyBtnList3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shares its target RuleDo with MyBtnList1 and Button1.
        ShowHideForm(Me, RuleDo)
    End Sub

    Private Sub MyBtnList2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub MyVscrollX1_Load(sender As System.Object, e As System.EventArgs)

    End Sub
End Class
