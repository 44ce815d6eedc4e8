Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

' The steps that the form tests share: a folder and a settings file of their own, the program's
' default form instances, and the processes that a test starts, all ended afterwards.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly started As New List(Of Process)
    Private ReadOnly culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Friend Shared ReadOnly Property Forms As Global.WindowexeProcessPriority.My.MyProject.MyForms
        Get
            Return Global.WindowexeProcessPriority.My.MyProject.Forms
        End Get
    End Property

    ' Writes the settings file and points Form1 at it.
    Protected Function UseSettings(ParamArray lines As String()) As String
        Dim file As String = Path.Combine(Dir, "settings.txt")
        IO.File.WriteAllLines(file, lines)
        Forms.Form1.inipath = file
        Return file
    End Function

    ' Starts a copy of /usr/bin/sleep, or sleep itself when no copy is named.
    Protected Function Nap(Optional ByVal copy As String = Nothing) As Process
        Dim exe As String = "/usr/bin/sleep"
        If copy IsNot Nothing Then
            exe = Path.Combine(Dir, copy)
            Directory.CreateDirectory(Path.GetDirectoryName(exe))
            File.Copy("/usr/bin/sleep", exe)
        End If
        Dim p As Process = Process.Start(exe, "60")
        started.Add(p)
        Return p
    End Function

    Protected Shared Function Priority(ByVal p As Process) As ProcessPriorityClass
        p.Refresh()
        Return p.PriorityClass
    End Function

    Protected Shared Sub Pump(ByVal until As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until until() OrElse DateTime.Now > limit
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Protected Shared Sub DoubleClick(ByVal control As Control)
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
    End Sub

    ' Acts once on the first visible form that fits, from inside the modal loop that the next step
    ' opens; the work only keeps what it sees, and asserts nothing.
    Protected Shared Sub OnceOpen(ByVal fits As Func(Of Form, Boolean), ByVal work As Action(Of Form))
        Dim driver As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler driver.Tick, Sub()
                                    Dim form As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso fits(f))
                                    If form IsNot Nothing Then
                                        driver.Dispose()
                                        work(form)
                                    End If
                                End Sub
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.frmProcesslist = Nothing
        Forms.frmSetting = Nothing
        Forms.LogForm2 = Nothing
        Forms.Form1 = Nothing
        Thread.CurrentThread.CurrentCulture = culture
        For Each p As Process In started
            If Not p.HasExited Then p.Kill()
        Next
        Directory.Delete(Dir, True)
    End Sub
End Class
