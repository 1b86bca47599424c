Imports ScrBlkLock.Tests.LockScreen

''' <summary>A click, a mouse move, a drive or a key unlocks, and the log tool hears why.</summary>
Public Class UnlockTests
    ''' <summary>
    ''' Each unlock must end the program and leave exactly one log line.
    ''' </summary>
    Private Shared Sub AssertUnlockedFor(lock As LockScreen, reason As String)
        Assert.True(lock.Program.WaitForExit(5000), "still locked")
        ' Substring(20) drops the stub's "yyyy-MM-dd HH:mm:ss " prefix: 19 characters and a space.
        ' With no space after ScrBlkLock, the name and reason must arrive as one argument.
        Assert.Equal({"ScrBlkLock" & reason}, lock.LogLines().Select(Function(line) line.Substring(20)))
    End Sub

    ''' <summary>
    ''' Polls pixel (10, 10) every 50 ms for up to 5 s, latching true once the exact blue appears,
    ''' and stops as soon as the program exits.
    ''' </summary>
    Private Shared Function SawBlueUntilExit(lock As LockScreen) As Boolean
        Dim blue = False
        WaitFor(Function()
                    blue = blue OrElse Pixel(10, 10) = Color.FromArgb(0, 104, 180)
                    Return lock.Program.HasExited
                End Function, 5)
        ' WaitFor's result is ignored, so the exit is asserted here.
        Assert.True(lock.Program.HasExited, "still locked")
        Return blue
    End Function

    <Fact>
    Public Sub ClickUnlocksAndIsLogged()
        Using lock = Revealed()
            ' The pointer is still at (10, 10), where the constructor put it.
            Xdo("click 1")
            AssertUnlockedFor(lock, "因为点击屏幕，所以解除锁屏")
        End Using
    End Sub

    <Fact>
    Public Sub MouseMoveUnlocksAndIsLogged()
        Using lock = Revealed()
            ' A 90 px move from (10, 10) must unlock.
            Xdo("mousemove 100 10")
            AssertUnlockedFor(lock, "因为移动鼠标，所以解除锁屏")
        End Using
    End Sub

    <Fact>
    Public Sub DriveInsertionUnlocksAndIsLogged()
        Using lock = Revealed()
            ' Any content that replaces the seeded date counts as a drive insertion.
            IO.File.WriteAllText(lock.Path("liveport/UnlockRe.dll"), "drive")
            AssertUnlockedFor(lock, "因为有驱动器插入，所以解除锁屏")
        End Using
    End Sub

    <Fact>
    Public Sub KeyUnlocksWithoutLog()
        Using lock = Revealed()
            Xdo("key space")
            Assert.True(lock.Program.WaitForExit(5000), "still locked")
            ' LogLines waits 1.5 s, so a late write by the log tool would still show here.
            Assert.Empty(lock.LogLines())
        End Using
    End Sub

    <Fact>
    Public Sub SmallMoveAndMissingFileDoNotUnlock()
        Using lock = Revealed()
            ' A 10 px move on each axis must not unlock, and neither may deleting the file.
            Xdo("mousemove 20 20")
            Threading.Thread.Sleep(1000)
            IO.File.Delete(lock.Path("liveport/UnlockRe.dll"))
            Assert.False(lock.Program.WaitForExit(2000), "unlocked")
            Assert.Empty(lock.LogLines())
        End Using
    End Sub

    <Fact>
    Public Sub BlueScreenOnlyAfterTheReveal()
        Using lock = Revealed()
            Xdo("key space")
            Assert.True(SawBlueUntilExit(lock), "no blue screen after the reveal")
        End Using
        ' Two seconds after the black form appears, the reveal is still far off; the key must
        ' still unlock, but without the blue screen.
        Using lock As New LockScreen("alwstart")
            Assert.True(WaitFor(Function() IsBlack(Pixel(0, 0)), 10), "not shown")
            Threading.Thread.Sleep(2000)
            Xdo("key space")
            Assert.False(SawBlueUntilExit(lock), "blue screen before the reveal")
        End Using
    End Sub
End Class
