<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.USERID = New DoAss.MyInputBox()
        Me.PASSWORD = New DoAss.MyInputBox()
        Me.MyCheckBox1 = New DoAss.myCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.MyBtnList2 = New DoAss.MyBtnList()
        Me.MyBtnList1 = New DoAss.MyBtnList()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CloseBtn = New DoAss.MyBtnList()
        Me.MyFormBg1 = New DoAss.MyFormBg()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Panel1.Controls.Add(Me.USERID)
        Me.Panel1.Controls.Add(Me.PASSWORD)
        Me.Panel1.Controls.Add(Me.MyCheckBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.MyBtnList2)
        Me.Panel1.Controls.Add(Me.MyBtnList1)
        Me.Panel1.Location = New System.Drawing.Point(11, 53)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 277)
        Me.Panel1.TabIndex = 2
        '
        'USERID
        '
        Me.USERID._IsPassword = False
        Me.USERID._ThisBgPic = My.Resources.Resources.input_user_box0
        Me.USERID._ThisTxt = Nothing
        Me.USERID.BackgroundImage = CType(resources.GetObject("USERID.BackgroundImage"), System.Drawing.Image)
        Me.USERID.Location = New System.Drawing.Point(35, 24)
        Me.USERID.Name = "USERID"
        Me.USERID.Size = New System.Drawing.Size(355, 51)
        Me.USERID.TabIndex = 13
        '
        'PASSWORD
        '
        Me.PASSWORD._IsPassword = True
        Me.PASSWORD._ThisBgPic = My.Resources.Resources.INPUT_PASS_BOX0
        Me.PASSWORD._ThisTxt = Nothing
        Me.PASSWORD.BackgroundImage = CType(resources.GetObject("PASSWORD.BackgroundImage"), System.Drawing.Image)
        Me.PASSWORD.Location = New System.Drawing.Point(35, 95)
        Me.PASSWORD.Name = "PASSWORD"
        Me.PASSWORD.Size = New System.Drawing.Size(354, 51)
        Me.PASSWORD.TabIndex = 14
        '
        'MyCheckBox1
        '
        Me.MyCheckBox1.AutoSize = True
        Me.MyCheckBox1.Checks = 1
        Me.MyCheckBox1.Location = New System.Drawing.Point(33, 160)
        Me.MyCheckBox1.Name = "MyCheckBox1"
        Me.MyCheckBox1.Size = New System.Drawing.Size(31, 31)
        Me.MyCheckBox1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label1.Location = New System.Drawing.Point(70, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 19)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "记住密码"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(165, 163)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(225, 28)
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'MyBtnList2
        '
        Me.MyBtnList2.AutoSize = True
        Me.MyBtnList2.Location = New System.Drawing.Point(215, 197)
        Me.MyBtnList2.MyMouseD_Pic = My.Resources.Resources.regBTN0
        Me.MyBtnList2.MyMouseH_Pic = My.Resources.Resources.regBTN1
        Me.MyBtnList2.MyMouseN_Pic = My.Resources.Resources.regBTN0
        Me.MyBtnList2.Name = "MyBtnList2"
        Me.MyBtnList2.Size = New System.Drawing.Size(178, 54)
        Me.MyBtnList2.TabIndex = 2
        '
        'MyBtnList1
        '
        Me.MyBtnList1.AutoSize = True
        Me.MyBtnList1.Location = New System.Drawing.Point(30, 197)
        Me.MyBtnList1.MyMouseD_Pic = My.Resources.Resources.LoginBTN0
        Me.MyBtnList1.MyMouseH_Pic = My.Resources.Resources.LoginBTN1
        Me.MyBtnList1.MyMouseN_Pic = My.Resources.Resources.LoginBTN0
        Me.MyBtnList1.Name = "MyBtnList1"
        Me.MyBtnList1.Size = New System.Drawing.Size(178, 54)
        Me.MyBtnList1.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "zt1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "zt2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "zt3.jpg")
        Me.ImageList1.Images.SetKeyName(3, "zt4.jpg")
        Me.ImageList1.Images.SetKeyName(4, "zt5.jpg")
        Me.ImageList1.Images.SetKeyName(5, "zt6.jpg")
        Me.ImageList1.Images.SetKeyName(6, "zt7.jpg")
        Me.ImageList1.Images.SetKeyName(7, "zt8.jpg")
        Me.ImageList1.Images.SetKeyName(8, "zt9.jpg")
        Me.ImageList1.Images.SetKeyName(9, "zt10.jpg")
        Me.ImageList1.Images.SetKeyName(10, "zt11.jpg")
        '
        'CloseBtn
        '
        Me.CloseBtn.AutoSize = True
        Me.CloseBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.CloseBtn.Location = New System.Drawing.Point(406, 2)
        Me.CloseBtn.MyMouseD_Pic = My.Resources.Resources.clon11
        Me.CloseBtn.MyMouseH_Pic = My.Resources.Resources.clon11
        Me.CloseBtn.MyMouseN_Pic = My.Resources.Resources.clon1
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(44, 21)
        Me.CloseBtn.TabIndex = 3
        '
        'MyFormBg1
        '
        Me.MyFormBg1._NowShowForm = Nothing
        Me.MyFormBg1.BackColor = System.Drawing.SystemColors.Control
        Me.MyFormBg1.BackgroundImage = CType(resources.GetObject("MyFormBg1.BackgroundImage"), System.Drawing.Image)
        Me.MyFormBg1.Body_Bg_C = System.Drawing.Color.White
        Me.MyFormBg1.Enabled = False
        Me.MyFormBg1.Form_line_c1 = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.MyFormBg1.Form_line_c2 = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.MyFormBg1.Form_line_c3 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.MyFormBg1.Form_line_w1 = 1
        Me.MyFormBg1.Form_line_w2 = 1
        Me.MyFormBg1.Form_line_w3 = 1
        Me.MyFormBg1.Location = New System.Drawing.Point(1, 2)
        Me.MyFormBg1.Name = "MyFormBg1"
        Me.MyFormBg1.Size = New System.Drawing.Size(416, 339)
        Me.MyFormBg1.TabIndex = 4
        '
        'Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(450, 340)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MyFormBg1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "超级站用户登录"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyBtnList1 As DoAss.MyBtnList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyBtnList2 As DoAss.MyBtnList
    Friend WithEvents CloseBtn As DoAss.MyBtnList
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyCheckBox1 As DoAss.myCheckBox
    Friend WithEvents PASSWORD As DoAss.MyInputBox
    Friend WithEvents USERID As DoAss.MyInputBox
    Friend WithEvents MyFormBg1 As DoAss.MyFormBg
End Class
