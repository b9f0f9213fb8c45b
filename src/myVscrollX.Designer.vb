<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myVscrollX
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MyBtnList14 = New DoAss.MyBtnList
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.MyBtnList1 = New DoAss.MyBtnList
        Me.MyBtnList13 = New DoAss.MyBtnList
        Me.MyBtnList12 = New DoAss.MyBtnList
        Me.MyBtnList11 = New DoAss.MyBtnList
        Me.MyBtnList10 = New DoAss.MyBtnList
        Me.MyBtnList9 = New DoAss.MyBtnList
        Me.MyBtnList8 = New DoAss.MyBtnList
        Me.MyBtnList7 = New DoAss.MyBtnList
        Me.MyBtnList6 = New DoAss.MyBtnList
        Me.MyBtnList5 = New DoAss.MyBtnList
        Me.MyBtnList4 = New DoAss.MyBtnList
        Me.MyBtnList3 = New DoAss.MyBtnList
        Me.MyBtnList2 = New DoAss.MyBtnList
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.MyBtnList14)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.MyBtnList1)
        Me.Panel1.Controls.Add(Me.MyBtnList13)
        Me.Panel1.Controls.Add(Me.MyBtnList12)
        Me.Panel1.Controls.Add(Me.MyBtnList11)
        Me.Panel1.Controls.Add(Me.MyBtnList10)
        Me.Panel1.Controls.Add(Me.MyBtnList9)
        Me.Panel1.Controls.Add(Me.MyBtnList8)
        Me.Panel1.Controls.Add(Me.MyBtnList7)
        Me.Panel1.Controls.Add(Me.MyBtnList6)
        Me.Panel1.Controls.Add(Me.MyBtnList5)
        Me.Panel1.Controls.Add(Me.MyBtnList4)
        Me.Panel1.Controls.Add(Me.MyBtnList3)
        Me.Panel1.Controls.Add(Me.MyBtnList2)
        Me.Panel1.Location = New System.Drawing.Point(5, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 859)
        Me.Panel1.TabIndex = 4
        '
        'MyBtnList14
        '
        Me.MyBtnList14.AutoSize = True
        Me.MyBtnList14.BackColor = System.Drawing.Color.White
        Me.MyBtnList14.Location = New System.Drawing.Point(3, 573)
        Me.MyBtnList14.MyMouseD_Pic = My.Resources.Resources.LeftBtn13C
        Me.MyBtnList14.MyMouseH_Pic = My.Resources.Resources.LeftBtn13H
        Me.MyBtnList14.MyMouseN_Pic = My.Resources.Resources.LeftBtn13N
        Me.MyBtnList14.Name = "MyBtnList14"
        Me.MyBtnList14.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList14.TabIndex = 48
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.SplitLine
        Me.PictureBox5.Location = New System.Drawing.Point(-10, 507)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(222, 60)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 47
        Me.PictureBox5.TabStop = False
        '
        'MyBtnList1
        '
        Me.MyBtnList1.AutoSize = True
        Me.MyBtnList1.BackColor = System.Drawing.Color.White
        Me.MyBtnList1.Location = New System.Drawing.Point(3, 3)
        Me.MyBtnList1.MyMouseD_Pic = My.Resources.Resources.LeftBtn00C
        Me.MyBtnList1.MyMouseH_Pic = My.Resources.Resources.LeftBtn00H
        Me.MyBtnList1.MyMouseN_Pic = My.Resources.Resources.LeftBtn00N
        Me.MyBtnList1.Name = "MyBtnList1"
        Me.MyBtnList1.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList1.TabIndex = 34
        '
        'MyBtnList13
        '
        Me.MyBtnList13.AutoSize = True
        Me.MyBtnList13.BackColor = System.Drawing.Color.White
        Me.MyBtnList13.Location = New System.Drawing.Point(3, 339)
        Me.MyBtnList13.MyMouseD_Pic = My.Resources.Resources.LeftBtn12C
        Me.MyBtnList13.MyMouseH_Pic = My.Resources.Resources.LeftBtn12H
        Me.MyBtnList13.MyMouseN_Pic = My.Resources.Resources.LeftBtn12N
        Me.MyBtnList13.Name = "MyBtnList13"
        Me.MyBtnList13.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList13.TabIndex = 46
        '
        'MyBtnList12
        '
        Me.MyBtnList12.AutoSize = True
        Me.MyBtnList12.BackColor = System.Drawing.Color.White
        Me.MyBtnList12.Location = New System.Drawing.Point(3, 451)
        Me.MyBtnList12.MyMouseD_Pic = My.Resources.Resources.LeftBtn11C
        Me.MyBtnList12.MyMouseH_Pic = My.Resources.Resources.LeftBtn11H
        Me.MyBtnList12.MyMouseN_Pic = My.Resources.Resources.LeftBtn11N
        Me.MyBtnList12.Name = "MyBtnList12"
        Me.MyBtnList12.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList12.TabIndex = 45
        '
        'MyBtnList11
        '
        Me.MyBtnList11.AutoSize = True
        Me.MyBtnList11.BackColor = System.Drawing.Color.White
        Me.MyBtnList11.Location = New System.Drawing.Point(3, 395)
        Me.MyBtnList11.MyMouseD_Pic = My.Resources.Resources.LeftBtn10C
        Me.MyBtnList11.MyMouseH_Pic = My.Resources.Resources.LeftBtn10H
        Me.MyBtnList11.MyMouseN_Pic = My.Resources.Resources.LeftBtn10N
        Me.MyBtnList11.Name = "MyBtnList11"
        Me.MyBtnList11.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList11.TabIndex = 44
        '
        'MyBtnList10
        '
        Me.MyBtnList10.AutoSize = True
        Me.MyBtnList10.BackColor = System.Drawing.Color.White
        Me.MyBtnList10.Location = New System.Drawing.Point(3, 283)
        Me.MyBtnList10.MyMouseD_Pic = My.Resources.Resources.LeftBtn09C
        Me.MyBtnList10.MyMouseH_Pic = My.Resources.Resources.LeftBtn09H
        Me.MyBtnList10.MyMouseN_Pic = My.Resources.Resources.LeftBtn09N
        Me.MyBtnList10.Name = "MyBtnList10"
        Me.MyBtnList10.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList10.TabIndex = 43
        '
        'MyBtnList9
        '
        Me.MyBtnList9.AutoSize = True
        Me.MyBtnList9.BackColor = System.Drawing.Color.White
        Me.MyBtnList9.Location = New System.Drawing.Point(3, 797)
        Me.MyBtnList9.MyMouseD_Pic = My.Resources.Resources.LeftBtn08C
        Me.MyBtnList9.MyMouseH_Pic = My.Resources.Resources.LeftBtn08H
        Me.MyBtnList9.MyMouseN_Pic = My.Resources.Resources.LeftBtn08N
        Me.MyBtnList9.Name = "MyBtnList9"
        Me.MyBtnList9.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList9.TabIndex = 42
        '
        'MyBtnList8
        '
        Me.MyBtnList8.AutoSize = True
        Me.MyBtnList8.BackColor = System.Drawing.Color.White
        Me.MyBtnList8.Location = New System.Drawing.Point(3, 227)
        Me.MyBtnList8.MyMouseD_Pic = My.Resources.Resources.LeftBtn07C
        Me.MyBtnList8.MyMouseH_Pic = My.Resources.Resources.LeftBtn07H
        Me.MyBtnList8.MyMouseN_Pic = My.Resources.Resources.LeftBtn07N
        Me.MyBtnList8.Name = "MyBtnList8"
        Me.MyBtnList8.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList8.TabIndex = 41
        '
        'MyBtnList7
        '
        Me.MyBtnList7.AutoSize = True
        Me.MyBtnList7.BackColor = System.Drawing.Color.White
        Me.MyBtnList7.Location = New System.Drawing.Point(3, 741)
        Me.MyBtnList7.MyMouseD_Pic = My.Resources.Resources.LeftBtn06C
        Me.MyBtnList7.MyMouseH_Pic = My.Resources.Resources.LeftBtn06H
        Me.MyBtnList7.MyMouseN_Pic = My.Resources.Resources.LeftBtn06N
        Me.MyBtnList7.Name = "MyBtnList7"
        Me.MyBtnList7.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList7.TabIndex = 40
        '
        'MyBtnList6
        '
        Me.MyBtnList6.AutoSize = True
        Me.MyBtnList6.BackColor = System.Drawing.Color.White
        Me.MyBtnList6.Location = New System.Drawing.Point(3, 685)
        Me.MyBtnList6.MyMouseD_Pic = My.Resources.Resources.LeftBtn05C
        Me.MyBtnList6.MyMouseH_Pic = My.Resources.Resources.LeftBtn05H
        Me.MyBtnList6.MyMouseN_Pic = My.Resources.Resources.LeftBtn05N
        Me.MyBtnList6.Name = "MyBtnList6"
        Me.MyBtnList6.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList6.TabIndex = 39
        '
        'MyBtnList5
        '
        Me.MyBtnList5.AutoSize = True
        Me.MyBtnList5.BackColor = System.Drawing.Color.White
        Me.MyBtnList5.Location = New System.Drawing.Point(3, 629)
        Me.MyBtnList5.MyMouseD_Pic = My.Resources.Resources.LeftBtn04C
        Me.MyBtnList5.MyMouseH_Pic = My.Resources.Resources.LeftBtn04H
        Me.MyBtnList5.MyMouseN_Pic = My.Resources.Resources.LeftBtn04N
        Me.MyBtnList5.Name = "MyBtnList5"
        Me.MyBtnList5.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList5.TabIndex = 38
        '
        'MyBtnList4
        '
        Me.MyBtnList4.AutoSize = True
        Me.MyBtnList4.BackColor = System.Drawing.Color.White
        Me.MyBtnList4.Location = New System.Drawing.Point(3, 171)
        Me.MyBtnList4.MyMouseD_Pic = My.Resources.Resources.LeftBtn03C
        Me.MyBtnList4.MyMouseH_Pic = My.Resources.Resources.LeftBtn03H
        Me.MyBtnList4.MyMouseN_Pic = My.Resources.Resources.LeftBtn03N
        Me.MyBtnList4.Name = "MyBtnList4"
        Me.MyBtnList4.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList4.TabIndex = 37
        '
        'MyBtnList3
        '
        Me.MyBtnList3.AutoSize = True
        Me.MyBtnList3.BackColor = System.Drawing.Color.White
        Me.MyBtnList3.Location = New System.Drawing.Point(3, 115)
        Me.MyBtnList3.MyMouseD_Pic = My.Resources.Resources.LeftBtn02C
        Me.MyBtnList3.MyMouseH_Pic = My.Resources.Resources.LeftBtn02H
        Me.MyBtnList3.MyMouseN_Pic = My.Resources.Resources.LeftBtn02N
        Me.MyBtnList3.Name = "MyBtnList3"
        Me.MyBtnList3.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList3.TabIndex = 36
        '
        'MyBtnList2
        '
        Me.MyBtnList2.AutoSize = True
        Me.MyBtnList2.BackColor = System.Drawing.Color.White
        Me.MyBtnList2.Location = New System.Drawing.Point(3, 59)
        Me.MyBtnList2.MyMouseD_Pic = My.Resources.Resources.LeftBtn01C
        Me.MyBtnList2.MyMouseH_Pic = My.Resources.Resources.LeftBtn01H
        Me.MyBtnList2.MyMouseN_Pic = My.Resources.Resources.LeftBtn01N
        Me.MyBtnList2.Name = "MyBtnList2"
        Me.MyBtnList2.Size = New System.Drawing.Size(200, 50)
        Me.MyBtnList2.TabIndex = 35
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Image = My.Resources.Resources.Shape1
        Me.PictureBox4.Location = New System.Drawing.Point(228, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(11, 181)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Enabled = False
        Me.PictureBox3.Image = My.Resources.Resources.Shape_48_2
        Me.PictureBox3.Location = New System.Drawing.Point(228, 1557)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(9, 9)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = My.Resources.Resources.Shape_48_1
        Me.PictureBox2.Location = New System.Drawing.Point(228, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(9, 1200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.FrameLeft
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(242, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 1566)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'myVscrollX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "myVscrollX"
        Me.Size = New System.Drawing.Size(254, 1566)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyBtnList1 As DoAss.MyBtnList
    Friend WithEvents MyBtnList13 As DoAss.MyBtnList
    Friend WithEvents MyBtnList12 As DoAss.MyBtnList
    Friend WithEvents MyBtnList11 As DoAss.MyBtnList
    Friend WithEvents MyBtnList10 As DoAss.MyBtnList
    Friend WithEvents MyBtnList9 As DoAss.MyBtnList
    Friend WithEvents MyBtnList8 As DoAss.MyBtnList
    Friend WithEvents MyBtnList7 As DoAss.MyBtnList
    Friend WithEvents MyBtnList6 As DoAss.MyBtnList
    Friend WithEvents MyBtnList5 As DoAss.MyBtnList
    Friend WithEvents MyBtnList4 As DoAss.MyBtnList
    Friend WithEvents MyBtnList3 As DoAss.MyBtnList
    Friend WithEvents MyBtnList2 As DoAss.MyBtnList
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents MyBtnList14 As DoAss.MyBtnList

End Class
