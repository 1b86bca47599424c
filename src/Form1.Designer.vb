<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.mk_op_to_50 = New System.Windows.Forms.Timer(Me.components)
        Me.wait_to_mk_op = New System.Windows.Forms.Timer(Me.components)
        Me.KCBputpanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.X1 = New System.Windows.Forms.PictureBox()
        Me.GD1 = New System.Windows.Forms.PictureBox()
        Me.X2 = New System.Windows.Forms.PictureBox()
        Me.X3 = New System.Windows.Forms.PictureBox()
        Me.X4 = New System.Windows.Forms.PictureBox()
        Me.X5 = New System.Windows.Forms.PictureBox()
        Me.GD2 = New System.Windows.Forms.PictureBox()
        Me.X6 = New System.Windows.Forms.PictureBox()
        Me.X7 = New System.Windows.Forms.PictureBox()
        Me.X8 = New System.Windows.Forms.PictureBox()
        Me.X9 = New System.Windows.Forms.PictureBox()
        Me.GD3 = New System.Windows.Forms.PictureBox()
        Me.X10 = New System.Windows.Forms.PictureBox()
        Me.GD4 = New System.Windows.Forms.PictureBox()
        Me.X11 = New System.Windows.Forms.PictureBox()
        Me.X12 = New System.Windows.Forms.PictureBox()
        Me.X13 = New System.Windows.Forms.PictureBox()
        Me.wait_to_show_KCB = New System.Windows.Forms.Timer(Me.components)
        Me.dispose_key = New System.Windows.Forms.Timer(Me.components)
        Me.mk_op_to_0_and_dispose = New System.Windows.Forms.Timer(Me.components)
        Me.clctorcry = New System.Windows.Forms.Label()
        Me.TimeNowShow = New System.Windows.Forms.Label()
        Me.GaoKaoDaoJiShi = New System.Windows.Forms.Label()
        Me.sjgx时间更新 = New System.Windows.Forms.Timer(Me.components)
        Me.DateNowShow = New System.Windows.Forms.Label()
        Me.Time_Date_GKDJS_PutPanel = New System.Windows.Forms.Panel()
        Me.T_D_G_PTPN_Animination = New System.Windows.Forms.Timer(Me.components)
        Me.Dpi = New System.Windows.Forms.Button()
        Me.T_D_G_COLOR_CHANGER = New System.Windows.Forms.Timer(Me.components)
        Me.BlueShake = New System.Windows.Forms.Timer(Me.components)
        Me.KCBputpanel.SuspendLayout()
        CType(Me.X1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.X13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Time_Date_GKDJS_PutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'mk_op_to_50
        '
        Me.mk_op_to_50.Interval = 20
        '
        'wait_to_mk_op
        '
        Me.wait_to_mk_op.Enabled = True
        Me.wait_to_mk_op.Interval = 1000
        '
        'KCBputpanel
        '
        Me.KCBputpanel.Controls.Add(Me.X1)
        Me.KCBputpanel.Controls.Add(Me.GD1)
        Me.KCBputpanel.Controls.Add(Me.X2)
        Me.KCBputpanel.Controls.Add(Me.X3)
        Me.KCBputpanel.Controls.Add(Me.X4)
        Me.KCBputpanel.Controls.Add(Me.X5)
        Me.KCBputpanel.Controls.Add(Me.GD2)
        Me.KCBputpanel.Controls.Add(Me.X6)
        Me.KCBputpanel.Controls.Add(Me.X7)
        Me.KCBputpanel.Controls.Add(Me.X8)
        Me.KCBputpanel.Controls.Add(Me.X9)
        Me.KCBputpanel.Controls.Add(Me.GD3)
        Me.KCBputpanel.Controls.Add(Me.X10)
        Me.KCBputpanel.Controls.Add(Me.GD4)
        Me.KCBputpanel.Controls.Add(Me.X11)
        Me.KCBputpanel.Controls.Add(Me.X12)
        Me.KCBputpanel.Controls.Add(Me.X13)
        Me.KCBputpanel.Location = New System.Drawing.Point(514, 439)
        Me.KCBputpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KCBputpanel.Name = "KCBputpanel"
        Me.KCBputpanel.Size = New System.Drawing.Size(49, 480)
        Me.KCBputpanel.TabIndex = 1
        Me.KCBputpanel.Visible = False
        '
        'X1
        '
        Me.X1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X1.Location = New System.Drawing.Point(0, 0)
        Me.X1.Margin = New System.Windows.Forms.Padding(0)
        Me.X1.Name = "X1"
        Me.X1.Size = New System.Drawing.Size(36, 33)
        Me.X1.TabIndex = 0
        Me.X1.TabStop = False
        '
        'GD1
        '
        Me.GD1.BackColor = System.Drawing.Color.White
        Me.GD1.Location = New System.Drawing.Point(0, 33)
        Me.GD1.Margin = New System.Windows.Forms.Padding(0)
        Me.GD1.Name = "GD1"
        Me.GD1.Size = New System.Drawing.Size(36, 2)
        Me.GD1.TabIndex = 1
        Me.GD1.TabStop = False
        '
        'X2
        '
        Me.X2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X2.Location = New System.Drawing.Point(0, 35)
        Me.X2.Margin = New System.Windows.Forms.Padding(0)
        Me.X2.Name = "X2"
        Me.X2.Size = New System.Drawing.Size(36, 33)
        Me.X2.TabIndex = 2
        Me.X2.TabStop = False
        '
        'X3
        '
        Me.X3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X3.Location = New System.Drawing.Point(0, 68)
        Me.X3.Margin = New System.Windows.Forms.Padding(0)
        Me.X3.Name = "X3"
        Me.X3.Size = New System.Drawing.Size(36, 33)
        Me.X3.TabIndex = 3
        Me.X3.TabStop = False
        '
        'X4
        '
        Me.X4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X4.Location = New System.Drawing.Point(0, 101)
        Me.X4.Margin = New System.Windows.Forms.Padding(0)
        Me.X4.Name = "X4"
        Me.X4.Size = New System.Drawing.Size(36, 33)
        Me.X4.TabIndex = 4
        Me.X4.TabStop = False
        '
        'X5
        '
        Me.X5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X5.Location = New System.Drawing.Point(0, 134)
        Me.X5.Margin = New System.Windows.Forms.Padding(0)
        Me.X5.Name = "X5"
        Me.X5.Size = New System.Drawing.Size(36, 33)
        Me.X5.TabIndex = 5
        Me.X5.TabStop = False
        '
        'GD2
        '
        Me.GD2.BackColor = System.Drawing.Color.White
        Me.GD2.Location = New System.Drawing.Point(0, 167)
        Me.GD2.Margin = New System.Windows.Forms.Padding(0)
        Me.GD2.Name = "GD2"
        Me.GD2.Size = New System.Drawing.Size(36, 2)
        Me.GD2.TabIndex = 6
        Me.GD2.TabStop = False
        '
        'X6
        '
        Me.X6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X6.Location = New System.Drawing.Point(0, 169)
        Me.X6.Margin = New System.Windows.Forms.Padding(0)
        Me.X6.Name = "X6"
        Me.X6.Size = New System.Drawing.Size(36, 33)
        Me.X6.TabIndex = 7
        Me.X6.TabStop = False
        '
        'X7
        '
        Me.X7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X7.Location = New System.Drawing.Point(0, 202)
        Me.X7.Margin = New System.Windows.Forms.Padding(0)
        Me.X7.Name = "X7"
        Me.X7.Size = New System.Drawing.Size(36, 33)
        Me.X7.TabIndex = 8
        Me.X7.TabStop = False
        '
        'X8
        '
        Me.X8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X8.Location = New System.Drawing.Point(0, 235)
        Me.X8.Margin = New System.Windows.Forms.Padding(0)
        Me.X8.Name = "X8"
        Me.X8.Size = New System.Drawing.Size(36, 33)
        Me.X8.TabIndex = 9
        Me.X8.TabStop = False
        '
        'X9
        '
        Me.X9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X9.Location = New System.Drawing.Point(0, 268)
        Me.X9.Margin = New System.Windows.Forms.Padding(0)
        Me.X9.Name = "X9"
        Me.X9.Size = New System.Drawing.Size(36, 33)
        Me.X9.TabIndex = 10
        Me.X9.TabStop = False
        '
        'GD3
        '
        Me.GD3.BackColor = System.Drawing.Color.White
        Me.GD3.Location = New System.Drawing.Point(0, 301)
        Me.GD3.Margin = New System.Windows.Forms.Padding(0)
        Me.GD3.Name = "GD3"
        Me.GD3.Size = New System.Drawing.Size(36, 2)
        Me.GD3.TabIndex = 11
        Me.GD3.TabStop = False
        '
        'X10
        '
        Me.X10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X10.Location = New System.Drawing.Point(0, 303)
        Me.X10.Margin = New System.Windows.Forms.Padding(0)
        Me.X10.Name = "X10"
        Me.X10.Size = New System.Drawing.Size(36, 33)
        Me.X10.TabIndex = 12
        Me.X10.TabStop = False
        '
        'GD4
        '
        Me.GD4.BackColor = System.Drawing.Color.White
        Me.GD4.Location = New System.Drawing.Point(0, 336)
        Me.GD4.Margin = New System.Windows.Forms.Padding(0)
        Me.GD4.Name = "GD4"
        Me.GD4.Size = New System.Drawing.Size(36, 2)
        Me.GD4.TabIndex = 13
        Me.GD4.TabStop = False
        '
        'X11
        '
        Me.X11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X11.Location = New System.Drawing.Point(0, 338)
        Me.X11.Margin = New System.Windows.Forms.Padding(0)
        Me.X11.Name = "X11"
        Me.X11.Size = New System.Drawing.Size(36, 33)
        Me.X11.TabIndex = 14
        Me.X11.TabStop = False
        '
        'X12
        '
        Me.X12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X12.Location = New System.Drawing.Point(0, 371)
        Me.X12.Margin = New System.Windows.Forms.Padding(0)
        Me.X12.Name = "X12"
        Me.X12.Size = New System.Drawing.Size(36, 33)
        Me.X12.TabIndex = 15
        Me.X12.TabStop = False
        '
        'X13
        '
        Me.X13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.X13.Location = New System.Drawing.Point(0, 404)
        Me.X13.Margin = New System.Windows.Forms.Padding(0)
        Me.X13.Name = "X13"
        Me.X13.Size = New System.Drawing.Size(36, 33)
        Me.X13.TabIndex = 16
        Me.X13.TabStop = False
        '
        'wait_to_show_KCB
        '
        Me.wait_to_show_KCB.Interval = 15000
        '
        'dispose_key
        '
        Me.dispose_key.Enabled = True
        Me.dispose_key.Interval = 200
        '
        'mk_op_to_0_and_dispose
        '
        Me.mk_op_to_0_and_dispose.Interval = 20
        '
        'clctorcry
        '
        Me.clctorcry.AutoSize = True
        Me.clctorcry.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.clctorcry.ForeColor = System.Drawing.Color.Gray
        Me.clctorcry.Location = New System.Drawing.Point(70, 439)
        Me.clctorcry.Name = "clctorcry"
        Me.clctorcry.Size = New System.Drawing.Size(145, 26)
        Me.clctorcry.TabIndex = 2
        Me.clctorcry.Text = "单击屏幕以恢复"
        Me.clctorcry.Visible = False
        '
        'TimeNowShow
        '
        Me.TimeNowShow.AutoSize = True
        Me.TimeNowShow.BackColor = System.Drawing.Color.Transparent
        Me.TimeNowShow.Font = New System.Drawing.Font("Microsoft YaHei UI", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TimeNowShow.ForeColor = System.Drawing.Color.DarkGray
        Me.TimeNowShow.Location = New System.Drawing.Point(25, 31)
        Me.TimeNowShow.Name = "TimeNowShow"
        Me.TimeNowShow.Size = New System.Drawing.Size(264, 106)
        Me.TimeNowShow.TabIndex = 3
        Me.TimeNowShow.Text = "12:00"
        Me.TimeNowShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GaoKaoDaoJiShi
        '
        Me.GaoKaoDaoJiShi.AutoSize = True
        Me.GaoKaoDaoJiShi.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GaoKaoDaoJiShi.ForeColor = System.Drawing.Color.DarkGray
        Me.GaoKaoDaoJiShi.Location = New System.Drawing.Point(50, 205)
        Me.GaoKaoDaoJiShi.Name = "GaoKaoDaoJiShi"
        Me.GaoKaoDaoJiShi.Size = New System.Drawing.Size(243, 25)
        Me.GaoKaoDaoJiShi.TabIndex = 4
        Me.GaoKaoDaoJiShi.Text = "你距离高考还有 Default 秒"
        Me.GaoKaoDaoJiShi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sjgx时间更新
        '
        Me.sjgx时间更新.Enabled = True
        Me.sjgx时间更新.Interval = 1000
        '
        'DateNowShow
        '
        Me.DateNowShow.AutoSize = True
        Me.DateNowShow.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DateNowShow.ForeColor = System.Drawing.Color.DarkGray
        Me.DateNowShow.Location = New System.Drawing.Point(68, 161)
        Me.DateNowShow.Name = "DateNowShow"
        Me.DateNowShow.Size = New System.Drawing.Size(198, 25)
        Me.DateNowShow.TabIndex = 5
        Me.DateNowShow.Text = "2021年1月1日 星期一"
        Me.DateNowShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Time_Date_GKDJS_PutPanel
        '
        Me.Time_Date_GKDJS_PutPanel.BackColor = System.Drawing.Color.Transparent
        Me.Time_Date_GKDJS_PutPanel.Controls.Add(Me.TimeNowShow)
        Me.Time_Date_GKDJS_PutPanel.Controls.Add(Me.DateNowShow)
        Me.Time_Date_GKDJS_PutPanel.Controls.Add(Me.GaoKaoDaoJiShi)
        Me.Time_Date_GKDJS_PutPanel.ForeColor = System.Drawing.Color.DarkGray
        Me.Time_Date_GKDJS_PutPanel.Location = New System.Drawing.Point(75, 83)
        Me.Time_Date_GKDJS_PutPanel.Name = "Time_Date_GKDJS_PutPanel"
        Me.Time_Date_GKDJS_PutPanel.Size = New System.Drawing.Size(415, 243)
        Me.Time_Date_GKDJS_PutPanel.TabIndex = 6
        Me.Time_Date_GKDJS_PutPanel.Visible = False
        '
        'T_D_G_PTPN_Animination
        '
        Me.T_D_G_PTPN_Animination.Interval = 10
        '
        'Dpi
        '
        Me.Dpi.Location = New System.Drawing.Point(277, 517)
        Me.Dpi.Name = "Dpi"
        Me.Dpi.Size = New System.Drawing.Size(100, 100)
        Me.Dpi.TabIndex = 7
        Me.Dpi.Text = "Button1"
        Me.Dpi.UseVisualStyleBackColor = True
        Me.Dpi.Visible = False
        '
        'T_D_G_COLOR_CHANGER
        '
        Me.T_D_G_COLOR_CHANGER.Interval = 10
        '
        'BlueShake
        '
        Me.BlueShake.Interval = 30
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(606, 500)
        Me.Controls.Add(Me.Dpi)
        Me.Controls.Add(Me.Time_Date_GKDJS_PutPanel)
        Me.Controls.Add(Me.clctorcry)
        Me.Controls.Add(Me.KCBputpanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.TopMost = True
        Me.KCBputpanel.ResumeLayout(False)
        CType(Me.X1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.X13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Time_Date_GKDJS_PutPanel.ResumeLayout(False)
        Me.Time_Date_GKDJS_PutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mk_op_to_50 As Timer
    Friend WithEvents wait_to_mk_op As Timer
    Friend WithEvents KCBputpanel As FlowLayoutPanel
    Friend WithEvents X1 As PictureBox
    Friend WithEvents GD1 As PictureBox
    Friend WithEvents X2 As PictureBox
    Friend WithEvents X3 As PictureBox
    Friend WithEvents X4 As PictureBox
    Friend WithEvents X5 As PictureBox
    Friend WithEvents GD2 As PictureBox
    Friend WithEvents X6 As PictureBox
    Friend WithEvents X7 As PictureBox
    Friend WithEvents X8 As PictureBox
    Friend WithEvents X9 As PictureBox
    Friend WithEvents GD3 As PictureBox
    Friend WithEvents X10 As PictureBox
    Friend WithEvents GD4 As PictureBox
    Friend WithEvents X11 As PictureBox
    Friend WithEvents X12 As PictureBox
    Friend WithEvents X13 As PictureBox
    Friend WithEvents wait_to_show_KCB As Timer
    Friend WithEvents dispose_key As Timer
    Friend WithEvents mk_op_to_0_and_dispose As Timer
    Friend WithEvents clctorcry As Label
    Friend WithEvents TimeNowShow As Label
    Friend WithEvents GaoKaoDaoJiShi As Label
    Friend WithEvents sjgx时间更新 As Timer
    Friend WithEvents DateNowShow As Label
    Friend WithEvents Time_Date_GKDJS_PutPanel As Panel
    Friend WithEvents T_D_G_PTPN_Animination As Timer
    Friend WithEvents Dpi As Button
    Friend WithEvents T_D_G_COLOR_CHANGER As Timer
    Friend WithEvents BlueShake As Timer
End Class
