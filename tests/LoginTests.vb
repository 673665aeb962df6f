''' <summary>
''' Drives the Login tab through the FormTest helpers and checks which tabs each role unlocks. Admin
''' opens tabs 1 to 3, a stored Cashier opens only tabs 1 and 2, and refused or ended sessions leave
''' them locked. Login returns the message box texts it raised, so an empty list means a silent
''' success and each refusal must raise exactly one message. Leaving the program is confirmed by a
''' Yes/No box, both from the exit button and from closing the form.
''' </summary>
Public Class LoginTests
    Inherits FormTest

    <Fact>
    Public Sub AdminLogsInToEveryTab()
        Assert.Empty(Login("admin", "admin"))
        Assert.Equal("Status: Logged in as Admin", Status("login_status").Text)
        Assert.True(Tab(1).Enabled)
        Assert.True(Tab(2).Enabled)
        Assert.True(Tab(3).Enabled)
    End Sub

    <Fact>
    Public Sub CashierLogsInToTheFirstTabsOnly()
        StoreCashier()
        Assert.Empty(Login("ann", "pw"))
        Assert.Equal("Status: Logged in as Cashier", Status("login_status").Text)
        Assert.True(Tab(1).Enabled)
        Assert.True(Tab(2).Enabled)
        Assert.False(Tab(3).Enabled)
    End Sub

    <Fact>
    Public Sub RefusedLogins()
        ' Each refusal is a separate attempt. Afterwards the status and tab 1 still show the
        ' logged-out state, so no refusal leaves a partial login behind.
        Assert.Equal({"Invalid Login information!"}, Login("admin", "wrong"))
        Assert.Equal({"Please enter username!"}, Login("", "admin"))
        Assert.Equal({"Please enter password!"}, Login("admin", ""))
        Assert.Equal("Status: Not Logged in", Status("login_status").Text)
        Assert.False(Tab(1).Enabled)
    End Sub

    <Fact>
    Public Sub LogoutLocksTheTabs()
        Login("admin", "admin")
        Logout()
        Assert.Equal("Status: Not Logged in", Status("login_status").Text)
        Assert.False(Tab(1).Enabled)
        Assert.False(Tab(2).Enabled)
        Assert.False(Tab(3).Enabled)
        ' Logging out must bring the login fields back into view, or a new user could not log in.
        Assert.True(Find(Of TextBox)("user_name").Visible)
        Assert.True(Find(Of Button)("login").Visible)
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        Assert.Equal({"Are you sure you want to exit?"}, Press("exit_btn", DialogResult.No))
        Assert.True(form.Visible)
        ' Closing the form directly asks the same question, and No keeps it open.
        Answer(Sub() form.Close(), DialogResult.No)
        Assert.True(form.Visible)
        Assert.Equal({"Are you sure you want to exit?"}, Press("exit_btn", DialogResult.Yes))
        Assert.False(form.Visible)
    End Sub

End Class
