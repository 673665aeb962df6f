''' <summary>
''' Checks the report tab, index 2, after cards are activated through the UI. It covers the active
''' card list, totals, per-card history, deletion, status changes and print preview. Each test
''' builds its state with Login and Activate, then reads ListBox items and labels. Context menu
''' items are run through Menu so their message boxes are recorded and answered. As the assertions
''' show, ListBox1 lists active cards, ListBox5 lists cards for management and ListBox4 holds the
''' selected card's status.
''' </summary>
Public Class ReportTests
    Inherits FormTest

    Private Function Items(ByVal name As String) As Object()
        Return Find(Of ListBox)(name).Items.Cast(Of Object).ToArray()
    End Function

    ''' <summary>
    ''' Clicks a named item of the list's ContextMenuStrip without opening the menu. Confirmations
    ''' are answered from answers, then with OK.
    ''' </summary>
    Private Function Menu(ByVal list As String, ByVal item As String, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Return Answer(Sub() Find(Of ListBox)(list).ContextMenuStrip.Items(item).PerformClick(), answers)
    End Function

    Private Sub ActivateTwo()
        Login("admin", "admin")
        Activate("1001", "50")
        ' The notes are typed between the two activations, and "birthday" later shows for card
        ' 1002. So the notes in the box at activation go with that card.
        Type("card_notes", "birthday")
        Activate("1002", "30")
    End Sub

    <Fact>
    Public Sub ReportListsActiveCardsTotalsAndHistory()
        ActivateTwo()
        OpenTab(2)
        Assert.Equal({"1001", "1002"}, Items("ListBox1"))
        Assert.Equal("Total number of Active Gift Cards: 2", Find(Of Label)("Label24").Text)
        ' 50 + 30 = 80 dollars. Each activation here also yields points equal to its amount, so 80
        ' points are worth $80.
        Assert.Equal("Total Gift Cards Value : $80", Find(Of Label)("Label20").Text)
        Assert.Equal("Total Reward Points : 80 (Cash value : $80)", Find(Of Label)("Label21").Text)
        ' Selecting card 1002 fills its history lists and notes. Its single Credit of 30 leads
        ' each line.
        Find(Of ListBox)("ListBox1").SelectedIndex = 1
        Assert.StartsWith("30" & vbTab & "Credit" & vbTab, CStr(Items("ListBox2").Single()))
        Assert.StartsWith("30" & vbTab, CStr(Items("ListBox3").Single()))
        Assert.Equal("birthday", Find(Of TextBox)("TextBox4").Text)
        Assert.Equal("Gift Card Balance: $30", Find(Of Label)("Label22").Text)
    End Sub

    <Fact>
    Public Sub CashierGetsNoReport()
        Login("admin", "admin")
        Activate("1001", "50")
        Logout()
        StoreCashier()
        Login("ann", "pw")
        OpenTab(2)
        Assert.Empty(Items("ListBox1"))
        Assert.Empty(Items("ListBox5"))
    End Sub

    <Fact>
    Public Sub DeleteCardOnlyWithZeroBalance()
        ActivateTwo()
        ' A later zero-balance row makes 0 the newest balance for 1002, so it may be deleted. Card
        ' 1001 keeps $50 and is refused.
        StoreTransaction(9, "1002", DateTime.Now.AddDays(1), 0, 0)
        OpenTab(2)
        Find(Of ListBox)("ListBox5").SelectedItem = "1001"
        Assert.Equal({"Gift Card has a positive balance. You cannot delete this card. Instead you can inactivate the card."}, Menu("ListBox5", "DeleteCardToolStripMenuItem"))
        Find(Of ListBox)("ListBox5").SelectedItem = "1002"
        Assert.Equal({"Are you sure you want to delete this card?", "Gift Card Number 1002 was deleted from Database."}, Menu("ListBox5", "DeleteCardToolStripMenuItem", DialogResult.Yes))
        Assert.Equal({"1001"}, Items("ListBox5"))
        Assert.Null(processor.gift_card_exist("1002"))
        Assert.NotNull(processor.gift_card_exist("1001"))
    End Sub

    <Fact>
    Public Sub CardStatusLeavesAndRejoinsTheActiveCards()
        ActivateTwo()
        OpenTab(2)
        Dim cards As ListBox = Find(Of ListBox)("ListBox5")
        Dim status As ListBox = Find(Of ListBox)("ListBox4")
        ' The status list is cleared first, so the asserted "Active" must come from selecting the
        ' card.
        status.SelectedIndex = -1
        cards.SelectedItem = "1002"
        Assert.Equal("Active", status.SelectedItem)
        status.SelectedItem = "Inactive"
        ' Card 1002 leaves the active list, and its $30 leaves the total: 80 - 30 = 50.
        Assert.Equal(1, Press("Button4").Count)
        Assert.Equal({"1001"}, Items("ListBox1"))
        Assert.Equal("Total Gift Cards Value : $50", Find(Of Label)("Label20").Text)
        cards.SelectedItem = "1002"
        Assert.Equal("Inactive", status.SelectedItem)
        status.SelectedItem = "Active"
        Press("Button4")
        Assert.Equal({"1001", "1002"}, Items("ListBox1"))
        Assert.Equal("Total Gift Cards Value : $80", Find(Of Label)("Label20").Text)
        cards.ClearSelected()
        ' With no card selected, the button refuses with a message.
        Assert.Equal({"Please select a card and its status."}, Press("Button4"))
    End Sub

    <Fact>
    Public Sub PrintViewPreviewsTheSelectedCard()
        ActivateTwo()
        OpenTab(2)
        Find(Of ListBox)("ListBox1").SelectedItem = "1002"
        ' Answer names the preview by its document, which carries the selected card number.
        Assert.Equal({"Preview: Gift Card 1002"}, Menu("ListBox1", "PrintViewToolStripMenuItem"))
        Find(Of ListBox)("ListBox1").ClearSelected()
        Assert.Equal({"Please select a card to print."}, Menu("ListBox1", "PrintViewToolStripMenuItem"))
    End Sub

End Class
