Imports System.IO
Imports System.Threading

'Starts the built program as the README does (Mono, under the display the tests run in) from a folder of its own.
Public Class StartTests

    Private Function XDoTool(Arguments As String) As String
        Dim Tool As Process = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Output As String = Tool.StandardOutput.ReadToEnd().Trim()
        Tool.WaitForExit()
        Return Output
    End Function

    <Fact>
    Public Sub StartMakesTheDatabasesAndEndsWithTheOutdatedNotice()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each File As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(f) Not f.EndsWith(".db"))
            IO.File.Copy(File, Path.Combine(Folder, Path.GetFileName(File)))
        Next
        Dim Start As New ProcessStartInfo("mono", "GoogleMapDataExtractor.exe") With {.UseShellExecute = False, .WorkingDirectory = Folder}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Program As Process = Process.Start(Start)

        'The notice is the only window with the program's own title; the main form's title differs.
        Dim Notice As String = ""
        For i As Integer = 1 To 120
            Notice = XDoTool("search --limit 1 --name ^GoogleMapDataExtractor$")
            If Notice <> "" Then Exit For
            Thread.Sleep(500)
        Next
        Assert.NotEqual("", Notice)
        Assert.False(Program.HasExited)
        XDoTool("key --window " & Notice & " Return")

        Assert.True(Program.WaitForExit(30000))
        Assert.True({"Data.db", "DbInfo.db", "Package.db"}.All(Function(f) IO.File.Exists(Path.Combine(Folder, f))))
        Directory.Delete(Folder, True)
    End Sub
End Class
