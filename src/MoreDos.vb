Imports System.Windows.Forms.Control
Public Class MoreDos
    Dim myDoCmd As New domain
    ''' <summary>
    ''' The table is split on "|" into entries, and Dolen holds the upper bound of that array.
    ''' </summary>
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    ''' <summary>
    ''' This is the default selection until a checkbox change replaces it. Unlike rebuilt lists, it
    ''' has a trailing "|" and no leading one.
    ''' </summary>
    Dim ThisDoList As String = ".com|"
    Dim NowDoList As String = ThisDoList
    Dim Dolen As Integer = UBound(WhoisArr)


    ''' <summary>
    ''' The setter only stores the value. It neither updates Label1 nor checks any list items.
    ''' </summary>
    Public Property MySelDoList() As String
        Set(ByVal value As String)
            ThisDoList = value
        End Set

        Get
            Return ThisDoList
        End Get
    End Property


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Toggles between the collapsed height of 50 and the expanded height of 294, the same as
        ' Label1_Click.
        If Me.Height >= 294 Then
            Me.Height = 50
        Else
            Me.Height = 294
        End If

    End Sub

    Private Sub MoDoList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoDoList.Click



    End Sub

    Private Sub MoDoList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoDoList.SelectedIndexChanged
        ThisDoList = ""
        NowDoList = ""
        On Error Resume Next
        Dim i As Integer
        For i = 0 To MoDoList.CheckedItems.Count - 1
            Application.DoEvents()
            ' The first 8 characters are the padded suffix column built in Load. So ".com    >>
            ' ..." becomes ".com", and the whole list reads like "|.com|.net".
            NowDoList = NowDoList & "|" & Trim(Strings.Left(MoDoList.CheckedItems(i).ToString, 8))
        Next i

        Label1.Text = NowDoList
        ThisDoList = NowDoList
    End Sub


    Private Sub MoreDos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs from 1 to Dolen - 1, so the first and last array entries never become list items.
        For i As Integer = 1 To Dolen - 1
            Dim myArrend As String = WhoisArr(i)
            ' Keeps the text up to and including the first comma, so "abc,rest" gives "abc,". With
            ' no comma, InStr returns 0 and the result is empty.
            Dim myDo As String = Strings.Left(myArrend, InStr(myArrend, ","))
            myDo = Replace(myDo, ",", "")
            Dim myDoE As String = myDoCmd.DoExplainD(myDo)
            ' Pads the suffix to 8 characters so the explanations line up.
            Dim myDoExplain As String = Strings.Left("." & myDo & "          ", 8) & ">>  " & myDoE
            MoDoList.Items.Add(myDoExplain)

        Next
        Label1.Text = ThisDoList
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Me.Height >= 294 Then
            Me.Height = 50
        Else
            Me.Height = 294
        End If
    End Sub
End Class
