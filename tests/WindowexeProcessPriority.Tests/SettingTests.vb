Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' Each test opens the program's default settings window over a settings file of its own and reads
''' back its grid, lists and combo boxes.
''' </summary>
Public Class SettingTests
    Inherits FormTest

    Private Function OpenSettings(ParamArray lines As String()) As frmSetting
        UseSettings(lines)
        ' Form1 is loaded first, as these tests expect the window to show the rules that Form1
        ' holds.
        Forms.Form1.ReloadSettingFiles()
        Forms.frmSetting.Show()
        Return Forms.frmSetting
    End Function

    Private Shared Function Rows(ByVal form As frmSetting) As String()
        ' Joins a row's cells with "//" so it reads like a rules line: the cells File,
        ' /usr/bin/sleep, Idle and 1 give "File///usr/bin/sleep//Idle//1", the third slash being
        ' the path's own.
        Return form.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("//", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
    End Function

    <Fact>
    Public Sub Load_ShowsTheSavedRulesAndOneEntryACpu()
        Dim form = OpenSettings("File///usr/bin/sleep//Idle//1", "", "ResetProcess:True")

        Assert.Equal({"File///usr/bin/sleep//Idle//1"}, Rows(form))
        Assert.Equal(Environment.ProcessorCount, form.lstAffinity.Items.Count)
        Assert.Equal("CPU 1 - 2", form.lstAffinity.Items(1))
        ' The expected mask has one bit for each CPU: with 4 CPUs it is 2^4 - 1 = 15.
        Assert.Equal(CStr(2 ^ Environment.ProcessorCount - 1), form.cmbAffinity.Text)
        Assert.Equal("RealTime", form.cmbPriority.Text)
        Assert.True(form.chkResetProcess.Checked)
    End Sub

    <Fact>
    Public Sub AddRule_StoresBareNames_AndRefusesAPathThatDoesNotExist()
        ' The culture is set on the thread before the window loads, and FormTest's Dispose puts it
        ' back.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("ko-KR")
        Dim form = OpenSettings("")
        Assert.Equal("우선 순위 설정", form.TabControl1.TabPages(0).Text)

        form.txtPath.Text = "/usr/bin/sleep"
        form.cmbPriority.SelectedItem = "Idle (낮음)"
        form.lstAffinity.SetSelected(0, True)
        ' CPUs 0 and 1 give the mask 1 + 2 = 3, and the priority chosen by its Korean label is
        ' expected to be stored as the bare name Idle.
        form.lstAffinity.SetSelected(1, True)
        form.btnAddProcess.PerformClick()
        ' Priority and CPUs stay selected, so the Dir rule gets the same Idle//3.
        form.cmbType.Text = "Dir"
        form.txtPath.Text = Dir
        form.btnAddProcess.PerformClick()
        Assert.Equal({"File///usr/bin/sleep//Idle//3", "Dir//" & Dir & "//Idle//3"}, Rows(form))

        ' The message box is closed as soon as it shows, and its text kept.
        Dim shown As String = Nothing
        ' OnceOpen's timer fires inside the modal loop that the click below opens; the box's form
        ' type and its msgbox_text field are found by reflection.
        OnceOpen(Function(f) f.GetType().Name = "MessageBoxForm",
                 Sub(box)
                     shown = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
                     box.Close()
                 End Sub)
        form.txtPath.Text = Path.Combine(Dir, "missing")
        form.btnAddProcess.PerformClick()

        Assert.Equal(Forms.Form1.lng_dirnotexists, shown)
        ' The refused path leaves only the two rows already added.
        Assert.Equal(2, form.dgv.Rows.Count)
    End Sub

    <Fact>
    Public Sub DoubleClick_RemovesTheSelectedRule()
        Dim form = OpenSettings("File///usr/bin/sleep//Idle//1", "Dir///opt//High//1", "")

        form.dgv.Rows(0).Selected = True
        ' FormTest raises the double-click through the protected OnMouseDoubleClick by reflection.
        DoubleClick(form.dgv)

        Assert.Equal({"Dir///opt//High//1"}, Rows(form))
    End Sub

    <Fact>
    Public Sub AffinityCalculator_AddsTheSelectedCpus_AndClearSelectionFallsBackToTheSystemMask()
        Dim form = OpenSettings("")
        Dim systemMask As String = form.cmbAffinity.Text

        form.lstAffinity.SetSelected(0, True)
        form.lstAffinity.SetSelected(1, True)
        ' Only the leading number is compared, as anything after the first space is left out.
        Assert.Equal("3", form.cmbAffinity.Text.Split(" "c)(0))

        ' Clearing the selection should return the text to the mask read at load and leave a
        ' single entry in the combo box.
        form.Button3.PerformClick()
        Assert.Empty(form.lstAffinity.SelectedItems)
        Assert.Equal(systemMask, form.cmbAffinity.Text)
        Assert.Equal(1, form.cmbAffinity.Items.Count)
    End Sub

    <Fact>
    Public Sub ExitList_OffersTheFileRulesNames_AndDoubleClickRemovesOne()
        Dim form = OpenSettings("File///usr/bin/sleep//Idle//1", "Dir///opt//High//1", "", "ExitProcess:sleep", "ExitProcess:notepad.exe")

        form.TabControl1.SelectedIndex = 1
        ' Only File rules give names for the exit list: /usr/bin/sleep yields sleep, and the Dir
        ' rule /opt yields none.
        Assert.Equal({"sleep"}, form.ComboBox1.Items.Cast(Of String))

        form.lstExitProcess.SelectedIndex = 0
        DoubleClick(form.lstExitProcess)
        Assert.Equal({"notepad.exe"}, form.lstExitProcess.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SaveAndClose_WritesTheFileAndTheBackupWhenChecked_AndForm1ReloadsIt()
        Dim file = UseSettings("File///usr/bin/sleep//Idle//1", "", "HideProcess:bash", "ExitProcess:sleep", "ShowConsole:False", "ResetProcess:True", "BackupFile:False")
        ' The backup sits beside the executable; deleting it first keeps a file from an earlier
        ' run from passing the first check.
        Dim backup As String = AppDomain.CurrentDomain.BaseDirectory & Forms.Form1.exe_name & "_backup.txt"
        IO.File.Delete(backup)
        Forms.Form1.Show()

        ' Each time through Form1's button, as a user opens the window.
        Dim rowsSeen As New List(Of Integer)
        ' The first round adds a Dir row and saves without a backup, the second saves with one;
        ' seeing 2 rows the second time shows the window was rebuilt from the saved file.
        For Each check As Boolean In {False, True}
            OnceOpen(Function(f) TypeOf f Is frmSetting,
                     Sub(form As frmSetting)
                         rowsSeen.Add(form.dgv.Rows.Count)
                         If Not check Then form.dgv.Rows.Add("Dir", "/opt", "High", "1")
                         form.chkBackUpFile.Checked = check
                         form.btnSavenClose.PerformClick()
                     End Sub)
            ' ShowDialog returns only after the work above has saved and closed the window, so the
            ' backup can be checked right after.
            Forms.Form1.btnSetting.PerformClick()
            Assert.Equal(check, IO.File.Exists(backup))
        Next

        Dim saved = {"File///usr/bin/sleep//Idle//1", "Dir///opt//High//1", "", "HideProcess:bash", "ExitProcess:sleep", "ShowConsole:False", "ResetProcess:True", "BackupFile:True"}
        Assert.Equal({1, 2}, rowsSeen)
        Assert.Equal(saved, IO.File.ReadAllLines(file))
        Assert.Equal(saved, IO.File.ReadAllLines(backup))
        Assert.Equal({"Dir", "/opt", "High", "1"}, Forms.Form1.cfgProcessArray(1))
        Assert.True(Forms.Form1.cfgBackUpFile)
        IO.File.Delete(backup)
    End Sub

    <Fact>
    Public Sub SaveAndClose_KeepsTheWindowAndItsRules_WhenTheFileCannotBeWritten()
        Dim form = OpenSettings("File///usr/bin/sleep//Idle//1", "")
        ' The folder "missing" is never created, so the save cannot write the file.
        Forms.Form1.inipath = Path.Combine(Dir, "missing", "settings.txt")
        form.dgv.Rows.Add("Dir", "/opt", "High", "1")

        Dim shown As Boolean = False
        OnceOpen(Function(f) f.GetType().Name = "MessageBoxForm",
                 Sub(box)
                     shown = True
                     box.Close()
                 End Sub)
        form.btnSavenClose.PerformClick()

        Assert.True(shown)
        Assert.True(form.Visible)
        Assert.Equal({"File///usr/bin/sleep//Idle//1", "Dir///opt//High//1"}, Rows(form))
        Assert.Equal({"File", "/usr/bin/sleep", "Idle", "1"}, Forms.Form1.cfgProcessArray(0))
    End Sub
End Class
