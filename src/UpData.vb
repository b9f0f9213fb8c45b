Imports System.Net
Imports System.ComponentModel
Public Class UpData
    ''' <summary>
    ''' Starts as the manifest name; the completion handler switches it to update.exe, and
    ''' UpdataStar rebuilds both paths from it.
    ''' </summary>
    Dim FileName As String = "域名助理.exe.manifest"
    Dim strURL As String
    Dim DiskPath As String
    Private WithEvents myWebclient As WebClient = New WebClient
    ''' <summary>
    ''' Counts finished downloads: the first one starts the second, and the second one launches the
    ''' downloaded file.
    ''' </summary>
    Dim RunNums As Integer = 0
    Private Sub UpData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Width = My.Resources.updataBg1.Width
        Me.Height = My.Resources.updataBg1.Height
        UpdataStar()
    End Sub
    Private Sub UpData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        DoDrag(Me)
    End Sub
    Private Sub UpdataStar()
        DiskPath = Application.StartupPath & "\" & FileName
        strURL = "http://obrofen.example/softdown/" & FileName

        ' Saves next to the executable and overwrites any file with that name; progress and
        ' completion come through the handlers below.
        myWebclient.DownloadFileAsync(New Uri(strURL), DiskPath)
    End Sub
    Private Sub myWebclient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles myWebclient.DownloadFileCompleted
        If e.Error IsNot Nothing Then
            MsgBox("更新下载失败：" & e.Error.Message)
            ' A failure in either download sends control back to Login, and no further download
            ' starts.
            ShowHideForm(Me, Login)
            Exit Sub
        End If
        RunNums += 1
        If RunNums = 1 Then
            FileName = "update.exe"
            UpdataStar()
            Exit Sub
        End If
        If RunNums = 2 Then
            ' DiskPath now names update.exe, and End then stops this application at once.
            System.Diagnostics.Process.Start(DiskPath)
            End
            Exit Sub
        End If
    End Sub
    Private Sub myWebclient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles myWebclient.DownloadProgressChanged
        Dim iPercentage As Integer = e.ProgressPercentage
        Label1.Text = "正在下载中，已经完成" & iPercentage & "%"
        ProgressBar1.Value = iPercentage
        ' TotalBytesToReceive is -1 when the server sends no length.
        Label2.Text = "文件大小：" & (e.TotalBytesToReceive) & "    已经下载：" & e.BytesReceived
    End Sub
End Class
