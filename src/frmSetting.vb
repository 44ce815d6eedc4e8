' Edits the settings that Form1 holds in its cfg fields, which are process rules (type, path,
' priority, affinity mask), an exit-process list and three checkboxes, and writes them to a text
' file. Load copies Form1's state into the controls and localizes labels for Korean. The add,
' remove and affinity handlers change only the controls. configSave2 is the only way back: it
' rebuilds Form1's process and exit lists from the controls while it writes, so saving under a
' backup name also changes Form1's state.
Imports System.Text.RegularExpressions

Imports System.IO
Imports System.Globalization

Public Class frmSetting

#Region "Private Variable/structure"
    ''' <summary>
    ''' Offered as the first and default affinity entry in cmbAffinity, and restored when no CPU is
    ''' picked in lstAffinity.
    ''' </summary>
    Private lpSystemAffinityMask As Long = 0
#End Region

    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkShowConsoleWindow.Checked = Form1.cfgShowConsole
        chkResetProcess.Checked = Form1.cfgResetProcess


        cmbPriority.Items.Clear()

        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            chkResetProcess.Text = "일시중지 시킬 때 자동설정된 프로세스 우선순위 초기화"
            Button1.Text = "설정을 다른 이름으로 백업"
            ' The Korean text in brackets is cut off by the regex in btnAddProcess_Click, so
            ' stored priorities are always the English names.
            cmbPriority.Items.Add("AboveNormal (높은 우선 순위)")
            cmbPriority.Items.Add("BelowNormal (낮은 우선 순위)")
            cmbPriority.Items.Add("High (높음)")
            cmbPriority.Items.Add("Idle (낮음)")
            cmbPriority.Items.Add("RealTime (실시간)")
            cmbPriority.Items.Add("Normal (보통)")

            TabControl1.TabPages(0).Text = "우선 순위 설정"
            TabControl1.TabPages(1).Text = "기타 설정(테스트)"
            Button3.Text = "선택항목 지우기"
        Else
            cmbPriority.Items.Add("AboveNormal")
            cmbPriority.Items.Add("BelowNormal")
            cmbPriority.Items.Add("High")
            cmbPriority.Items.Add("Idle")
            cmbPriority.Items.Add("RealTime")
            cmbPriority.Items.Add("Normal")
        End If
        dgv.DoubleBuffered(True)
        cmbType.Text = "File"

        ' Both lists have the same order, so index 4 selects RealTime in either language.
        cmbPriority.SelectedIndex = 4

        Dim lpProcessAffinityMask As Long
        Dim iCount As Long

        ' The system mask obtained here becomes the "all processors" entry added near the end of
        ' Load.
        Form1.GetProcessAffinityMask(Process.GetCurrentProcess.Handle, lpProcessAffinityMask, lpSystemAffinityMask)


        lstExitProcess.Items.Clear()

        lstExitProcess.Items.AddRange(Form1.cfgExitProcess.ToArray)

        For iCount = 0 To Environment.ProcessorCount - 1

            ' The lstAffinity_SelectedIndexChanged handler reads the mask back from the text after
            ' " - ", so this label format must not change. For example, CPU 3 is shown as "CPU 3 - 8".
            lstAffinity.Items.Add("CPU " & iCount.ToString & " - " & 2 ^ iCount)

        Next

        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            btnAddProcess.Text = "추가하기"
            Button2.Text = "추가하기"
            btnSavenClose.Text = "저장하고 닫기"
            lblDoubleClick.Text = "더블클릭시 선택항목 삭제"
            Label1.Text = "더블클릭시 선택항목 삭제"
            lblSelectCPU.Text = "선호도 계산기 (다중선택가능)"
            chkShowConsoleWindow.Text = "프로그램 시작시 콘솔 로그화면 보기 (프로그램 재시작 필요)"
            btnProcessList.Text = "프로세스 목록보기"
            lblType.Text = "추가 형식"
            lblPath.Text = "위치"
            lblPriority.Text = "우선순위"
            lblAffinity.Text = "선호도"
            chkBackUpFile.Text = "설정파일 복사본 만들기"
        End If

        ' Each saved rule is a four-element array in grid column order, which is the same order
        ' configSave2 writes.
        For Each items As String() In Form1.cfgProcessArray
            dgv.Rows.Add(items(0), items(1), items(2), items(3))
        Next



        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            cmbAffinity.Items.Add(lpSystemAffinityMask.ToString & " (모든 프로세서)")
        Else
            cmbAffinity.Items.Add(lpSystemAffinityMask.ToString)
        End If
        cmbAffinity.SelectedIndex = 0
        chkBackUpFile.Checked = Form1.cfgBackUpFile
        dgv.ClearSelection()

    End Sub

    Private Sub btnAddProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProcess.Click
        ' Drops one trailing backslash, so "C:\Games\" is stored and checked as "C:\Games".
        txtPath.Text = Regex.Replace(txtPath.Text, "\\$", "")

        If cmbType.Text = "File" AndAlso File.Exists(txtPath.Text) Then
            ' " \(.*" removes everything from the first " (", so "High (높음)" becomes "High" and
            ' "255 (Selected Processors)" becomes "255". A type other than exactly "File" or "Dir"
            ' falls through to the not-found message.
            dgv.Rows.Add(cmbType.Text, txtPath.Text, Regex.Replace(cmbPriority.Text, " \(.*", ""), Regex.Replace(cmbAffinity.Text, " \(.*", ""))
        ElseIf cmbType.Text = "Dir" AndAlso Directory.Exists(txtPath.Text) Then
            dgv.Rows.Add(cmbType.Text, txtPath.Text, Regex.Replace(cmbPriority.Text, " \(.*", ""), Regex.Replace(cmbAffinity.Text, " \(.*", ""))
        Else
            MsgBox(Form1.lng_dirnotexists)
        End If


    End Sub

    Private Sub btnSavenClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavenClose.Click
        ' A settings file that can't be written keeps the window open with the user's changes.
        If Not configSave2(Form1.inipath) Then Exit Sub


        If Form1.cfgBackUpFile = True Then
            ' Runs only after the main file was written. The backup goes to the program folder as
            ' exe_name plus "_backup.txt".
            configSave2(AppDomain.CurrentDomain.BaseDirectory & Form1.exe_name & "_backup.txt")
        End If

        Form1.ReloadSettingFiles()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes one line per grid row with cells joined by "//", then a blank line, then
    ''' "HideProcess:" and "ExitProcess:" lines, then ShowConsole, ResetProcess and BackupFile as
    ''' True or False. The file is opened before anything is cleared, so a path that cannot be
    ''' opened leaves Form1's lists unchanged.
    ''' </summary>
    Private Function configSave2(ByVal fpath As String) As Boolean

        Dim fw As StreamWriter = Nothing
        Try
            fw = My.Computer.FileSystem.OpenTextFileWriter(fpath, False)

            'Process file write

            Form1.cfgProcessArray.Clear()
            ' Reusing this list is fine because ToArray gives each stored row its own new array.
            Dim items_temp As New List(Of String)

            For row = 0 To dgv.Rows.Count - 1
                items_temp.Clear()

                For column = 0 To dgv.Columns.Count - 1

                    items_temp.Add(dgv.Rows(row).Cells(column).Value)

                Next

                Form1.cfgProcessArray.Add(items_temp.ToArray)


                ' Example line: "File//C:\app.exe//High//255".
                fw.WriteLine(String.Join("//", items_temp.ToArray))

            Next

            ' The blank line separates the rule rows from the keyed lines.
            fw.WriteLine("")


            'HideProcess File Write
            Form1.cfgHideProcess.Sort()

            For Each item As String In Form1.cfgHideProcess
                fw.WriteLine("HideProcess:" & item)
            Next



            Form1.cfgExitProcess.Clear()

            'ExitProcess File Write

            For I = 0 To lstExitProcess.Items.Count - 1
                Form1.cfgExitProcess.Add(CStr(lstExitProcess.Items(I)))

                fw.WriteLine("ExitProcess:" & lstExitProcess.Items(I))
            Next

            Form1.cfgShowConsole = chkShowConsoleWindow.Checked
            ' Joining a Boolean to a string gives "True" or "False".
            fw.WriteLine("ShowConsole:" & Form1.cfgShowConsole)

            Form1.cfgResetProcess = chkResetProcess.Checked
            fw.WriteLine("ResetProcess:" & chkResetProcess.Checked)

            Form1.cfgBackUpFile = chkBackUpFile.Checked
            fw.WriteLine("BackupFile:" & chkBackUpFile.Checked)


            fw.Close()
            Return True

        Catch ex As Exception

            ' A failed write is shown to the user, and the caller learns of it from the result.
            Console.WriteLine(ex.Message)
            MsgBox(ex.Message)
            Return False

        Finally
            ' Closes the writer when an exception skips the fw.Close call above.
            If fw IsNot Nothing Then fw.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Adds up the masks of the selected CPUs. Each mask is a different power of two, so the sum
    ''' equals the bitwise OR: CPU 0 and CPU 2 give 1 + 4 = 5. cmbAffinity keeps at most two items:
    ''' index 0 is the system mask and index 1 is the current selection.
    ''' </summary>
    Private Sub lstAffinity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAffinity.SelectedIndexChanged

        Dim count As Integer
        Dim nowValue As ULong = 0
        Dim cpuMask As ULong

        For count = 0 To lstAffinity.Items.Count - 1
            If lstAffinity.GetSelected(count) Then
                ' The text after " - " is converted straight to ULong.
                cpuMask = Regex.Replace(lstAffinity.Items(count).ToString, ".* - ", "")

                nowValue = nowValue + cpuMask

            End If
        Next

        ' Drops the previous selection entry so only one is ever present.
        If cmbAffinity.Items.Count > 1 Then
            cmbAffinity.Items.RemoveAt(1)
        End If
        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            cmbAffinity.Items.Add(nowValue.ToString & " (선택한 프로세서)")
        Else
            cmbAffinity.Items.Add(nowValue.ToString & " (Selected Processors)")
        End If

        ' With nothing selected the sum is 0. The system mask is selected again and the "0" entry
        ' is removed, so 0 cannot be saved as a mask.
        If nowValue = 0 Then
            cmbAffinity.SelectedIndex = 0

            cmbAffinity.Items.RemoveAt(1)
        Else
            cmbAffinity.SelectedIndex = 1
            ' Shows the bare number, which is the form the add regex would produce anyway.
            cmbAffinity.Text = nowValue.ToString
        End If
    End Sub

    Private Sub btnProcessList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessList.Click
        frmProcesslist.ShowDialog()

    End Sub

    ''' <summary>
    ''' SelectedRows(0) throws when no row is selected, and the empty Catch turns that case into a
    ''' no-op.
    ''' </summary>
    Private Sub dgv_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseDoubleClick

        Dim item_selectedindex As Integer
        Dim aRemove As String()

        Try
            item_selectedindex = dgv.SelectedRows(0).Index

            aRemove = New String() {dgv.Rows(item_selectedindex).Cells(0).Value, dgv.Rows(item_selectedindex).Cells(1).Value, dgv.Rows(item_selectedindex).Cells(2).Value, dgv.Rows(item_selectedindex).Cells(3).Value}

            Form1.cfgProcessArray.Remove(aRemove)
            dgv.Rows.RemoveAt(item_selectedindex)
            dgv.ClearSelection()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Saves under the name typed in TextBox1 with ".txt" added, in the program folder. Like
        ' any configSave2 call, it also rebuilds Form1's lists.
        configSave2(AppDomain.CurrentDomain.BaseDirectory & TextBox1.Text & ".txt")

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Tab index 1 is the second tab. Its combo is refilled with the bare file names of "File"
        ' rows only, so "C:\x\app.exe" is listed as "app.exe".
        If TabControl1.SelectedIndex = 1 Then
            ComboBox1.Items.Clear()
            For I = 0 To dgv.Rows.Count - 1
                If dgv.Rows(I).Cells(0).Value = "File" Then
                    ComboBox1.Items.Add(System.IO.Path.GetFileName(dgv.Rows(I).Cells(1).Value))
                End If
            Next
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Empty text is ignored. Duplicate names are not checked.
        If ComboBox1.Text <> "" Then
            lstExitProcess.Items.Add(ComboBox1.Text) '이걸 Form1의 listbox에 추가해주면 종료시 닫혀야 할 process가 추가된다...
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub lstExitProcess_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstExitProcess.MouseDoubleClick
        ' Removes an item only when exactly one is selected.
        If lstExitProcess.SelectedItems.Count = 1 Then
            lstExitProcess.Items.RemoveAt(lstExitProcess.SelectedIndex)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        lstAffinity.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Pairs a display name with its English counterpart.
    ''' </summary>
    Friend Class ComboBoxExt

        Public Property localName As String
        Public Property englishName As String

        Public Sub New(ByVal localName As String, ByVal englishName As String)
            Me.localName = localName
            Me.englishName = englishName
        End Sub


    End Class
End Class
