''' <summary>
''' Title button that FormSet adds to each window: _ButtonId 0 minimises _NowShowForm to the tray
''' through LinkControl, 1 maximises or restores it, 2 ends the program, 3 closes _NowShowForm only.
''' </summary>
Public Class MyButton
    Inherits MyBtnList
    ''' <summary>
    ''' Chooses the click action; it is 0 until set, so an unset button minimises.
    ''' </summary>
    Private ButtonId As Integer = 0
    Private NowShowForm As Form
    Private SysLink As SysIco

    ''' <summary>
    ''' The three picture properties only forward to MyBtnList's, so setting Normal_Pic also resizes
    ''' the button.
    ''' </summary>
    Public Property Normal_Pic() As Image
        Get
            Return MyMouseN_Pic
        End Get
        Set(ByVal value As Image)
            MyMouseN_Pic = value
        End Set
    End Property
    Public Property Hover_Pic() As Image
        Get
            Return MyMouseH_Pic
        End Get
        Set(ByVal value As Image)
            MyMouseH_Pic = value
        End Set
    End Property
    Public Property MouseDown_Pic() As Image
        Get
            Return MyMouseD_Pic
        End Get
        Set(ByVal value As Image)
            MyMouseD_Pic = value
        End Set
    End Property
    Public Property _ButtonId() As Integer
        Get
            Return ButtonId
        End Get
        Set(ByVal value As Integer)
            ButtonId = value
        End Set
    End Property
    Public Property _NowShowForm() As Form
        Get
            Return NowShowForm
        End Get
        Set(ByVal value As Form)
            NowShowForm = value
        End Set
    End Property
    Public Property LinkControl() As SysIco
        Get
            Return SysLink
        End Get
        Set(ByVal value As SysIco)
            SysLink = value
        End Set
    End Property
    ''' <summary>
    ''' Case 0 needs LinkControl, and cases 1 and 3 need _NowShowForm, or the click throws
    ''' NullReferenceException; FormSet gives a LinkControl only to the minimise button.
    ''' </summary>
    Private Sub MyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Select Case ButtonId
            Case 0
                SysLink._InSys = True
            Case 1
                ' A maximised form is restored to Normal; any other state, minimised included,
                ' becomes maximised.
                If NowShowForm.WindowState = FormWindowState.Maximized Then
                    NowShowForm.WindowState = FormWindowState.Normal
                Else
                    NowShowForm.WindowState = FormWindowState.Maximized
                End If
            ' End stops the whole process at once, so no form gets its closing events.
            Case 2
                End
            Case 3
                NowShowForm.Close()
        End Select
    End Sub
End Class
