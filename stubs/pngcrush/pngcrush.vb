' Stand-in for pngcrush.exe (the Windows build of pngcrush that the program starts by that name for
' every PNG slice): Debian's program is called pngcrush, so this pngcrush.exe beside the program
' hands its arguments on to it, passes its output through and returns its exit code. Under
' MONO_IOMAP the program's backslash paths are really slash paths, so they are handed on so
' (quoted as Mono splits a command line: like a POSIX shell).
Module Program
    Function Main(args As String()) As Integer
        Dim map = Environment.GetEnvironmentVariable("MONO_IOMAP") <> ""
        Dim quoted = args.Select(Function(a) """" & If(map, a.Replace("\", "/"), a).Replace("\", "\\").Replace("""", "\""") & """")
        Dim info As New ProcessStartInfo("pngcrush", String.Join(" ", quoted)) With {.UseShellExecute = False}
        Using p = Process.Start(info)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function
End Module
