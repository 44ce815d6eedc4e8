Public Class LogForm2

    ''' <summary>
    ''' An empty list would join to an empty string, which Clipboard.SetText rejects.
    ''' </summary>
    Private Sub btnCopyToClipboard_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyToClipboard.Click
        ' If we can copy something
        If Me.logListBox1.Items.Count > 0 Then
            ' Create the list
            Dim lines As List(Of String) = New List(Of String)
            ' Add the items to the list
            For i = 0 To Me.logListBox1.Items.Count() - 1
                lines.Add(Me.logListBox1.Items(i).ToString())
            Next
            ' Join all the items with a line break in between them, and send the string to the
            ' clipboard
            Clipboard.SetText(String.Join(vbCrLf, lines))

        End If
    End Sub

    ''' <summary>
    ''' Handles only the first queued message per tick, so at the 500 ms interval the queue drains
    ''' two messages per second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Form1.errLog.Count > 0 Then
            ' A message already in the list is not added again, but is still removed from the
            ' queue below.
            If ListBox.NoMatches = Me.logListBox1.FindStringExact(Form1.errLog(0)) Then
                Me.logListBox1.Items.Add(Form1.errLog(0))
            End If
            ' remove first item so it won't appear again
            Form1.errLog.RemoveAt(0)
        End If
    End Sub

    Private Sub LogForm2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops ticks from draining the queue after the window closes.
        Me.Timer1.Enabled = False
    End Sub

    Private Sub LogForm2_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' KoreanOS
        If Globalization.CultureInfo.CurrentCulture.Name = "ko-KR" Then

            Me.CheckBox1.Text = "항상 위로"
            Me.btnCopyToClipboard.Text = "목록을 클립보드로 복사"

        End If

        Me.Timer1.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.CheckBox1.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub
End Class
