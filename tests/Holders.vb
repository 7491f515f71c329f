Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' The in-process tests share the process's XDG_CONFIG_HOME and PATH.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A holder is a copy of /bin/sleep under a name of its own, in a folder of its own: the program
' ends processes by image name.
Public Module Holders
    Public Const Placeholder As String = "正在查询占用adb端口的应用……"

    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "adbportoccupy-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Function StartHolder(folder As String) As Process
        Dim program = Path.Combine(folder, "hold" & Guid.NewGuid().ToString("N").Substring(0, 8))
        File.Copy("/bin/sleep", program)
        Return Process.Start(program, "60")
    End Function

    ' A config folder whose aztpconfig\adbport-occupy.ini holds `text`, or no ini for Nothing.
    Public Function ConfigWith(text As String) As String
        Dim config = NewFolder()
        If text IsNot Nothing Then
            Directory.CreateDirectory(Path.Combine(config, "aztpconfig"))
            File.WriteAllText(Path.Combine(config, "aztpconfig", "adbport-occupy.ini"), text)
        End If
        Return config
    End Function

    ' Shows Form1 as the program does and runs its events until the report stands in TextBox1.
    Public Function ShowReport(holder As Process) As Form
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigWith("zy" & holder.Id))
        Dim form As New adbportoccupy.Form1()
        form.Show()
        Dim deadline = DateTime.Now.AddSeconds(2)
        While form.Controls("TextBox1").Text = Placeholder AndAlso DateTime.Now < deadline
            Application.DoEvents()
        End While
        Return form
    End Function
End Module
