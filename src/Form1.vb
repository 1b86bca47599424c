''' <summary>
''' A full-screen form that shows the day's timetable as thirteen subject tiles and a centred time,
''' date and day-countdown panel, then closes itself on user activity. Load keeps the form only when
''' the first command-line argument is "alwstart" or "alwstart0", and Shown builds the layout from a
''' per-weekday file. The timers run in a chain: wait_to_mk_op starts the mk_op_to_50 fade-in, which
''' starts wait_to_show_KCB, which reveals the panels and starts the slide and colour timers. A
''' click, a key press, or a change seen by dispose_key starts mk_op_to_0_and_dispose, which fades
''' the form or hands over to BlueShake before disposal.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Letter from a to g naming the lsnsd_ file to read, set in Form1_Shown from Weekday(Now) with
    ''' Sunday as day 1: Sunday gives g, Monday gives a, and so on up to Saturday, which gives f.
    ''' </summary>
    Public weekcode$
    ''' <summary>
    ''' CursorA and CursorB hold cursor samples from alternating dispose_key ticks, and UnlockReA
    ''' and UnlockReB hold the matching reads of UnlockRe.dll.
    ''' </summary>
    Public CursorA As Point
    Public CursorB As Point
    ''' <summary>
    ''' Chooses which sample slot the next dispose_key tick overwrites: 1 means the A pair and 0
    ''' means the B pair. Each tick flips it, so the two slots always hold the two most recent
    ''' consecutive samples.
    ''' </summary>
    Public SampleTurn%
    Public DisposeKeyTicks% '计时器计数器
    Public UnlockReA As String
    Public UnlockReB As String
    ''' <summary>
    ''' Tick count of the panel slide. T_D_G_PTPN_Animination_Tick uses its range to pick the step
    ''' size, and after tick 24 the slide stops.
    ''' </summary>
    Public AnmtinTime% = 0
    ''' <summary>
    ''' Panel Top recorded in Form1_Shown before the slide animation starts moving the panel.
    ''' </summary>
    Public anmtingstartbeforeloction%
    ''' <summary>
    ''' Counts BlueShake ticks. Tick 1 clears the screen to blue, ticks 2 to 6 only wait, and from
    ''' tick 7 the form fades.
    ''' </summary>
    Public BSClock% = 0 '蓝屏专用时钟
    ''' <summary>
    ''' Rc, Gc and Bc start at the Integer default of 0 and all rise together by 10, so the labels
    ''' go from black to grey through equal shades.
    ''' </summary>
    Public Rc%
    Public Gc%
    Public Bc%

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to Lae and disposes the form. This includes the exception raised
        ' by CommandLineArgs(0) when the program was started with no arguments.
        On Error GoTo Lae
        ' With "alwstart" the form covers the primary screen from its top-left corner, and the
        ' schedule appears after wait_to_show_KCB's designer interval.
        If My.Application.CommandLineArgs(0) = "alwstart" Then
            Me.Top = 0
            Me.Left = 0
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height
            ' Dir returns an empty string when no matching file exists. In that case the file is
            ' created with the current date and time as text, so that dispose_key has a file whose
            ' content it can compare between ticks.
            If Dir(Application.StartupPath + "\liveport\UnlockRe.dll", vbNormal) = "" Then
                IO.File.WriteAllText(Application.StartupPath + "\liveport\UnlockRe.dll", Now)
            End If
            ' Exit Sub is required here, because falling through would reach Lae and dispose the
            ' form that was just sized.
            Exit Sub
        End If
        On Error GoTo Lae
        ' "alwstart0" does the same work but first sets a one-second delay on wait_to_show_KCB, so
        ' the schedule appears one second after the fade-in ends.
        If My.Application.CommandLineArgs(0) = "alwstart0" Then
            wait_to_show_KCB.Interval = 1000
            Me.Top = 0
            Me.Left = 0
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height
            If Dir(Application.StartupPath + "\liveport\UnlockRe.dll", vbNormal) = "" Then
                IO.File.WriteAllText(Application.StartupPath + "\liveport\UnlockRe.dll", Now)
            End If
            Exit Sub
        End If
