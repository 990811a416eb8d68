' Stand-in for the OCR library (its Document class; not in the project): recognises the text of a
' picture file by running Debian's tesseract program (package tesseract-ocr) and keeps its output.
Namespace OCR
    Public Class Document
        Implements IDisposable
        Private ReadOnly path, language As String
        Public ReadOnly Property Text As String = ""

        ' language is the library's language number; 9, the only one the program passes, is English
        ' ("eng"). The caller stamps a Chinese marker line under the text and strips it from the result,
        ' so Chinese ("chi_sim") is read as well when Debian's tesseract-ocr-chi-sim is installed.
        Public Sub New(path As String, language As Integer)
            ' The program's backslash paths, handed to another program, take this system's separator.
            Me.path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim tessdata = "/usr/share/tesseract-ocr"
            Dim chinese = IO.Directory.Exists(tessdata) AndAlso IO.Directory.GetFiles(tessdata, "chi_sim.traineddata", IO.SearchOption.AllDirectories).Any()
            Me.language = If(chinese, "chi_sim+eng", "eng")
        End Sub

        Public Sub OCR()
            Dim info As New ProcessStartInfo("tesseract", """" & path & """ stdout -l " & language) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
            Using p = Process.Start(info)
                Dim errors = p.StandardError.ReadToEndAsync()
                _Text = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException("tesseract failed: " & errors.Result)
            End Using
        End Sub

        ' Drops tesseract's page break and blank lines; lines end in the system's line break.
        Public Sub Optimize()
            Dim lines = _Text.Replace(vbFormFeed, "").Split({vbCrLf, vbLf}, StringSplitOptions.None)
            _Text = String.Join(Environment.NewLine, lines.Select(Function(l) l.TrimEnd()).Where(Function(l) l <> ""))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
