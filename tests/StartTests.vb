<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: CloseForms>

Public Class StartTests
    <Fact>
    Public Sub MenuIsTheMainFormAndOpensProblem1()
        Dim app = 資料整理新.My.MyProject.Application
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        ' OnCreateMainForm is protected, so reflection calls it to set MainForm the way startup
        ' does, without starting a message loop.
        GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app)
        Dim forms = 資料整理新.My.MyProject.Forms
        Assert.Same(forms.Form1, main)
        forms.Form1.Show()
        ' Button1 on the menu must open the first problem form, Form11.
        forms.Form1.Button1.PerformClick()
        Assert.True(forms.Form11.Visible)
        forms.Form11.Close()
    End Sub
End Class
