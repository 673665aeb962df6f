Imports System.IO

Public Class ControlPanelTests
    Inherits FormTest

    ''' <summary>
    ''' The value of again goes into the confirmation box, which must match the password.
    ''' </summary>
    Private Sub NewUser(ByVal name As String, ByVal password As String, ByVal again As String)
        Type("uname", name)
        Type("upassword", password)
        Type("urepass", again)
    End Sub

    <Fact>
    Public Sub AddUser()
        Login("admin", "admin")
        OpenTab(3)
        NewUser("cashier1", "pw", "pw")
        Assert.Equal({"A new user was added as: cashier1 , successfully."}, Press("adduser"))
        ' Column 1 of the stored user row does not hold the password as typed.
        Assert.NotEqual("pw", processor.get_all_users().Select("userid='cashier1'")(0)(1))
        Logout()
        Login("cashier1", "pw")
        Assert.Equal("Status: Logged in as Cashier", Status("login_status").Text)
    End Sub

    <Fact>
    Public Sub RefusedUsers()
        Login("admin", "admin")
        OpenTab(3)
        ' "ADMIN" clashes with the existing "admin", so the name check ignores case.
        NewUser("ADMIN", "pw", "pw")
        Assert.Equal({"This username already exists. Please choose another one!"}, Press("adduser"))
        NewUser("cashier1", "pw", "px")
        Assert.Equal({"Password confirmation failed. Please enter same password in both boxes."}, Press("adduser"))
        NewUser("", "pw", "pw")
        Assert.Equal({"Please enter a username."}, Press("adduser"))
        NewUser("cashier1", "", "")
        Assert.Equal({"Please enter a password."}, Press("adduser"))
        ' TextBox1, TextBox2 and TextBox3 take the user name, the current password and the new
        ' one. An unknown user is refused before any password is checked.
        Type("TextBox1", "nobody")
        Type("TextBox2", "admin")
        Type("TextBox3", "new")
        Assert.Equal({"Invalid username! Please try again."}, Press("Button1"))
        ' None of the refused attempts added a row, so admin is still the only user.
        Assert.Single(processor.get_all_users().Rows)
    End Sub

    <Fact>
    Public Sub UpdateUser()
        Login("admin", "admin")
        OpenTab(3)
        Type("TextBox1", "admin")
        Type("TextBox2", "wrong")
        Type("TextBox3", "s3cret")
        ' A wrong current password is refused, and admin's password stays unchanged.
        Assert.Equal({"An error occured while new user was being added. Please try again later."}, Press("Button1"))
        Type("TextBox2", "admin")
        Assert.Equal({"User account was updated as: admin , successfully."}, Press("Button1"))
        Logout()
        ' Login returns the messages it raised, so an empty list means it succeeded with the new
        ' password.
        Assert.Equal({"Invalid Login information!"}, Login("admin", "admin"))
        Assert.Empty(Login("admin", "s3cret"))
    End Sub

    <Fact>
    Public Sub DeleteUser()
        StoreCashier()
        Login("admin", "admin")
        OpenTab(3)
        Dim users As ListBox = Find(Of ListBox)("ListBox6")
        ' The items are sorted before comparing because the assert does not depend on the list's
        ' order; StoreCashier supplies the user ann.
        Assert.Equal({"admin", "ann"}, users.Items.Cast(Of String).OrderBy(Function(u) u))
        users.ClearSelected()
        Assert.Equal({"Please select a user to delete."}, Press("Button7"))
        users.SelectedItem = "ann"
        ' Answering No keeps ann. Answering Yes deletes her, and the login with pw then fails.
        Assert.Equal({"Are you sure you want to delete this user?"}, Press("Button7", DialogResult.No))
        Assert.Equal({"Are you sure you want to delete this user?", "User ann was deleted from Database."}, Press("Button7", DialogResult.Yes))
        Assert.Equal({"admin"}, users.Items.Cast(Of String))
        Logout()
        Assert.Equal({"Invalid Login information!"}, Login("ann", "pw"))
    End Sub

    <Fact>
    Public Sub SetParameters()
        Login("admin", "admin")
        OpenTab(3)
        Assert.Equal("10", Find(Of TextBox)("minimum").Text)
        Dim config As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        ' Comments are put in around the appSettings element so that the save must find and
        ' rewrite the add entries inside a file that is more than bare settings.
        File.WriteAllText(config, File.ReadAllText(config).Replace("<appSettings>", "<!-- shop --><appSettings><!-- limits -->"))
        Try
            Type("minimum", "20")
            Type("maximum", "300")
            Type("rewardex", "0")
            ' An exchange of 0 counts as a missing value.
            Assert.Equal({"All values are required. Please try again by filling out all fields."}, Press("Button6"))
            Type("rewardex", "2")
            Assert.Equal({"Gift and reward parameters were saved successfully."}, Press("Button6"))
            Dim saved As String = File.ReadAllText(config)
            Assert.Contains("<add key=""MIN"" value=""20"" />", saved)
            Assert.Contains("<add key=""MAX"" value=""300"" />", saved)
            Assert.Contains("<add key=""EXCHANGE"" value=""2"" />", saved)
            OpenTab(0)
            OpenTab(3)
            Assert.Equal("300", Find(Of TextBox)("maximum").Text)
            Assert.Equal({"Please enter a valid amount for the card value between $20 and $300!"}, Activate("1001", "15"))
            Activate("1001", "25")
            ' With EXCHANGE at 2, a $25 activation stores 25 × 2 = 50 in column 5.
            Assert.Equal(50L, processor.gift_card_exist("1001").Rows(0)(5))
        Finally
            ' The defaults 10, 500 and 1 are restored even when an assert fails, so later tests
            ' keep the original limits.
            OpenTab(3)
            Type("minimum", "10")
            Type("maximum", "500")
            Type("rewardex", "1")
            Press("Button6")
        End Try
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabase()
        Login("admin", "admin")
        OpenTab(3)
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim before As String() = Directory.GetFiles(folder, "cards_backup*.mdb")
        Assert.Equal({"Backup file created successfully."}, Press("Button5"))
        ' Except removes the backups that were already there, and Single fails unless this press
        ' made exactly one new file.
        Dim backup As String = Directory.GetFiles(folder, "cards_backup*.mdb").Except(before).Single()
        ' The backup must match cards.mdb byte for byte, and it is deleted afterwards so later
        ' runs start from the same folder contents.
        Assert.Equal(File.ReadAllBytes("cards.mdb"), File.ReadAllBytes(backup))
        File.Delete(backup)
    End Sub

End Class
