''' <summary>
''' Closes every window a test left open, after each test, so that none is left for the test
''' domain's unloading: a crash of the test host at that point ("double free or corruption",
''' once in some fifty runs) was seen with the windows still open.
''' </summary>
Public Class CloseFormsAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub
End Class
