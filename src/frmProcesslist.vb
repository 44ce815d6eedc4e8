Imports System.Globalization

Public Class frmProcesslist

    Private Sub frmProcesslist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If CultureInfo.CurrentCulture.Name = "ko-KR" Then
            Me.Text = "프로세스 목록보기"
            colName.Text = "이름"
            colPath.Text = "위치"
            colPriority.Text = "우선순위"
        End If

        lvProcess.Items.Clear()

        For Each p As Process In Process.GetProcesses()
            Try
                ' The names in the settings file's "HideProcess:" lines are left out.
                If Not Form1.cfgHideProcess.Contains(p.ProcessName) Then
                    Dim item As New ListViewItem(New String() {p.ProcessName, "", ""})
                    lvProcess.Items.Add(item)

                    item.SubItems(2).Text = p.PriorityClass.ToString
                    item.SubItems(1).Text = p.MainModule.FileName
                End If
            Catch ex As Exception
                ' A process that has ended is passed over; one whose path or priority can't be
                ' read stays listed without them.
            End Try
        Next

    End Sub
End Class
