''' <summary>The database rules that the jobs rest on, through processor's and Form1's own code.</summary>
Public Class DatabaseTests
    Inherits FormTest

    ''' <summary>
    ''' Writes a card row straight through processor.add_card with both timestamps set to now and
    ''' zero initial amount and points. This lets a test lay down exact rows without the Activate
    ''' button.
    ''' </summary>
    Private Shared Sub StoreCard(ByVal card As String)
        processor.add_card("insert into card(card_no,card_status,card_activated,card_upadte,card_initial,card_point,card_notes) VALUES('" & card & "','Active','" & DateTime.Now & "','" & DateTime.Now & "',0,0,'')")
    End Sub

    <Fact>
    Public Sub BalanceIsTheNewestTransactionsAcrossDaysMonthsAndYears()
        StoreCard("1001")
        ' The three rows are stored out of order. Id 1 has the latest date, id 2 lies across a
        ' year boundary, and id 3 is both the highest id and the last one inserted. The check
        ' below therefore expects the newest date to decide the balance, not the id or the insert
        ' order.
        StoreTransaction(1, "1001", New DateTime(2026, 2, 1, 9, 0, 0), 40, 4)
        StoreTransaction(2, "1001", New DateTime(2025, 12, 31, 18, 0, 0), 10, 1)
        StoreTransaction(3, "1001", New DateTime(2026, 1, 9, 12, 0, 0), 20, 2)
        Login("admin", "admin")
        Assert.Equal("Gift Card Balance: $40 / Reward Points: 4 (Cash Value: $4)", Check("1001"))
    End Sub

    <Fact>
    Public Sub TotalsTakeEachCardsLastStoredBalance()
        StoreCard("1001")
        StoreCard("1002")
        ' All of these rows share roughly the same time, so each card's last stored row counts.
        ' That is 1001 at 20/60, 1002 at 35/35 and 1003 at 0/0. This gives 20 + 35 + 0 = 55
        ' dollars and 60 + 35 + 0 = 95 points.
        StoreTransaction(1, "1001", DateTime.Now, 50, 50)
        StoreTransaction(2, "1002", DateTime.Now, 30, 30)
        StoreTransaction(3, "1001", DateTime.Now, 20, 60)
        StoreTransaction(4, "1002", DateTime.Now, 35, 35)
        StoreCard("1003")
        StoreTransaction(5, "1003", DateTime.Now, 10, 10)
        StoreTransaction(6, "1003", DateTime.Now, 0, 0)
        Login("admin", "admin")
        OpenTab(2)
        Assert.Equal("Total Gift Cards Value : $55", Find(Of Label)("Label20").Text)
        Assert.Equal("Total Reward Points : 95 (Cash value : $95)", Find(Of Label)("Label21").Text)
    End Sub

    <Fact>
    Public Sub SecondCardWithTheSameNumberIsRefused()
        Dim card As String = "insert into card(card_no,card_status) VALUES('1001','Active')"
        ' The duplicate insert is expected to return 0 affected rows instead of throwing. The card
        ' table keeps a single row.
        Assert.Equal(1, processor.add_card(card))
        Assert.Equal(0, processor.add_card(card))
        Assert.Equal(1, processor.records_count())
    End Sub

End Class
