Imports System.Threading

Public Class CardTests
    Inherits FormTest

    ''' <summary>
    ''' The swipes below wrap this number as track 1, "%B" &amp; CARD &amp; "^NAME^data?", so
    ''' parse_card must hand back exactly these digits, as the asserts on card_no and giftcard_no
    ''' check.
    ''' </summary>
    Private Const CARD As String = "600612345678"

    ' The program stores whole seconds: a transaction is the newest only when a second has passed.
    Private Shared Sub NextSecond()
        ' Sleeping 1100 ms rather than 1000 makes sure the clock has crossed into the next whole
        ' second, so the charge that follows is stored as the newest.
        Thread.Sleep(1100)
    End Sub

    ''' <summary>
    ''' The charge_type index 0 debits and 1 credits, and the points_type index 0 adds points and 1
    ''' takes them away. Per ChargeACard, 50 less 20 leaves 30, and 60 less 25 leaves 35. An index
    ''' of -1 leaves the list unselected. Press answers each dialog in turn with the given results.
    ''' </summary>
    Private Function Charge(ByVal amount As String, ByVal kind As Integer, ByVal points As String, ByVal points_kind As Integer, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Type("charge_amount", amount)
        Find(Of ListBox)("charge_type").SelectedIndex = kind
        Type("charge_points", points)
        Find(Of ListBox)("points_type").SelectedIndex = points_kind
        Return Press("charge_btn", answers)
    End Function

    <Fact>
    Public Sub ActivateACard()
        Login("admin", "admin")
        Type("swipe", "%B" & CARD & "^DOE/JANE^2812101?")
        Assert.Equal(CARD, Find(Of TextBox)("card_no").Text)
        Type("card_amount", "50")
        ' A $50 activation stores 50 in column 5 of the card row and in column 7 of its Credit
        ' detail row, both as Long, while column 6 holds the amount as a Double.
        Assert.Equal({"Gift card was activated successfully. Available amount:$50."}, Press("activate_btn"))
        Dim stored As DataRow = processor.gift_card_exist(CARD).Rows(0)
        Assert.Equal("Active", stored(1))
        Assert.Equal(50L, stored(5))
        Dim credit As DataRow = processor.get_cards_detail(CARD).Rows(0)
        Assert.Equal("Credit", credit(3))
        Assert.Equal(50.0, credit(6))
        Assert.Equal(50L, credit(7))
    End Sub

    <Fact>
    Public Sub RefusedActivations()
        Login("admin", "admin")
        Assert.Equal({"Please enter card number or swipe it!"}, Activate("", "50"))
        ' The defaults are MIN 10 and MAX 500, so 5 and 501 sit just outside the range.
        Assert.Equal({"Please enter a valid amount for the card value between $10 and $500!"}, Activate(CARD, "5"))
        Assert.Equal({"Please enter a valid amount for the card value between $10 and $500!"}, Activate(CARD, "501"))
        Activate(CARD, "50")
        Assert.StartsWith("This is an active card.", Activate(CARD, "20").Single())
        processor.set_card_status(CARD, "Inactive")
        Assert.StartsWith("This is an inactive card.", Activate(CARD, "20").Single())
        ' Both refused re-activations, of the active card and of the inactive one, left one card
        ' and one detail row.
        Assert.Equal(1, processor.records_count())
        Assert.Single(processor.get_cards_detail(CARD).Rows)
    End Sub

    <Fact>
    Public Sub ChargeACard()
        Login("admin", "admin")
        Activate(CARD, "50")
        OpenTab(1)
        Type("swipe2", "%B" & CARD & "^DOE/JANE^2812101?")
        Assert.Equal(CARD, Find(Of TextBox)("giftcard_no").Text)
        Press("trx_btn")
        Assert.Equal("Gift Card Balance: $50", Find(Of Label)("Label6").Text)
        Assert.Equal("Reward Points: 50 (Cash Value: $50)", Find(Of Label)("Label7").Text)
        NextSecond()
        Assert.Equal({"Transaction completed successfully!"}, Charge("20", 0, "0", -1))
        Assert.Equal("Gift Card Balance: $30 / Reward Points: 50 (Cash Value: $50)", Check(CARD))
        NextSecond()
        ' A credit of 10 with 10 added points takes the balance from 30 to 40 and the points from
        ' 50 to 60.
        Assert.Equal({"Transaction completed successfully!"}, Charge("10", 1, "10", 0))
        Assert.Equal("Gift Card Balance: $40 / Reward Points: 60 (Cash Value: $60)", Check(CARD))
        NextSecond()
        Assert.Equal({"Transaction completed successfully!"}, Charge("0", -1, "25", 1))
        Assert.Equal("Gift Card Balance: $40 / Reward Points: 35 (Cash Value: $35)", Check(CARD))
        Press("rst_btn")
        Assert.Equal("", Find(Of TextBox)("giftcard_no").Text)
        Assert.Equal("Gift Card Balance:", Find(Of Label)("Label6").Text)
        Assert.False(Find(Of Button)("charge_btn").Enabled)
    End Sub

    <Fact>
    Public Sub ChargeRules()
        Login("admin", "admin")
        Activate(CARD, "50")
        Check(CARD)
        Assert.Equal({"Please specify transaction type. Select Debit if you charge the card and Credit to add to card."}, Charge("10", -1, "0", -1))
        Assert.Equal({"Please specify an amount for the transaction."}, Charge("0", 0, "0", -1))
        Assert.Equal({"You've got to be kidding me!"}, Charge("0", -1, "0", -1))
        Assert.Equal({"You cannot add reward points when you debit a gift card. Only when a customer adds credit to gift card you can add reward points."}, Charge("10", 0, "5", 0))
        ' The most a card may hold is 500, so a card holding 50 can take at most 500 - 50 = 450
        ' more, and 480 is refused.
        Assert.Contains("Invalid value for gift card credit. Maximum possible credit is: 450", Charge("480", 1, "0", -1))
        ' Answering No to the overdraft question cancels the debit of 80 against a balance of 50.
        Assert.StartsWith("Debit charge is greater than gift card available balance.", Charge("80", 0, "0", -1, DialogResult.No).Single())
        Assert.Equal(2, Charge("10", -1, "80", 1, DialogResult.OK, DialogResult.Yes).Count)
        Assert.Single(processor.get_balance("select * from gifttrxn").Rows)
        NextSecond()
        ' Once it is confirmed with Yes, the debit of 80 empties the balance to $0 rather than
        ' -30. The points stay at 50.
        Assert.Equal(2, Charge("80", 0, "0", -1, DialogResult.Yes).Count)
        Assert.Equal("Gift Card Balance: $0 / Reward Points: 50 (Cash Value: $50)", Check(CARD))
    End Sub

    <Fact>
    Public Sub TrialEndsAtFiveCards()
        ' The four cards 1001 to 1004 go straight into the table, so activating CARD makes five.
        For n As Integer = 1 To 4
            processor.add_card("insert into card(card_no,card_status) VALUES('100" & n & "','Active')")
        Next
        Login("admin", "admin")
        Assert.Equal({"Gift card was activated successfully. Available amount:$50."}, Activate(CARD, "50"))
        ' check_registered always answers False, so a sixth card is refused and the count stays at
        ' five.
        Assert.Equal({"Your trial period is over"}, Activate("1006", "50"))
        Assert.Equal(5, processor.records_count())
        Logout()
        ' Once the trial is over, login itself fails, leaving the status logged out and tab 1
        ' disabled.
        Assert.Equal("Your trial period is over", Login("admin", "admin")(0))
        Assert.Equal("Status: Not Logged in", Status("login_status").Text)
        Assert.False(Tab(1).Enabled)
    End Sub

End Class
