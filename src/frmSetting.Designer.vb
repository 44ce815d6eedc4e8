<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetting))
        Me.btnAddProcess = New System.Windows.Forms.Button()
        Me.btnSavenClose = New System.Windows.Forms.Button()
        Me.lblDoubleClick = New System.Windows.Forms.Label()
        Me.lstAffinity = New System.Windows.Forms.ListBox()
        Me.lblSelectCPU = New System.Windows.Forms.Label()
        Me.btnProcessList = New System.Windows.Forms.Button()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.cmbPriority = New System.Windows.Forms.ComboBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbAffinity = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblAffinity = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkBackUpFile = New System.Windows.Forms.CheckBox()
        Me.chkResetProcess = New System.Windows.Forms.CheckBox()
        Me.chkShowConsoleWindow = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lstExitProcess = New System.Windows.Forms.ListBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddProcess
        '
        Me.btnAddProcess.Location = New System.Drawing.Point(15, 496)
        Me.btnAddProcess.Name = "btnAddProcess"
        Me.btnAddProcess.Size = New System.Drawing.Size(969, 23)
        Me.btnAddProcess.TabIndex = 3
        Me.btnAddProcess.Text = "Add Process Priority" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnAddProcess.UseVisualStyleBackColor = True
        '
        'btnSavenClose
        '
        Me.btnSavenClose.Location = New System.Drawing.Point(14, 605)
        Me.btnSavenClose.Name = "btnSavenClose"
        Me.btnSavenClose.Size = New System.Drawing.Size(1002, 23)
        Me.btnSavenClose.TabIndex = 10
        Me.btnSavenClose.Text = "Save and Close"
        Me.btnSavenClose.UseVisualStyleBackColor = True
        '
        'lblDoubleClick
        '
        Me.lblDoubleClick.AutoSize = True
        Me.lblDoubleClick.Location = New System.Drawing.Point(13, 20)
        Me.lblDoubleClick.Name = "lblDoubleClick"
        Me.lblDoubleClick.Size = New System.Drawing.Size(217, 12)
        Me.lblDoubleClick.TabIndex = 1
        Me.lblDoubleClick.Text = "DoubleClick to Remove Selected Item"
        '
        'lstAffinity
        '
        Me.lstAffinity.FormattingEnabled = True
        Me.lstAffinity.ItemHeight = 12
        Me.lstAffinity.Location = New System.Drawing.Point(790, 38)
        Me.lstAffinity.Name = "lstAffinity"
        Me.lstAffinity.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstAffinity.Size = New System.Drawing.Size(194, 328)
        Me.lstAffinity.TabIndex = 6
        '
        'lblSelectCPU
        '
        Me.lblSelectCPU.AutoSize = True
        Me.lblSelectCPU.Location = New System.Drawing.Point(788, 20)
        Me.lblSelectCPU.Name = "lblSelectCPU"
        Me.lblSelectCPU.Size = New System.Drawing.Size(187, 12)
        Me.lblSelectCPU.TabIndex = 7
        Me.lblSelectCPU.Text = "Select CPU# (AffinityMask Calc)"
        '
        'btnProcessList
        '
        Me.btnProcessList.Location = New System.Drawing.Point(791, 407)
        Me.btnProcessList.Name = "btnProcessList"
        Me.btnProcessList.Size = New System.Drawing.Size(193, 23)
        Me.btnProcessList.TabIndex = 11
        Me.btnProcessList.Text = "List of Processes"
        Me.btnProcessList.UseVisualStyleBackColor = True
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"File", "Dir"})
        Me.cmbType.Location = New System.Drawing.Point(90, 383)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(256, 20)
        Me.cmbType.TabIndex = 12
        '
        'cmbPriority
        '
        Me.cmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority.FormattingEnabled = True
        Me.cmbPriority.Location = New System.Drawing.Point(90, 434)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(258, 20)
        Me.cmbPriority.TabIndex = 13
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dgv.GridColor = System.Drawing.SystemColors.Control
        Me.dgv.Location = New System.Drawing.Point(15, 38)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 24
        Me.dgv.RowTemplate.ReadOnly = True
        Me.dgv.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.ShowCellToolTips = False
        Me.dgv.Size = New System.Drawing.Size(768, 328)
        Me.dgv.TabIndex = 15
        '
        'Column1
        '
        Me.Column1.HeaderText = "Type"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 45
        '
        'Column2
        '
        Me.Column2.HeaderText = "Path"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 540
        '
        'Column3
        '
        Me.Column3.HeaderText = "Priority"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Affinity"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'cmbAffinity
        '
        Me.cmbAffinity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAffinity.FormattingEnabled = True
        Me.cmbAffinity.Location = New System.Drawing.Point(90, 460)
        Me.cmbAffinity.Name = "cmbAffinity"
        Me.cmbAffinity.Size = New System.Drawing.Size(258, 20)
        Me.cmbAffinity.TabIndex = 16
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(13, 386)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(34, 12)
        Me.lblType.TabIndex = 17
        Me.lblType.Text = "Type"
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(13, 414)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(30, 12)
        Me.lblPath.TabIndex = 18
        Me.lblPath.Text = "Path"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Location = New System.Drawing.Point(13, 441)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(44, 12)
        Me.lblPriority.TabIndex = 19
        Me.lblPriority.Text = "Priority"
        '
        'lblAffinity
        '
        Me.lblAffinity.AutoSize = True
        Me.lblAffinity.Location = New System.Drawing.Point(13, 465)
        Me.lblAffinity.Name = "lblAffinity"
        Me.lblAffinity.Size = New System.Drawing.Size(42, 12)
        Me.lblAffinity.TabIndex = 20
        Me.lblAffinity.Text = "Affinity"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(90, 409)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(693, 21)
        Me.txtPath.TabIndex = 21
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(591, 461)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(133, 21)
        Me.TextBox1.TabIndex = 22
        Me.TextBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(730, 460)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(254, 23)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Save Settings as New file"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(14, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(11, 8)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1006, 573)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.lblDoubleClick)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.lstAffinity)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.lblSelectCPU)
        Me.TabPage1.Controls.Add(Me.txtPath)
        Me.TabPage1.Controls.Add(Me.dgv)
        Me.TabPage1.Controls.Add(Me.lblAffinity)
        Me.TabPage1.Controls.Add(Me.cmbType)
        Me.TabPage1.Controls.Add(Me.lblPriority)
        Me.TabPage1.Controls.Add(Me.btnAddProcess)
        Me.TabPage1.Controls.Add(Me.lblPath)
        Me.TabPage1.Controls.Add(Me.lblType)
        Me.TabPage1.Controls.Add(Me.btnProcessList)
        Me.TabPage1.Controls.Add(Me.cmbAffinity)
        Me.TabPage1.Controls.Add(Me.cmbPriority)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(998, 537)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Settings"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.chkBackUpFile)
        Me.TabPage2.Controls.Add(Me.chkResetProcess)
        Me.TabPage2.Controls.Add(Me.chkShowConsoleWindow)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.lstExitProcess)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(998, 537)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Etc.. (Testing)"
        '
        'chkBackUpFile
        '
        Me.chkBackUpFile.AutoSize = True
        Me.chkBackUpFile.Location = New System.Drawing.Point(20, 369)
        Me.chkBackUpFile.Name = "chkBackUpFile"
        Me.chkBackUpFile.Size = New System.Drawing.Size(132, 16)
        Me.chkBackUpFile.TabIndex = 6
        Me.chkBackUpFile.Text = "Create BackUp File"
        Me.chkBackUpFile.UseVisualStyleBackColor = True
        '
        'chkResetProcess
        '
        Me.chkResetProcess.AutoSize = True
        Me.chkResetProcess.Location = New System.Drawing.Point(20, 333)
        Me.chkResetProcess.Name = "chkResetProcess"
        Me.chkResetProcess.Size = New System.Drawing.Size(237, 16)
        Me.chkResetProcess.TabIndex = 5
        Me.chkResetProcess.Text = "Reset Process Priority when disabled"
        Me.chkResetProcess.UseVisualStyleBackColor = True
        '
        'chkShowConsoleWindow
        '
        Me.chkShowConsoleWindow.AutoSize = True
        Me.chkShowConsoleWindow.Location = New System.Drawing.Point(656, 324)
        Me.chkShowConsoleWindow.Name = "chkShowConsoleWindow"
        Me.chkShowConsoleWindow.Size = New System.Drawing.Size(319, 16)
        Me.chkShowConsoleWindow.TabIndex = 4
        Me.chkShowConsoleWindow.Text = "Show console window when start app. (restart app)"
        Me.chkShowConsoleWindow.UseVisualStyleBackColor = True
        Me.chkShowConsoleWindow.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "DoubleClick to Remove Selected Item"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(245, 246)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Add"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lstExitProcess
        '
        Me.lstExitProcess.FormattingEnabled = True
        Me.lstExitProcess.ItemHeight = 12
        Me.lstExitProcess.Location = New System.Drawing.Point(20, 45)
        Me.lstExitProcess.Name = "lstExitProcess"
        Me.lstExitProcess.Size = New System.Drawing.Size(324, 196)
        Me.lstExitProcess.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(20, 247)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(219, 20)
        Me.ComboBox1.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(791, 372)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(193, 23)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "Clear Selection"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'frmSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1032, 647)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSavenClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WindowexeProcessPriority"
        Me.TopMost = True
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAddProcess As System.Windows.Forms.Button
    Friend WithEvents btnSavenClose As System.Windows.Forms.Button
    Friend WithEvents lblDoubleClick As System.Windows.Forms.Label
    Friend WithEvents lstAffinity As System.Windows.Forms.ListBox
    Friend WithEvents lblSelectCPU As System.Windows.Forms.Label
    Friend WithEvents btnProcessList As System.Windows.Forms.Button
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPriority As System.Windows.Forms.ComboBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents cmbAffinity As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblAffinity As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lstExitProcess As System.Windows.Forms.ListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkShowConsoleWindow As System.Windows.Forms.CheckBox
    Friend WithEvents chkResetProcess As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackUpFile As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
