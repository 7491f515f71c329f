Imports DSAPI
Imports System.IO

Public Class Form1
    Private Function Boo_FileExist(ByVal Str_File As String) As Boolean
        Boo_FileExist = File.Exists(Str_File)
    End Function

    Dim HolderImageName As String
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = "正在查询占用adb端口的应用……"

    End Sub


    Private Sub zy(zyid As String)
        '-------------------占用adb端口的pid-------------------------------
        Try

            ' The marker "my" in the file means there is nothing to show, so the process ends at
            ' once.
            If zyid.Contains("my") Then
                Process.GetCurrentProcess.Kill()
            End If

            If zyid <> "" Then
                Dim Myprocess As Process
                Dim ProcessName As String
                Dim ProcessPath As String
                Dim Message As String

                '带扩展名后的进程名称
                Myprocess = System.Diagnostics.Process.GetProcessById(CInt(zyid))
                ProcessName = Myprocess.ProcessName & ".exe"
                ProcessPath = Myprocess.MainModule.FileName
                ' The three labels here are parsed back out of TextBox1 by all three buttons, so
                ' their wording must stay identical.
                Message = "占用ADB端口进程PID为：" & zyid & vbCrLf & "占用ADB端口进程名称为：" & ProcessName & vbCrLf & "占用ADB端口进程所在路径：" & ProcessPath & vbCrLf
                ' If the holder runs from this tool's own folder, the text box is left untouched.
                ' Timer1 then ends the process three seconds later.
                If ProcessPath.Contains(Environment.CurrentDirectory) Then

                    Exit Sub
                End If
                If Not ProcessPath.Contains(Environment.CurrentDirectory) Then

                    Me.Invoke(Sub() TextBox1.Text = Message)

                End If
                If Not ProcessPath.Contains(Environment.CurrentDirectory) Then

                    Me.Invoke(Sub() HolderImageName = ProcessName)

                End If
                Exit Sub
            End If

            Process.GetCurrentProcess.Kill()
        Catch
            ' Any failure ends the process, including a non-numeric PID, a process that has
            ' already exited, or a MainModule read that is refused.
            Process.GetCurrentProcess.Kill()

        End Try

    End Sub



    Dim alst As ArrayList
    Public Sub GetFile(ByVal dir As String, ByVal extension As String)
        Try
            Dim files() As String = Directory.GetFiles(dir)
            For Each file In files
                Dim ext As String = file.Substring(file.LastIndexOf(".") + 1)
                ' This is a substring test against the pattern. For "tool.exe" the tail "exe" is
                ' found in "*.exe" at index 2.
                If extension.IndexOf(ext) > -1 Then
                    Dim fl As New FileInfo(file)
                    alst.Add(fl.FullName)
                End If

            Next
        Catch ex As Exception

        End Try

    End Sub
    Public Sub GetDirs(ByVal path As String, ByVal extension As String)
        '获取指定文件及子目录的文件
        GetFile(path, extension)
        Try
            Dim i As String
            Dim dir() As String = Directory.GetDirectories(path)
            For Each i In dir
                GetDirs(i, extension)
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Function Readlist(path As String, extension As String) As String()
        alst = New ArrayList
        GetDirs(path, extension)
        Return alst.ToArray(GetType(String))
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button2.Enabled = False

        '-------------------------关闭占用进程-------------------------------
        Try
            Dim cpath As String = DSAPI.字串提取.提取中间文本(TextBox1.Text, "占用ADB端口进程所在路径：", vbCrLf, "", False)
            Dim opath As String = Replace(cpath, vbCrLf, "")
            ' This is the holder's folder; for example, "C:\A\b.exe" gives "C:\A".
            Dim bpath As String = Replace(cpath.Substring(0, cpath.LastIndexOf("\")), vbCrLf, "")

            Dim files() As String
            files = Readlist(bpath, "*.exe")
            If files.Count > 0 Then
                For i = 0 To files.Count - 1
                    Dim yxname As String
                    yxname = Replace(Replace(files(i).Substring(files(i).LastIndexOf("\")), "\", ""), vbCrLf, "")
                    ' Every exe image under that folder tree is ended, together with its child
                    ' processes.
                    Call Shell("cmd /c %SystemRoot%\system32\taskkill /f /t /im """ & yxname & """", 0, True)
                Next
                ' The pause gives the killed processes time to release the file before it is
                ' overwritten.
                Threading.Thread.Sleep(500)
                '复制工具到原目录
                If opath.Contains("360MobileLink.exe") = False Then
                    Dim fileTo As String = Environment.CurrentDirectory + "\Resources\adb.exe"
                    If File.Exists(fileTo) Then
                        File.Copy(fileTo, opath, True)
                    End If
                End If
            End If

            Call Shell("cmd /c %SystemRoot%\system32\taskkill /f /t /im adb.exe&%SystemRoot%\system32\taskkill /f /t /im 360MobileMgr.exe&%SystemRoot%\system32\taskkill /f /t /im ComputerZ_CN.exe&%SystemRoot%\system32\taskkill /f /t /im """ & HolderImageName & """", 0)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Button2.Enabled = True
        Me.Close()


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim idtext As String = DSAPI.字串提取.提取中间文本(Me.TextBox1.Text, "占用ADB端口进程PID为：", vbCrLf, "", False)
            Dim idnum As Integer
            If Integer.TryParse(idtext, idnum) Then
                ' The ping takes about four seconds before the kill. Shell does not wait for it,
                ' so the form closes first.
                Call Shell("cmd /c ping -n 5 127.1>nul&%SystemRoot%\system32\taskkill /f /t /pid " & idnum, 0)
            End If

            Call Shell("cmd /c %SystemRoot%\system32\taskkill /f /t /im adb.exe&%SystemRoot%\system32\taskkill /f /t /im 360MobileMgr.exe&%SystemRoot%\system32\taskkill /f /t /im ComputerZ_CN.exe&%SystemRoot%\system32\taskkill /f /t /im """ & HolderImageName & """", 0)

        Catch

        End Try
        '关完退出

        Me.Close()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        If DSAPI.字串提取.提取中间文本(Me.TextBox1.Text, "所在路径：", vbCrLf, "", False).LastIndexOf("\") > 0 Then
            Process.Start(DSAPI.字串提取.提取中间文本(Me.TextBox1.Text, "所在路径：", vbCrLf, "", False).Substring(0, DSAPI.字串提取.提取中间文本(Me.TextBox1.Text, "所在路径：", vbCrLf, "", False).LastIndexOf("\")))
            Me.Location = New Point(SystemInformation.WorkingArea.Width - Me.Width, SystemInformation.WorkingArea.Height - Me.Height)
        End If

        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer1 fires every 3000 ms. If the placeholder is still shown by then, no holder was
        ' reported and the process ends.
        If Me.TextBox1.Text = "正在查询占用adb端口的应用……" Then
            Process.GetCurrentProcess.Kill()
        End If
    End Sub


    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim iniText As String = ""
        If Boo_FileExist(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\aztpconfig\adbport-occupy.ini") Then
            Dim filestream = New FileStream(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\aztpconfig\adbport-occupy.ini", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim br = New StreamReader(filestream, System.Text.Encoding.Default)
            iniText = br.ReadToEnd()

            filestream.Close()
        End If
        ' The settings file content, with every "zy" removed, is taken as the PID of the port
        ' holder. A missing or empty file gives "", which ends this process.
        zy(Replace(iniText, "zy", ""))
        Me.Location = New Point(SystemInformation.WorkingArea.Width - Me.Width, SystemInformation.WorkingArea.Height - Me.Height)
        Timer1.Enabled = True


    End Sub
End Class
