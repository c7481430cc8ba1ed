Namespace ElleDor
Public Class windowsStartupTests
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ''' <summary>
    ''' Runs App.exe as a user does, with HOME and the working directory in the test's empty folder,
    ''' and returns the lines that the cylerix.exe stand-in has logged there so far. The stand-in
    ''' shares App.exe's standard output, so reading that to its end waits for both.
    ''' </summary>
    Private Function RunApp() As String()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App.exe") & """")
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.WorkingDirectory = folder
        start.EnvironmentVariables("HOME") = folder
        Using app As Process = Process.Start(start)
            Assert.True(app.WaitForExit(30000))
            app.StandardOutput.ReadToEnd()
        End Using
        Dim log As String = IO.Path.Combine(folder, "cylerix.log")
        Return If(IO.File.Exists(log), IO.File.ReadAllLines(log), New String() {})
    End Function

    <Fact>
    Public Sub StartsTheHiddenUpdatesCheckOnceADay()
        IO.Directory.CreateDirectory(folder)
        Dim once As String() = {"cylerix.exe updatesHidden"}
        Assert.Equal(once, RunApp())
        Assert.Equal(once, RunApp())
        ' The day recorded by the first run becomes yesterday.
        Dim today As String = Date.Today.ToString("yyyy-MM-dd")
        For Each values As String In IO.Directory.GetFiles(folder, "values.xml", IO.SearchOption.AllDirectories)
            IO.File.WriteAllText(values, IO.File.ReadAllText(values).Replace(today, Date.Today.AddDays(-1).ToString("yyyy-MM-dd")))
        Next
        Assert.Equal(2, RunApp().Length)
        IO.Directory.Delete(folder, True)
    End Sub
End Class
End Namespace
