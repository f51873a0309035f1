' Answers the program's own dialogs (MsgBox, OpenFileDialog, SaveFileDialog) as a user would:
' each dialog that opens takes the next queued answer - a file name typed where one is given,
' then the button with the given caption clicked. Texts of the message boxes are kept in Seen.
Public Class Dialogs
    Public Shared ReadOnly Seen As New List(Of String)
    Private Shared ReadOnly answers As New Queue(Of String())
    Private Shared WithEvents poll As New Timer With {.Interval = 100}

    Public Shared Sub Answer(ByVal button As String, Optional ByVal fileName As String = Nothing)
        answers.Enqueue({button, fileName})
        poll.Start()
    End Sub

    Public Shared Sub Reset()
        answers.Clear()
        Seen.Clear()
    End Sub

    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d As Control In AllControls(c)
                Yield d
            Next
        Next
    End Function

    Private Shared Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
        ' Only the topmost dialog answers: one that a dialog opens (overwrite?) waits above it.
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal)
        If f IsNot Nothing AndAlso answers.Count > 0 Then
            Dim controls As Control() = AllControls(f).ToArray()
            Dim answer As String() = answers.Dequeue()
            If answer(1) IsNot Nothing Then
                controls.Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = answer(1)
            Else
                ' Mono's message box draws its text itself; it keeps it in a private field.
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Seen.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            End If
            Dim button As Button = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer(0))
            If button Is Nothing Then Throw New InvalidOperationException("no button " & answer(0) & " on " & f.Text)
            ' Clicked after this tick returns: Mono ticks no timer again while its handler runs.
            f.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
        End If
        If answers.Count = 0 Then poll.Stop()
    End Sub
End Class
