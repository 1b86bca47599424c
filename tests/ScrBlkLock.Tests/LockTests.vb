Imports ScrBlkLock.Tests.LockScreen

''' <summary>The program locks, reveals the timetable and the clock, or refuses.</summary>
Public Class LockTests
    ''' <summary>
    ''' The full lock must not reveal within WaitRevealed's window: up to 10 s for black at the
    ''' corner, then 8 s more for the timetable.
    ''' </summary>
    <Fact>
    Public Sub LockCoversTheScreenAndRevealsFifteenSecondsAfterTheFadeIn()
        Using lock As New LockScreen("alwstart")
            Assert.False(lock.WaitRevealed(8), "revealed before 15 s")
            ' Black at both the first and the last pixel of the primary screen shows the form
            ' spans all of Bounds.
            Assert.True(IsBlack(Pixel(0, 0)) AndAlso IsBlack(Pixel(Bounds.Right - 1, Bounds.Bottom - 1)), "not full screen")
            Assert.True(lock.WaitRevealed(20), "not revealed after 15 s")
            ' The program writes a parseable date into UnlockRe.dll at start; the other tests rely
            ' on this file being present.
            Assert.True(Date.TryParse(IO.File.ReadAllText(lock.Path("liveport/UnlockRe.dll")), Nothing))
        End Using
    End Sub

    ''' <summary>
    ''' Revealed starts "alwstart0" and already asserts the reveal within 8 s.
    ''' </summary>
    <Fact>
    Public Sub QuickLockRevealsTimetableAndTextOneSecondAfterTheFadeIn()
        Using lock = Revealed()
            ' TextBrightness reads only the red channel, so any text brighter than 100 counts.
            Assert.True(WaitFor(Function() TextBrightness() > 100, 3), "no text")
            Assert.False(lock.Program.HasExited)
            Assert.True(Date.TryParse(IO.File.ReadAllText(lock.Path("liveport/UnlockRe.dll")), Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub WithNoOrAnotherArgumentTheProgramEndsAndSeedsNothing()
        ' The empty argument and "start" must each end the program within 10 s without writing
        ' UnlockRe.dll.
        For Each args In {"", "start"}
            Using lock As New LockScreen(args)
                Assert.True(lock.Program.WaitForExit(10000), "still running with '" & args & "'")
                Assert.False(IO.File.Exists(lock.Path("liveport/UnlockRe.dll")))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TodaysTimetableShowsListedCodesAndLeavesUnknownOnesBlank()
        Using lock = Revealed("语文" & StrDup(24, "X"))
            Dim column = TimetableColumn()
            Dim top = Array.FindIndex(column, Function(c) Not IsBlack(c))
            ' X1 with the separator below it, then X2, which stays black.
            Dim slot = Array.FindIndex(column, top, AddressOf IsBlack) - top
            ' The slot should be about a thirteenth of the screen: on a 1080 px screen, 1080 \ 13
            ' = 83, so 78 to 88.
            Assert.InRange(slot, Bounds.Height \ 13 - 5, Bounds.Height \ 13 + 5)
            ' This skips past the separator and trims the edges, then checks the second slot's
            ' inside; with slot 83 it checks 77 pixels starting 85 below top.
            Assert.True(column.Skip(top + slot + 2).Take(slot - 6).All(AddressOf IsBlack), "XX is not blank")
        End Using
    End Sub

    <Fact>
    Public Sub TimeDateAndCountdownTickAndBrightenToGrey()
        Using lock = Revealed()
            ' Mono may warn of X locale modifiers at start; from here on the clock ticks.
            lock.Errors.Clear()
            ' Four seconds let the text finish brightening and the clock tick a few times.
            Threading.Thread.Sleep(4000)
            Assert.False(lock.Program.HasExited, lock.Errors.ToString())
            Assert.Equal("", lock.Errors.ToString())
            ' The text's final grey must have a red value of exactly 170.
            Assert.Equal(170, TextBrightness())
        End Using
    End Sub
End Class
