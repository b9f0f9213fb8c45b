''' <summary>
''' Hides a host form into the system tray and restores it. Set _GetForm first, since both _InSys
''' and the icon click use MyForm. True shows the icon and hides the form; False or a click on the
''' icon reverses this.
''' </summary>
Public Class SysIco
    Private MyForm As Form
    Private InSys As Boolean = False
    Public Property _InSys() As Boolean
        Get
            Return InSys
        End Get
        Set(ByVal value As Boolean)
            InSys = value
            If InSys Then
                NotifyIcon1.Visible = True
                MyForm.Hide()
            Else
                NotifyIcon1.Visible = False
                MyForm.Show()
            End If
        End Set
    End Property
    Public Property _GetForm() As Form
        Get
            Return MyForm
        End Get
        Set(ByVal Data As Form)
            MyForm = Data
        End Set
    End Property
    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        MyForm.Show()
        NotifyIcon1.Visible = False
        ' Writes the field directly, so the toggling in the property setter is not run a second
        ' time.
        InSys = False
    End Sub
    Private Sub SysIco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
