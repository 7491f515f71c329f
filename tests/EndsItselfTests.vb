Imports System.IO
Imports Xunit

' The program ends itself with Process.Kill, so it runs here as a child process.
Public Class EndsItselfTests
    ''' <summary>
    ''' Starts the built exe under mono in `folder` with XDG_CONFIG_HOME set to `config`, fails the
    ''' test unless it exits within 30 s, and returns the exit code with the elapsed wall time in
    ''' `seconds`.
    ''' </summary>
    Private Shared Function RunProgram(folder As String, config As String, ByRef seconds As Double) As Integer
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "adbportoccupy.exe") & """")
        start.UseShellExecute = False
        start.WorkingDirectory = folder
        ' This variable is set only in the child's environment, so the test process keeps its own
        ' value.
        start.EnvironmentVariables("XDG_CONFIG_HOME") = config
        Dim watch = Stopwatch.StartNew()
        Using program = Process.Start(start)
            Assert.True(program.WaitForExit(30000))
            seconds = watch.Elapsed.TotalSeconds
            Return program.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' The cases are no ini at all and an ini naming pid Int32.MaxValue; each must end with 137 in
    ''' under 3 s.
    ''' </summary>
    <Theory>
    <InlineData(Nothing)>
    <InlineData("zy2147483647")>
    Public Sub NothingToReportEndsAtOnce(ini As String)
        Dim seconds As Double
        Assert.Equal(137, RunProgram(NewFolder(), ConfigWith(ini), seconds))
        Assert.True(seconds < 3, seconds & " s")
    End Sub

    <Fact>
    Public Sub HolderInTheOwnFolderLeavesThePlaceholderForTimer1()
        Dim folder = NewFolder()
        Dim holder = StartHolder(folder)
        Try
            Dim seconds As Double
            ' The ini names the live holder, which sits in the same working folder as the program,
            ' and this run must take 3 s or longer.
            Assert.Equal(137, RunProgram(folder, ConfigWith("zy" & holder.Id), seconds))
            Assert.True(seconds >= 3, seconds & " s")
        Finally
            ' The sleep copy is killed even when an assert fails; otherwise it would keep running
            ' for its 60 s.
            holder.Kill()
        End Try
    End Sub
End Class
