Imports System.Reflection
Imports System.Runtime.CompilerServices

Module DataGridViewExtensions

    ' DoubleBuffered is protected on Control, so the grid's flag is set through reflection.
    <Extension()>
    Public Sub DoubleBuffered(ByVal dgv As DataGridView, ByVal setting As Boolean)
        GetType(DataGridView).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(dgv, setting, Nothing)
    End Sub

End Module
