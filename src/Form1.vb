Imports System.IO
Imports System.Globalization

Public Class Form1

    Public Declare Function GetProcessAffinityMask Lib "kernel32" (ByVal hProcess As IntPtr, ByRef lpProcessAffinityMask As Long, ByRef lpSystemAffinityMask As Long) As Boolean

#Region "Settings"
    ' Each rule is {Type ("File" or "Dir"), Path, Priority, Affinity}.
    Public cfgProcessArray As New List(Of String())
    Public cfgHideProcess As New List(Of String)
    Public cfgExitProcess As New List(Of String)
    Public cfgShowConsole As Boolean
    Public cfgResetProcess As Boolean
    Public cfgBackUpFile As Boolean
#End Region

    ' Messages waiting for LogForm2, which shows and removes one per tick.
    Public errLog As New List(Of String)

    ' Under Mono the process is called mono, so the name is taken from the executable's path.
    Public exe_name As String = Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    Public inipath As String = AppDomain.CurrentDomain.BaseDirectory & exe_name & ".txt"

    Public lng_dirnotexists As String = "The file or folder does not exist."
    Private lng_pause As String = "Pause"
    Private lng_resume As String = "Resume"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            lng_dirnotexists = "파일이나 폴더가 존재하지 않습니다."
            lng_pause = "일시중지"
            lng_resume = "다시 시작"
            btnSetting.Text = "설정"
            btnLog.Text = "로그 보기"
        End If

        ReloadSettingFiles()
        SetRunning(True)

        If cfgShowConsole = True Then
            LogForm2.Show()
        End If

    End Sub

    ''' <summary>
    ''' Reads what frmSetting.configSave2 writes: the rules "Type//Path//Priority//Affinity" up to
    ''' the first blank line, then the "Name:value" lines.
    ''' </summary>
    Public Sub ReloadSettingFiles()

        cfgProcessArray.Clear()
        cfgHideProcess.Clear()
        cfgExitProcess.Clear()
        cfgShowConsole = False
        cfgResetProcess = False
        cfgBackUpFile = False

        If Not File.Exists(inipath) Then
            Exit Sub
        End If

        Dim inRules As Boolean = True

        For Each line As String In File.ReadAllLines(inipath)
            Dim value As String = line.Substring(line.IndexOf(":") + 1)

            If inRules Then
                If line = "" Then
                    inRules = False
                Else
                    cfgProcessArray.Add(Split(line, "//"))
                End If
            ElseIf line.StartsWith("HideProcess:") Then
                cfgHideProcess.Add(value)
            ElseIf line.StartsWith("ExitProcess:") Then
                cfgExitProcess.Add(value)
            ElseIf line.StartsWith("ShowConsole:") Then
                cfgShowConsole = (value = "True")
            ElseIf line.StartsWith("ResetProcess:") Then
                cfgResetProcess = (value = "True")
            ElseIf line.StartsWith("BackupFile:") Then
                cfgBackUpFile = (value = "True")
            End If
        Next

    End Sub

    Private Sub SetRunning(ByVal running As Boolean)

        Timer1.Enabled = running

        If running Then
            Me.Icon = My.Resources.taskmanager
            btnPause.Text = lng_pause
        Else
            Me.Icon = My.Resources.taskmanageroff
            btnPause.Text = lng_resume

            If cfgResetProcess = True Then
                ApplyRules(True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives each process that a rule matches the rule's priority and affinity, or, with reset,
    ''' Normal priority and the system affinity mask.
    ''' </summary>
    Private Sub ApplyRules(ByVal reset As Boolean)

        Dim lpProcessAffinityMask As Long
        Dim lpSystemAffinityMask As Long

        If reset Then
            GetProcessAffinityMask(Process.GetCurrentProcess.Handle, lpProcessAffinityMask, lpSystemAffinityMask)
        End If

        For Each p As Process In Process.GetProcesses()
            Dim exePath As String

            Try
                exePath = p.MainModule.FileName
            Catch ex As Exception
                Continue For
            End Try

            For Each items As String() In cfgProcessArray
                ' A "File" rule takes the same path, a "Dir" rule any path inside its folder.
                If (items(0) = "File" AndAlso String.Equals(exePath, items(1), StringComparison.OrdinalIgnoreCase)) OrElse
                   (items(0) = "Dir" AndAlso exePath.StartsWith(items(1).TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase)) Then

                    Try
                        If reset Then
                            p.PriorityClass = ProcessPriorityClass.Normal
                            p.ProcessorAffinity = New IntPtr(lpSystemAffinityMask)
                        Else
                            p.PriorityClass = [Enum].Parse(GetType(ProcessPriorityClass), items(2))
                            p.ProcessorAffinity = New IntPtr(CLng(items(3)))
                        End If
                    Catch ex As Exception
                        Dim msg As String = exePath & ": " & ex.Message
                        If Not errLog.Contains(msg) Then
                            errLog.Add(msg)
                        End If
                    End Try

                    Exit For
                End If
            Next
        Next

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ApplyRules(False)
    End Sub

    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click
        SetRunning(Not Timer1.Enabled)
    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        frmSetting.ShowDialog()
        ' A closed dialog is only hidden, and its Load would add the rows and CPUs again.
        frmSetting.Dispose()
    End Sub

    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        LogForm2.Show()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The exit list holds file names such as "notepad.exe"; processes go by the name without
        ' the extension.
        For Each name As String In cfgExitProcess
            For Each p As Process In Process.GetProcessesByName(Path.GetFileNameWithoutExtension(name))
                Try
                    p.Kill()
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            Next
        Next

    End Sub
End Class
