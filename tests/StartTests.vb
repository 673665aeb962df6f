Imports System.IO
Imports System.Reflection

''' <summary>
''' Checks what a fresh Form1 shows before anyone logs in: only tab 0 is enabled, the status reads
''' not logged in, and the activation link is visible. The help test reads the private HelpProvider1
''' by reflection and requires its HelpNamespace file to exist.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub NewFormOpensLockedWithTrialNotice()
        Assert.True(Tab(0).Enabled)
        Assert.False(Tab(1).Enabled)
        Assert.False(Tab(2).Enabled)
        Assert.False(Tab(3).Enabled)
        Assert.Equal("Status: Not Logged in", Status("login_status").Text)
        Assert.True(Status("ActivateNow").Visible)
        Assert.Equal("Click here to activate", Status("ActivateNow").Text)
    End Sub

    <Fact>
    Public Sub HelpFileForF1StandsInProgramFolder()
        Dim help As HelpProvider = form.GetType().GetProperty("HelpProvider1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
        Assert.True(File.Exists(help.HelpNamespace))
    End Sub

End Class
