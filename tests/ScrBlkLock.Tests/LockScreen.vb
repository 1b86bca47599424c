<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the built ScrBlkLock.exe under Mono on the X display, as its users do, in a fresh copy of
''' its folder, and reads the screen.
''' </summary>
Public Class LockScreen
    Implements IDisposable

    Public Shared ReadOnly Bounds As Rectangle = Screen.PrimaryScreen.Bounds
    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Public ReadOnly Program As Process
    Public ReadOnly Errors As New Text.StringBuilder()

    ''' <summary>Starts the program; a timetable given replaces today's file.</summary>
    Public Sub New(args As String, Optional timetable As String = Nothing)
        CopyFolder(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "app"), Folder)
        If timetable IsNot Nothing Then
            IO.File.WriteAllText(Path("lib/user/lsnsd_" & "gabcdef"(Now.DayOfWeek) & ".dll"), timetable)
        End If
        Xdo("mousemove 10 10")
        Dim info As New ProcessStartInfo("mono", "ScrBlkLock.exe " & args) With {
            .WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardError = True}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Program = Process.Start(info)
        AddHandler Program.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Errors.AppendLine(e.Data)
        Program.BeginErrorReadLine()
    End Sub

    Private Shared Sub CopyFolder(from As String, target As String)
        IO.Directory.CreateDirectory(target)
        For Each file In IO.Directory.GetFiles(from)
            IO.File.Copy(file, IO.Path.Combine(target, IO.Path.GetFileName(file)))
        Next
        For Each child In IO.Directory.GetDirectories(from)
            CopyFolder(child, IO.Path.Combine(target, IO.Path.GetFileName(child)))
        Next
    End Sub

    Public Shared Sub Xdo(args As String)
        Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Shared Function Shot(area As Rectangle) As Bitmap
        Dim picture As New Bitmap(area.Width, area.Height)
        Using g = Graphics.FromImage(picture)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        Return picture
    End Function

    Public Shared Function Pixel(x%, y%) As Color
        Using picture = Shot(New Rectangle(x, y, 1, 1))
            Return picture.GetPixel(0, 0)
        End Using
    End Function

    ''' <summary>The screen's column 10 px from the right edge, where the timetable stands.</summary>
    Public Shared Function TimetableColumn() As Color()
        Using picture = Shot(New Rectangle(Bounds.Right - 10, 0, 1, Bounds.Height))
            Return Enumerable.Range(0, Bounds.Height).Select(Function(y) picture.GetPixel(0, y)).ToArray()
        End Using
    End Function

    Public Shared Function IsBlack(c As Color) As Boolean
        Return c.R = 0 AndAlso c.G = 0 AndAlso c.B = 0
    End Function

    ''' <summary>The brightest grey in the band where the time, date and countdown rest.</summary>
    Public Shared Function TextBrightness() As Integer
        Using picture = Shot(New Rectangle(Bounds.Width \ 4, Bounds.Height \ 5, Bounds.Width \ 2, Bounds.Height * 3 \ 10))
            Return Enumerable.Range(0, picture.Width * picture.Height).Max(Function(i) CInt(picture.GetPixel(i Mod picture.Width, i \ picture.Width).R))
        End Using
    End Function

    Public Shared Function WaitFor(condition As Func(Of Boolean), seconds As Double) As Boolean
        Dim limit = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > limit Then Return False
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

    ''' <summary>Waits until the black form covers the screen, then until the timetable shows.</summary>
    Public Function WaitRevealed(seconds As Double) As Boolean
        Return WaitFor(Function() IsBlack(Pixel(0, 0)), 10) AndAlso
            WaitFor(Function() Not TimetableColumn().All(AddressOf IsBlack), seconds)
    End Function

    ''' <summary>Starts a quick lock and waits for its reveal.</summary>
    Public Shared Function Revealed(Optional timetable As String = Nothing) As LockScreen
        Dim lock As New LockScreen("alwstart0", timetable)
        Assert.True(lock.WaitRevealed(8), "not revealed within 8 s")
        Return lock
    End Function

    Public Function Path(name As String) As String
        Return IO.Path.Combine(Folder, name)
    End Function

    ''' <summary>The lines of the log tool, once the program has ended and the tool has written.</summary>
    Public Function LogLines() As String()
        Threading.Thread.Sleep(1500)
        Return If(IO.File.Exists(Path("eventlogsmgr.log")), IO.File.ReadAllLines(Path("eventlogsmgr.log")), {})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Program.HasExited Then Program.Kill()
        Program.WaitForExit()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
