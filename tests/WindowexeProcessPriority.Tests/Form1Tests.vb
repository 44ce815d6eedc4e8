Imports System.IO

''' <summary>
''' Each test points Form1 at a settings file of its own through UseSettings and drives the
''' program's default Form1 instance, which FormTest's Dispose drops afterwards.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub ReloadSettingFiles_ReadsWhatConfigSave2Writes_AndAMissingFileAsEmpty()
        Dim form1 = Forms.Form1
        UseSettings("File//C:\Games\a.exe//High//5", "Dir//C:\Tools//Idle//3", "",
                    "HideProcess:svchost", "ExitProcess:a.exe", "ShowConsole:False", "ResetProcess:True", "BackupFile:True")
        form1.ReloadSettingFiles()

        Assert.Equal({"File", "C:\Games\a.exe", "High", "5"}, form1.cfgProcessArray(0))
        Assert.Equal({"Dir", "C:\Tools", "Idle", "3"}, form1.cfgProcessArray(1))
        Assert.Equal({"svchost"}, form1.cfgHideProcess)
        Assert.Equal({"a.exe"}, form1.cfgExitProcess)
        Assert.False(form1.cfgShowConsole)
        Assert.True(form1.cfgResetProcess)
        Assert.True(form1.cfgBackUpFile)

        ' The second load reads a path that does not exist, so these checks show that the first
        ' load's values are cleared before the existence check, not kept.
        form1.inipath = Path.Combine(Dir, "none.txt")
        form1.ReloadSettingFiles()
        Assert.Empty(form1.cfgProcessArray)
        Assert.Empty(form1.cfgExitProcess)
        Assert.False(form1.cfgResetProcess)
    End Sub

    <Fact>
    Public Sub Start_AppliesFileAndDirRules_AndQueuesWhatFails()
        Dim sleep = Nap()
        Dim inDir = Nap("bin/napper")
        Dim besideDir = Nap("binx/napper")
        ' The binx copy's path begins with the Dir rule's bin folder, but the rule adds a
        ' separator, so only its own File rule matches it. That rule's priority "Fastest" is no
        ' ProcessPriorityClass name, so Enum.Parse throws and exactly one message is queued.
        UseSettings("File///usr/bin/sleep//Idle//1", "Dir//" & Dir & "/bin//BelowNormal//1",
                    "File//" & besideDir.StartInfo.FileName & "//Fastest//1", "", "ShowConsole:False")

        Forms.Form1.Show()
        ' The timer applies the rules, so messages are pumped until both the priority change and
        ' the queued error appear, for at most ten seconds.
        Pump(Function() Priority(sleep) = ProcessPriorityClass.Idle AndAlso Forms.Form1.errLog.Count > 0)

        Assert.Equal(ProcessPriorityClass.Idle, Priority(sleep))
        Assert.Equal(ProcessPriorityClass.BelowNormal, Priority(inDir))
        ' A folder that only begins with the Dir rule's name is not inside it.
        Assert.Equal(ProcessPriorityClass.Normal, Priority(besideDir))
        Assert.StartsWith(besideDir.StartInfo.FileName & ": ", Assert.Single(Forms.Form1.errLog))
        Assert.False(Application.OpenForms.OfType(Of LogForm2).Any())
    End Sub

    <Fact>
    Public Sub Pause_PutsProcessesBackOnlyWithResetProcess()
        Dim sleep = Nap()
        UseSettings("File///usr/bin/sleep//Idle//1", "", "ResetProcess:False")
        Dim form1 = Forms.Form1
        form1.Show()
        Pump(Function() Priority(sleep) = ProcessPriorityClass.Idle)

        form1.btnPause.PerformClick()
        Assert.False(form1.Timer1.Enabled)
        Assert.Equal("Resume", form1.btnPause.Text)
        Assert.Equal(ProcessPriorityClass.Idle, Priority(sleep))

        ' SetRunning reads cfgResetProcess at the moment of pausing, so setting the field is
        ' enough: this click resumes, and the next one pauses again with reset, which puts sleep
        ' back to Normal.
        form1.cfgResetProcess = True
        form1.btnPause.PerformClick()
        Assert.True(form1.Timer1.Enabled)
        form1.btnPause.PerformClick()
        Assert.Equal(ProcessPriorityClass.Normal, Priority(sleep))
    End Sub

    <Fact>
    Public Sub Close_EndsTheProcessesOfTheExitList()
        Dim listed = Nap("napper")
        Dim other = Nap()
        ' The name has no extension, so it is searched as it stands; the plain sleep process has
        ' another name and must outlive the close.
        UseSettings("", "ExitProcess:napper")
        Forms.Form1.Show()

        Forms.Form1.Close()
        Pump(Function() listed.HasExited)

        Assert.True(listed.HasExited)
        Assert.False(other.HasExited)
    End Sub

    <Fact>
    Public Sub ShowConsole_OpensTheLogWindowAtStart()
        UseSettings("", "ShowConsole:True")
        Forms.Form1.Show()
        Assert.True(Forms.LogForm2.Visible)
    End Sub
End Class
