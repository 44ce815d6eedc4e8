''' <summary>
''' Tests the log window fed by Form1's errLog queue and the process list opened from the settings
''' window, both through the program's default form instances.
''' </summary>
Public Class WindowTests
    Inherits FormTest

    <Fact>
    Public Sub LogWindow_ShowsOneQueuedMessageATickAndEachOnce_CopiesItsList_AndLeavesTheTop()
        Dim log = Forms.LogForm2
        Dim errLog = Forms.Form1.errLog
        log.Show()
        log.CheckBox1.Checked = False
        Assert.False(log.TopMost)
        Clipboard.SetText("before")
        log.btnCopyToClipboard.PerformClick()
        ' With the list still empty, the copy button is expected to leave the clipboard as it was.
        Assert.Equal("before", Clipboard.GetText())

        errLog.AddRange({"a", "a", "b"})
        ' Messages leave the queue one per tick, and the repeated "a" is expected to show only
        ' once.
        Pump(Function() errLog.Count < 3)
        Assert.Equal({"a"}, log.logListBox1.Items.Cast(Of String))
        Pump(Function() errLog.Count = 0)
        Assert.Equal({"a", "b"}, log.logListBox1.Items.Cast(Of String))

        log.btnCopyToClipboard.PerformClick()
        Assert.Equal("a" & vbCrLf & "b", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ProcessList_FromTheSettingsWindow_ShowsPathsAndLeavesOutHideProcess()
        Dim sleep = Nap()
        Dim hidden = Nap("napper")
        UseSettings("", "HideProcess:napper")
        Forms.Form1.ReloadSettingFiles()
        Forms.frmSetting.Show()

        Dim rows As String()() = Nothing
        OnceOpen(Function(f) TypeOf f Is frmProcesslist,
                 Sub(list As frmProcesslist)
                     rows = list.lvProcess.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray()).ToArray()
                     list.Close()
                 End Sub)
        ' The click opens the process list modally, so OnceOpen reads its rows and closes it from
        ' inside that loop.
        Forms.frmSetting.btnProcessList.PerformClick()

        Assert.Contains({"sleep", "/usr/bin/sleep", "Normal"}, rows)
        Assert.DoesNotContain(rows, Function(r) r(0) = "napper")
    End Sub
End Class
