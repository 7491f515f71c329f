Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class FormTests
    <Fact>
    Public Sub ReportShowsTheHoldersPidNameAndPath()
        Dim holder = StartHolder(NewFolder())
        ' ShowReport writes an ini naming this holder and pumps events until TextBox1 no longer
        ' shows the placeholder, for at most 2 s.
        Dim form = ShowReport(holder)
        Try
            Dim text = form.Controls("TextBox1").Text
            Assert.Contains("PID为：" & holder.Id, text)
            Assert.Contains("名称为：" & holder.ProcessName & ".exe", text)
            Assert.Contains("所在路径：" & holder.MainModule.FileName, text)
            Dim area = SystemInformation.WorkingArea
            ' The form is expected in the bottom-right corner of the working area.
            Assert.Equal(New Point(area.Width - form.Width, area.Height - form.Height), form.Location)
        Finally
            form.Close()
            holder.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub EndTheHolderEndsItAndCloses()
        Dim holder = StartHolder(NewFolder())
        Dim form = ShowReport(holder)
        Try
            ' PerformClick runs the click handler before returning, so the disposal check can
            ' follow at once; the holder then gets up to 10 s to exit.
            CType(form.Controls("Button1"), Button).PerformClick()
            Assert.True(form.IsDisposed)
            Assert.True(holder.WaitForExit(10000))
        Finally
            form.Close()
            ' Kill throws on a process that has already exited, so it is called only when the
            ' holder is still running.
            If Not holder.HasExited Then holder.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub RelayWalkGivesTheExeFilesOfTheFolderTree()
        Dim folder = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' Only the two .exe files should come back, which shows the walk skips other extensions
        ' and reaches into sub.
        For Each name In {"a.exe", "readme.txt", "sub/b.exe", "sub/lib.dll", "sub/noextension"}
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Using form As New adbportoccupy.Form1()
            Dim files = form.Readlist(folder, "*.exe")
            ' The files are sorted so the comparison holds whatever order the walk returns them
            ' in.
            Array.Sort(files)
            Assert.Equal({Path.Combine(folder, "a.exe"), Path.Combine(folder, "sub", "b.exe")}, files)
        End Using
    End Sub
End Class
