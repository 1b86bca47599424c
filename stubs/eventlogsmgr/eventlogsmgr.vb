' Stand-in for eventlogsmgr.exe, the log tool of the wider suite, which is not part of this project.
' ScrBlkLock starts it with one argument string, its product name and the unlock reason. Each call
' appends one line, the time and that string, to eventlogsmgr.log in the lock screen's folder.
Module eventlogsmgr
    Sub Main(args As String())
        ' Under Mono the caller's backslash path makes the base directory the parent folder, so the
        ' folder is taken from the path this program was loaded from.
        Dim folder = IO.Path.GetDirectoryName(GetType(eventlogsmgr).Assembly.Location.Replace("\"c, "/"c))
        ' One tick can start two copies at once; the lock file lets one append at a time.
        Do
            Try
                Using New IO.FileStream(IO.Path.Combine(folder, "eventlogsmgr.lock"), IO.FileMode.CreateNew, IO.FileAccess.Write, IO.FileShare.None, 1, IO.FileOptions.DeleteOnClose)
                    IO.File.AppendAllText(IO.Path.Combine(folder, "eventlogsmgr.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & String.Join(" ", args) & Environment.NewLine)
                End Using
                Exit Do
            Catch ex As IO.IOException
                Threading.Thread.Sleep(20)
            End Try
        Loop
    End Sub
End Module
