''' <summary>
''' Answers the program's modal windows from a timer started before the click that opens them: a
''' file dialog gets the file name and Open (Cancel where none is given), a message box the button
''' named (its first where none is), until the number of windows given is answered. Each message
''' box's caption and text go into Texts.
''' </summary>
Public Class Dialogs
    Public Shared ReadOnly Texts As New List(Of String)
    Private Shared ReadOnly Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic

    Public Shared Sub Answer(Optional ByVal file As String = Nothing, Optional ByVal button As String = Nothing, Optional ByVal times As Integer = 1)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                               If f Is Nothing Then Exit Sub
                               Dim buttons = f.Controls.OfType(Of Button).ToList()
                               If f.GetType().Name = "DialogForm" Then
                                   For Each c In f.Controls.OfType(Of ComboBox).Where(Function(x) x.GetType() Is GetType(ComboBox) AndAlso x.DropDownStyle <> ComboBoxStyle.DropDownList)
                                       c.Text = If(file Is Nothing, "", IO.Path.GetFullPath(file))
                                   Next
                                   Click(buttons.First(Function(b) b.Text = If(file Is Nothing, "Cancel", "Open")))
                               Else
                                   Dim text = f.GetType().GetField("msgbox_text", Flags)
                                   Texts.Add(f.Text & ":" & If(text Is Nothing, "", text.GetValue(f)))
                                   Click(If(buttons.FirstOrDefault(Function(b) b.Text = button), buttons.First()))
                               End If
                               times -= 1
                               If times = 0 Then t.Stop()
                           End Sub
        t.Start()
    End Sub

    Private Shared Sub Click(ByVal b As Button)
        GetType(Button).GetMethod("OnClick", Flags).Invoke(b, {EventArgs.Empty})
    End Sub
End Class