' Reached on an error, or when the first argument matches neither value; the form is disposed
' without being used.
Lae:    Me.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot delay: it starts the fade-in and then turns itself off, so this tick runs only
    ''' once.
    ''' </summary>
    Private Sub wait_to_mk_op_Tick(sender As Object, e As EventArgs) Handles wait_to_mk_op.Tick
        mk_op_to_50.Enabled = True
        wait_to_mk_op.Enabled = False
    End Sub

    ''' <summary>
    ''' Fade-in step that uses smaller increments at the start and end. Starting from 0, it takes
    ''' about 10 ticks of 0.01 to reach 0.1, about 5 ticks of 0.02 to reach 0.2, and about 11 ticks
    ''' of 0.01 to pass 0.3.
    ''' </summary>
    Private Sub mk_op_to_50_Tick(sender As Object, e As EventArgs) Handles mk_op_to_50.Tick
        If Opacity < 0.1 Then
            Opacity += 0.01
        Else
            If Opacity < 0.2 Then
                Opacity += 0.02
            Else
                Opacity += 0.01
            End If
        End If
        ' Once opacity is above 0.3 the fade stops here. wait_to_show_KCB then sets full opacity
        ' in a single step instead of continuing the fade.
        If Opacity > 0.3 Then
            mk_op_to_50.Enabled = False
            wait_to_show_KCB.Enabled = True
        End If
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Thirteen tiles share the form's height minus 28 pixels. For example, at 1080 pixels
        ' high, (1080 - 28) / 13 = 80.9, and the Integer Height becomes 81.
        X1.Height = (Me.Height - 20 - 8) / 13
        ' Dividing by 33 and multiplying by 33 cancel out, so the width equals the height and
        ' every tile is square.
        X1.Width = X1.Height / 33 * 33
        X2.Size = X1.Size
        X3.Size = X1.Size
        X4.Size = X1.Size
        X5.Size = X1.Size
        X6.Size = X1.Size
        X7.Size = X1.Size
        X8.Size = X1.Size
        X9.Size = X1.Size
        X10.Size = X1.Size
        X11.Size = X1.Size
        X12.Size = X1.Size
        X13.Size = X1.Size
        ' The four GD controls get the same width as a tile, so they line up with the tile column.
        GD1.Width = X1.Width
        GD2.Width = X1.Width
        GD3.Width = X1.Width
        GD4.Width = X1.Width
        ' The panel is one tile wide plus the right margin, and tall enough to reach the bottom of
        ' X13 plus the bottom margin. It reads X13's current Top, so the tile sizes above must be
        ' set first.
        KCBputpanel.Width = X1.Width + X1.Margin.Right
        KCBputpanel.Height = X13.Top + X13.Height + X1.Margin.Bottom
        ' Weekday(Now) counts from Sunday as 1 by default, so Sunday maps to the last letter and
        ' Monday to the first.
        Select Case DateAndTime.Weekday(Now)
            Case 1
                weekcode = "g"
            Case 2
                weekcode = "a"
            Case 3
                weekcode = "b"
            Case 4
                weekcode = "c"
            Case 5
                weekcode = "d"
            Case 6
                weekcode = "e"
            Case 7
                weekcode = "f"
        End Select
        GD1.BackColor = Color.White
        GD2.BackColor = Color.White
        GD3.BackColor = Color.White
        GD4.BackColor = Color.White
        ' Each Select reads the whole day file again and takes a two-character label with the
        ' 1-based Mid function. Tile n uses characters 2n-1 and 2n, so the file holds thirteen
        ' labels written back to back. A label that is not listed, or a file too short to reach
        ' the tile (Mid returns ""), leaves that tile's image unchanged. Shown has no error
        ' handler, so a missing file raises an exception out of this method.
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 1, 2)
            Case "语文"
                X1.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X1.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X1.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X1.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X1.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X1.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X1.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X1.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X1.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X1.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X1.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X1.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X1.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X1.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        ' X2 uses characters 3 and 4, the second label in the file.
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 3, 2)
            Case "语文"
                X2.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X2.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X2.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X2.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X2.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X2.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X2.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X2.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X2.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X2.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X2.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X2.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X2.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X2.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 5, 2)
            Case "语文"
                X3.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X3.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X3.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X3.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X3.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X3.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X3.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X3.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X3.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X3.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X3.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X3.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X3.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X3.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 7, 2)
            Case "语文"
                X4.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X4.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X4.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X4.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X4.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X4.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X4.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X4.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X4.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X4.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X4.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X4.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X4.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X4.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 9, 2)
            Case "语文"
                X5.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X5.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X5.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X5.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X5.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X5.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X5.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X5.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X5.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X5.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X5.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X5.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X5.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X5.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 11, 2)
            Case "语文"
                X6.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X6.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X6.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X6.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X6.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X6.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X6.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X6.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X6.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X6.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X6.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X6.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X6.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X6.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        ' X7 uses characters 13 and 14, the seventh label.
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 13, 2)
            Case "语文"
                X7.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X7.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X7.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X7.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X7.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X7.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X7.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X7.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X7.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X7.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X7.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X7.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X7.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X7.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 15, 2)
            Case "语文"
                X8.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X8.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X8.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X8.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X8.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X8.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X8.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X8.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X8.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X8.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X8.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X8.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X8.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X8.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 17, 2)
            Case "语文"
                X9.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X9.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X9.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X9.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X9.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X9.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X9.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X9.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X9.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X9.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X9.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X9.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X9.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X9.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 19, 2)
            Case "语文"
                X10.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X10.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X10.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X10.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X10.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X10.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X10.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X10.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X10.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X10.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X10.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X10.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X10.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X10.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 21, 2)
            Case "语文"
                X11.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X11.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X11.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X11.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X11.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X11.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X11.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X11.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X11.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X11.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X11.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X11.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X11.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X11.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 23, 2)
            Case "语文"
                X12.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X12.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X12.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X12.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X12.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X12.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X12.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X12.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X12.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X12.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X12.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X12.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X12.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X12.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select
        ' X13 uses characters 25 and 26, so a full day needs at least 26 characters in the file.
        Select Case Mid(IO.File.ReadAllText(Application.StartupPath + "\lib\user\lsnsd_" + weekcode + ".dll"), 25, 2)
            Case "语文"
                X13.BackgroundImage = My.Resources.kcbpic_QS.语文
            Case "数学"
                X13.BackgroundImage = My.Resources.kcbpic_QS.数学
            Case "外语"
                X13.BackgroundImage = My.Resources.kcbpic_QS.外语
            Case "物理"
                X13.BackgroundImage = My.Resources.kcbpic_QS.物理
            Case "化学"
                X13.BackgroundImage = My.Resources.kcbpic_QS.化学
            Case "生物"
                X13.BackgroundImage = My.Resources.kcbpic_QS.生物
            Case "政治"
                X13.BackgroundImage = My.Resources.kcbpic_QS.政治
            Case "历史"
                X13.BackgroundImage = My.Resources.kcbpic_QS.历史
            Case "地理"
                X13.BackgroundImage = My.Resources.kcbpic_QS.地理
            Case "音乐"
                X13.BackgroundImage = My.Resources.kcbpic_QS.音乐
            Case "体育"
                X13.BackgroundImage = My.Resources.kcbpic_QS.体育
            Case "美术"
                X13.BackgroundImage = My.Resources.kcbpic_QS.美术
            Case "信息"
                X13.BackgroundImage = My.Resources.kcbpic_QS.信息
            Case "自习"
                X13.BackgroundImage = My.Resources.kcbpic_QS.自习

        End Select

        ' The tile panel is centred vertically with its right edge against the right edge of the
        ' screen.
        KCBputpanel.Top = Me.Height / 2 - KCBputpanel.Height / 2
        KCBputpanel.Left = Me.Width - KCBputpanel.Width
        ' The clctorcry control is centred horizontally with its top nine tenths of the way down
        ' the form.
        clctorcry.Left = Me.Width / 2 - clctorcry.Width / 2
        clctorcry.Top = Me.Height / 10 * 9
        ' The three labels are centred within the panel's width and stacked with a gap of Height /
        ' 65, which is about 17 pixels on a 1080-pixel-high screen.
        TimeNowShow.Left = Time_Date_GKDJS_PutPanel.Width / 2 - TimeNowShow.Width / 2
        TimeNowShow.Top = 0
        DateNowShow.Left = Time_Date_GKDJS_PutPanel.Width / 2 - DateNowShow.Width / 2
        DateNowShow.Top = TimeNowShow.Top + TimeNowShow.Height + Me.Height / 65
        GaoKaoDaoJiShi.Left = Time_Date_GKDJS_PutPanel.Width / 2 - GaoKaoDaoJiShi.Width / 2
        GaoKaoDaoJiShi.Top = DateNowShow.Top + DateNowShow.Height + Me.Height / 65
        With Time_Date_GKDJS_PutPanel
            .Height = GaoKaoDaoJiShi.Top + GaoKaoDaoJiShi.Height
            ' The panel starts at 26% of the form height plus an offset of 150 * Dpi.Width / 100.
            ' The slide animation later raises it by a nearly equal amount, so on a
            ' 1080-pixel-high screen it starts near 281 plus the offset.
            .Top = Me.Height / 5 * 1.3 + 150 * Dpi.Width / 100
            .Left = Me.Width / 2 - Time_Date_GKDJS_PutPanel.Width / 2
        End With
        ' Saved before any timer moves the panel, so it holds the starting position.
        anmtingstartbeforeloction = Time_Date_GKDJS_PutPanel.Top
        ' The labels start black so that they match the first colour the colour changer draws,
        ' which is 0,0,0.
        TimeNowShow.ForeColor = Color.Black
        DateNowShow.ForeColor = Color.Black
        GaoKaoDaoJiShi.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Runs once, when the fade-in ends. Setting Opacity to exactly 1 here also decides how
    ''' dismissal behaves: mk_op_to_0_and_dispose hands over to BlueShake only when Opacity is 1, so
    ''' a dismissal started earlier fades by 0.1 steps instead.
    ''' </summary>
    Private Sub wait_to_show_KCB_Tick(sender As Object, e As EventArgs) Handles wait_to_show_KCB.Tick
        Opacity = 1
        KCBputpanel.Visible = True
        clctorcry.Visible = True
        Time_Date_GKDJS_PutPanel.Visible = True
        T_D_G_PTPN_Animination.Enabled = True
        T_D_G_COLOR_CHANGER.Enabled = True
        wait_to_show_KCB.Enabled = False
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove

    End Sub

    ''' <summary>
    ''' A click starts the dismissal fade and launches eventlogsmgr.exe with the product name joined
    ''' to a reason text. Every click launches another process.
    ''' </summary>
    Private Sub Form1_MouseClick(sender As Object, e As MouseEventArgs) Handles MyBase.MouseClick
        Dim evnt$
        mk_op_to_0_and_dispose.Enabled = True
        evnt = "因为点击屏幕，所以解除锁屏"
        Process.Start(Application.StartupPath + "\eventlogsmgr.exe", Application.ProductName + evnt)

    End Sub

    ''' <summary>
    ''' Dismissal effect: the first tick hides all panels and paints the background blue, ticks 2 to
    ''' 6 hold that screen, and from tick 7 onward opacity falls by 0.05 per tick.
    ''' </summary>
    Private Sub BlueShake_Tick(sender As Object, e As EventArgs) Handles BlueShake.Tick
        BSClock += 1
        If BSClock = 1 Then
            Time_Date_GKDJS_PutPanel.Visible = False
            KCBputpanel.Visible = False
            clctorcry.Visible = False
            BackColor = Color.FromArgb(0, 104, 180)
        ElseIf BSClock > 6 Then
            Opacity += -0.05
        End If
        ' This check runs on every tick, including the holding ticks. Starting from 1, the fade
        ' alone drops opacity below 0.1 after about 19 fading ticks.
        If Opacity < 0.1 Then
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Applies the current shade to all three labels, then moves the shade up by 10.
    ''' </summary>
    Private Sub T_D_G_COLOR_CHANGER_Tick(sender As Object, e As EventArgs) Handles T_D_G_COLOR_CHANGER.Tick
        TimeNowShow.ForeColor = Color.FromArgb(Rc, Gc, Bc)
        DateNowShow.ForeColor = Color.FromArgb(Rc, Gc, Bc)
        GaoKaoDaoJiShi.ForeColor = Color.FromArgb(Rc, Gc, Bc)
        ' The check comes before the increment, so 170,170,170 is drawn on the last tick, which is
        ' tick 18, counting 0, 10, … 170.
        If Rc = 170 Then
            T_D_G_COLOR_CHANGER.Enabled = False
        End If
        Rc += 10
        Gc += 10
        Bc += 10
    End Sub

    ''' <summary>
    ''' Panel slide with a decreasing step: 3 ticks of 15, 3 of 13, 7 of 7, 4 of 3 and 6 of 1, for a
    ''' total of 151 units scaled by Dpi.Width / 100. Each step is assigned to the Integer Top, so
    ''' it is rounded every time.
    ''' </summary>
    Private Sub T_D_G_PTPN_Animination_Tick(sender As Object, e As EventArgs) Handles T_D_G_PTPN_Animination.Tick
        AnmtinTime += 1
        If AnmtinTime < 4 Then
            Time_Date_GKDJS_PutPanel.Top += -15 * Dpi.Width / 100
        ElseIf AnmtinTime < 7 Then
            Time_Date_GKDJS_PutPanel.Top += -13 * Dpi.Width / 100
        ElseIf AnmtinTime < 14 Then
            Time_Date_GKDJS_PutPanel.Top += -7 * Dpi.Width / 100
        ElseIf AnmtinTime < 18 Then
            ' From tick 14 the interval is set to 15 ms and from tick 18 to 20 ms. The small final
            ' steps therefore also come at a slower rate.
            T_D_G_PTPN_Animination.Interval = 15
            Time_Date_GKDJS_PutPanel.Top += -3 * Dpi.Width / 100
        ElseIf AnmtinTime < 24 Then
            T_D_G_PTPN_Animination.Interval = 20
            Time_Date_GKDJS_PutPanel.Top += -1 * Dpi.Width / 100
        Else
            ' From tick 24 onward no further movement happens and the timer stops.
            T_D_G_PTPN_Animination.Enabled = False
        End If
    End Sub

    Private Sub sjgx时间更新_Tick(sender As Object, e As EventArgs) Handles sjgx时间更新.Tick
        ' Only the minute is zero-padded, so 9:05 shows as "9:05" and the hour never gets a
        ' leading zero.
        If Now.Minute < 10 Then
            TimeNowShow.Text = Now.Hour & ":0" & Now.Minute
        Else
            TimeNowShow.Text = Now.Hour & ":" & Now.Minute
        End If
        ' When lib\sys\iswinver7.dll contains exactly "1", the Sunday-based weekday number goes
        ' straight to WeekdayName. Otherwise it is shifted down by one, with Sunday wrapped from 0
        ' to 7, so that Monday becomes 1.
        If IO.File.ReadAllText(Application.StartupPath & "\lib\sys\iswinver7.dll") = "1" Then
            DateNowShow.Text = Now.Year & "年" & Now.Month & "月" & Now.Day & "日 " &
            WeekdayName(Weekday(Now), False, FirstDayOfWeek.System)
        Else
            Dim weekdayNumber% = Weekday(Now) - 1
            If weekdayNumber = 0 Then
                weekdayNumber = 7
            End If
            DateNowShow.Text = Now.Year & "年" & Now.Month & "月" & Now.Day & "日 " &
            WeekdayName(weekdayNumber, False, FirstDayOfWeek.System)
        End If
        ' DateDiff with "d" counts the day boundaries from now to the fixed target moment. The
        ' number goes negative once the target has passed.
        Dim gkrqZ As Date
        gkrqZ = CDate("2022/6/7 9:0:0")
        GaoKaoDaoJiShi.Text = "你距离高考还有 " & DateDiff("d", Now, gkrqZ, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & " 天"
        ' The labels are centred again after each update, because the new text can change each
        ' label's Width.
        DateNowShow.Left = Time_Date_GKDJS_PutPanel.Width / 2 - DateNowShow.Width / 2
        GaoKaoDaoJiShi.Left = Time_Date_GKDJS_PutPanel.Width / 2 - GaoKaoDaoJiShi.Width / 2
        TimeNowShow.Left = Time_Date_GKDJS_PutPanel.Width / 2 - TimeNowShow.Width / 2
    End Sub

    ''' <summary>
    ''' Dismissal: at full opacity it enables BlueShake and keeps running, and otherwise it lowers
    ''' opacity by 0.1 per tick. Once BlueShake's fade pulls opacity below 1, this timer also
    ''' subtracts 0.1 on each tick, so the two fades add up. Whichever disposal check passes first
    ''' closes the form.
    ''' </summary>
    Private Sub mk_op_to_0_and_dispose_Tick(sender As Object, e As EventArgs) Handles mk_op_to_0_and_dispose.Tick
        If Opacity = 1 Then
            BlueShake.Enabled = True
        Else
            Opacity += -0.1
        End If
        If Opacity = 0 Then
            Me.Dispose()
        End If
    End Sub

    Private Sub dispose_key_Tick(sender As Object, e As EventArgs) Handles dispose_key.Tick
        ' DisposeKeyTicks only holds off the comparison for the first two ticks.
        DisposeKeyTicks += 1
        ' Only one slot is refreshed per tick, so every comparison below is between this tick's
        ' sample and the previous tick's sample.
        If SampleTurn = 1 Then
            SampleTurn = 0
            ' When the read fails, Resume Next skips the assignment and the slot keeps its
            ' previous text, so a missing file never counts as a change.
            On Error Resume Next
            UnlockReA = IO.File.ReadAllText(Application.StartupPath + "\liveport\UnlockRe.dll")
            CursorA = Cursor.Position

        Else
            SampleTurn = 1
            On Error Resume Next
            UnlockReB = IO.File.ReadAllText(Application.StartupPath + "\liveport\UnlockRe.dll")
            CursorB = Cursor.Position
        End If
        ' SampleTurn starts at 0, so tick 1 fills UnlockReB and CursorB and tick 2 fills UnlockReA
        ' and CursorA. Comparing before tick 3 would test a filled sample against Nothing or an
        ' empty point and dismiss at once.
        If DisposeKeyTicks < 3 Then
            Return
        End If
        Dim evnt$
        ' The check triggers when the cursor moved more than 10 pixels horizontally between the
        ' two latest samples in either direction. For example, 500 against 488 gives 12, which
        ' triggers. The X and Y checks are separate, so a diagonal move can launch the log process
        ' twice in one tick.
        If CursorA.X - CursorB.X > 10 Or CursorA.X - CursorB.X < -10 Then
            mk_op_to_0_and_dispose.Enabled = True
            evnt = "因为移动鼠标，所以解除锁屏"
            Process.Start(Application.StartupPath + "\eventlogsmgr.exe", Application.ProductName + evnt)
        End If
        If CursorA.Y - CursorB.Y > 10 Or CursorA.Y - CursorB.Y < -10 Then
            mk_op_to_0_and_dispose.Enabled = True
            evnt = "因为移动鼠标，所以解除锁屏"
            Process.Start(Application.StartupPath + "\eventlogsmgr.exe", Application.ProductName + evnt)
        End If
        ' Any difference in the file's text between the two latest reads starts dismissal and logs
        ' it with the drive-insertion reason text.
        If UnlockReA <> UnlockReB Then
            mk_op_to_0_and_dispose.Enabled = True
            evnt = "因为有驱动器插入，所以解除锁屏"
            Process.Start(Application.StartupPath + "\eventlogsmgr.exe", Application.ProductName + evnt)
        End If
    End Sub

    ''' <summary>
    ''' A key press starts the same dismissal fade as a click, but without launching the log
    ''' process.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        mk_op_to_0_and_dispose.Enabled = True
    End Sub
End Class
