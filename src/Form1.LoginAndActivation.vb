' Handles the main form's login, trial and registration gating, gift card activation and balance
' lookup. On load, a machine key built from the processor ID and disk serial decides whether
' ActivateNow shows. Every tab after the first stays disabled until login_Click accepts the
' credentials and enables tabs by role. Activation checks the card fields, inserts a card row and
' then an opening Credit transaction. Balance lookup reads the newest transaction for a card. The
' role kept in user_level after login is written into transactions and also gates the admin tabs.
Imports System.math
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every close path, including exit_btn's Me.Close, passes through this confirmation; answering
    ''' No sets Cancel so the form stays open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure you want to exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            System.Windows.Forms.Help.ShowHelpIndex(Me, HelpProvider1.HelpNamespace)
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The key is the processor ID followed by the disk serial, reversed as one string: IDs
        ' "ABC" and "123" give "321CBA". check_status builds the same key, so the two must stay in
        ' step.
        Dim seek As String = Reverse((clsComputerInfo.GetProcessorId + clsComputerInfo.GetHDSerial))

        If check_registered(seek) = False Then
            ActivateNow.Visible = True

        Else
            ActivateNow.Visible = False

        End If

        ' Tabs 1 to 3 and TableLayoutPanel3 stay disabled until a successful login; login_Click
        ' re-enables them by role.
        TabControl1.Controls.Item(1).Enabled = False
        TabControl1.Controls.Item(2).Enabled = False
        TabControl1.Controls.Item(3).Enabled = False
        TableLayoutPanel3.Enabled = False
        login_status.Text = "Status: Not Logged in"
        user_name.Focus()
        user_name.SelectAll()
    End Sub

    Public Function check_status() As Boolean
        Dim seek As String = Reverse((clsComputerInfo.GetProcessorId + clsComputerInfo.GetHDSerial))

        ' And evaluates both sides, so records_count runs even on a registered machine. Only an
        ' unregistered machine with 5 or more records is refused: unregistered with 4 gives True,
        ' unregistered with 5 gives False, and a registered machine gives True.
        If check_registered(seek) = False And records_count() >= 5 Then
            Return False

        End If

        Return True

    End Function

    Private Function Reverse(ByVal text As String) As String
        Return StrReverse(text)
    End Function

    Private Sub login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles login.Click

        ' The trial message clears the fields but does not leave the handler; the emptied username
        ' then stops the login at the next check.
        If Not check_status() Then
            user_name.ResetText()
            passcode.ResetText()
            MessageBox.Show("Your trial period is over", "Trial")

        End If

        If user_name.Text.Length = 0 Then
            MessageBox.Show("Please enter username!", "No Username", MessageBoxButtons.OK, MessageBoxIcon.Error)
            user_name.Focus()
            user_name.SelectAll()
            Exit Sub

        End If

        If passcode.Text.Length = 0 Then
            MessageBox.Show("Please enter password!", "No Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
            passcode.Focus()
            passcode.SelectAll()
            Exit Sub

        End If


        ' An empty result means the credentials were rejected; any other value is the user's role
        ' and is kept in user_level.
        Dim result As String = get_user(user_name.Text, passcode.Text)
        If result <> "" Then
            user_level = result
            login_status.Text = "Status: Logged in as " & result
            user_name.ResetText()
            passcode.ResetText()
            user_name.Visible = False
            passcode.Visible = False
            login.Visible = False

            ' Only the exact string "Admin" unlocks tab 3; every other role gets tabs 1 and 2 and
            ' the panel.
            If result = "Admin" Then
                TabControl1.Controls.Item(1).Enabled = True
                TabControl1.Controls.Item(2).Enabled = True
                TabControl1.Controls.Item(3).Enabled = True
                TableLayoutPanel3.Enabled = True
                swipe.Focus()
                swipe.SelectAll()

            Else
                TabControl1.Controls.Item(1).Enabled = True
                TabControl1.Controls.Item(2).Enabled = True
                TableLayoutPanel3.Enabled = True
                swipe.Focus()
                swipe.SelectAll()
            End If

        Else
            MessageBox.Show("Invalid Login information!", "Login Faild", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    Private Sub exit_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exit_btn.Click
        Me.Close()

    End Sub

    Private Sub swipe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swipe.TextChanged
        ' The caret is the sign that a swipe has delivered card data; until one appears, the text
        ' is left alone. Each later change that still contains a caret re-parses the whole text.
        If swipe.Text.LastIndexOf("^") >= 0 Then
            card_no.Text = parse_card(swipe.Text)
            swipe.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes the opening Credit row for a newly activated card; its balance and points columns
    ''' carry the full activation amount and points, which check_balance later reads back as the
    ''' newest row.
    ''' </summary>
    Private Sub set_transaction()
        Dim trx_id As Double
        trx_id = make_trx_no()
        ' Quotes in the card number and user are doubled for SQL string literals; Val turns the
        ' amount and points text into numbers, giving 0 when the text does not start with one.
        Dim trx_sql As String = "insert into gifttrxn([trns_id],[trns_card],[trns_amount],[trns_type],[trns_user],[trns_date],[trns_balance],[trns_point])" & _
        "VALUES(" & trx_id & ",'" & Replace(card_no.Text, "'", "''") & "'," & Val(card_amount.Text) & ",'Credit','" & Replace(user_level, "'", "''") & "','" & DateTime.Now & "'," & Val(card_amount.Text) & "," & Val(card_points.Text) & ")"
        add_card(trx_sql)
    End Sub


    Private Sub activate_gift()
        If card_no.Text.Length <= 0 Then
            MessageBox.Show("Please enter card number or swipe it!", "No Card number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            swipe.Focus()
            swipe.SelectAll()
            Exit Sub

        End If
        ' Val reads the leading number, so "25.50" gives 25.5 and an empty box gives 0, which is
        ' rejected whenever MIN is above 0.
        If Val(card_amount.Text) < MIN Or Val(card_amount.Text) > MAX Then
            MessageBox.Show("Please enter a valid amount for the card value between $" & MIN & " and $" & MAX & "!", "No Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
            card_amount.Focus()
            card_amount.SelectAll()
            Exit Sub

        End If
        ' Points come from the amount: with an amount of 50 and an EXCHANGE of 2 the field shows
        ' 100. This must run before the inserts, which read card_points.Text.
        card_points.Text = Val(card_amount.Text) * EXCHANGE
        ' A False result from active_inactive cancels activation and resets the form through
        ' Button2 without inserting anything.
        If Not active_inactive(card_no.Text) Then
            Button2.PerformClick()
            Exit Sub

        End If

        Dim card_sql As String = "insert into card(card_no,card_status,card_activated,card_upadte,card_initial,card_point,card_notes)" & _
        "VALUES('" & Replace(card_no.Text, "'", "''") & "','Active','" & DateTime.Now & "','" & DateTime.Now & "'," & Val(card_amount.Text) & "," & Val(card_points.Text) & _
        ",'" & Replace(card_notes.Text, "'", "''") & "')"

        Dim added As Long

        added = add_card(card_sql)
        ' The transaction row is written only after the card row insert reports a row added. A
        ' result of 0 or less is treated as a failed activation.
        If added > 0 Then
            set_transaction()
            MessageBox.Show("Gift card was activated successfully. Available amount:$" & card_amount.Text & ".", "Activation Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Button2.PerformClick()

        End If

        If added <= 0 Then
            MessageBox.Show("An error occured while activation was in progress. Please check the account number and also make sure that card has not been already activated.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Returns the activation tab to its empty state with zero amount and points, and puts focus
    ''' back in the swipe box for the next card.
    ''' </summary>
    Private Sub reset_activate()
        card_no.ResetText()
        card_amount.Text = "0.00"
        card_points.Text = "0"
        card_notes.ResetText()
        swipe.ResetText()
        swipe.Focus()

    End Sub

    Private Sub activate_btn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activate_btn.Click
        ' Unlike login, the trial check here stops the handler before any insert.
        If Not check_status() Then
            MessageBox.Show("Your trial period is over", "Trial")
            Exit Sub
        End If
        activate_gift()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Selecting tab 1 resets it through rst_btn's handler so a previous card's details do not
        ' linger.
        If TabControl1.SelectedIndex = 1 Then
            rst_btn.PerformClick()

        End If
        If TabControl1.SelectedIndex = 0 Then
            swipe.Focus()
            swipe.SelectAll()
        End If

        ' Tab 2 and tab 3 content loads only for Admin; other roles can select tab 2, but its
        ' lists are not refreshed here.
        If TabControl1.SelectedIndex = 2 AndAlso user_level = "Admin" Then
            Dim cards As DataTable
            ' The first column of each row is listed: ListBox1 gets only active cards and ListBox5
            ' every card.
            cards = get_all_cards(" where card_status='Active'")
            ListBox1.Items.Clear()
            If Not cards Is Nothing Then
                Dim row As DataRow
                For Each row In cards.Rows
                    ListBox1.Items.Add(row(0))

                Next
            End If
            cards = get_all_cards("")
            ListBox5.Items.Clear()
            If Not cards Is Nothing Then
                Dim row As DataRow
                For Each row In cards.Rows
                    ListBox5.Items.Add(row(0))

                Next
            End If

            If ListBox5.Items.Count > 0 Then
                ListBox5.SelectedIndex = 0

            End If

            ' Totals are computed only when at least one active card exists; otherwise the detail
            ' lists are cleared and the labels go back to their bare captions, so old figures are
            ' not shown.
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
                show_total()
                show_total_points()
                Label24.Text = "Total number of Active Gift Cards: " & ListBox1.Items.Count

            Else
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()
                Label20.Text = "Total Gift Cards Value : $"
                Label24.Text = "Total number of Active Gift Cards: " & ListBox1.Items.Count
                Label21.Text = "Total Reward Points : "
                Label22.Text = "Gift Card Balance: $"
                Label23.Text = "Reward Points:"

            End If


        End If
        If TabControl1.SelectedIndex = 3 AndAlso user_level = "Admin" Then
            list_users(ListBox6)
            ' The settings boxes show the values read from the application configuration each time
            ' this tab is selected.
            minimum.Text = ConfigurationManager.AppSettings("MIN")
            maximum.Text = ConfigurationManager.AppSettings("MAX")
            rewardex.Text = ConfigurationManager.AppSettings("EXCHANGE")

        End If
    End Sub

    Private Sub swipe2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swipe2.TextChanged
        ' InStr returns a 1-based position, so > 0 means the caret is present, the same test
        ' swipe_TextChanged makes with LastIndexOf >= 0.
        If InStr(swipe2.Text, "^") > 0 Then
            giftcard_no.Text = parse_card(swipe2.Text)
            swipe2.Focus()
        End If

    End Sub
    Private Sub trx_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trx_btn.Click
        ' An empty card number or an inactive card resets the tab; only a non-empty active card
        ' goes on to the balance lookup.
        If Not giftcard_no.Text = "" Then
            If Not gift_card_active(giftcard_no.Text) Then
                rst_btn.PerformClick()
                Exit Sub
            End If
            check_balance(giftcard_no.Text, Label6, Label7, True)

        Else
            rst_btn.PerformClick()

        End If
    End Sub

    ''' <summary>
    ''' Fills the two labels from the card's most recent transaction and, when showit is True, moves
    ''' focus to the charge amount. A Nothing table is taken as no such card and leaves charge_btn
    ''' and the card field unchanged.
    ''' </summary>
    Private Sub check_balance(ByVal id As String, ByVal balance_label As Label, ByVal points_label As Label, ByVal showit As Boolean)
        Dim sql As String
        Dim dt As DataTable
        sql = "select * from gifttrxn where trns_card='" & Replace(id, "'", "''") & "' ORDER BY trns_date DESC"

        dt = get_balance(sql)
        If dt Is Nothing Then
            MessageBox.Show("No gift card with this number found. Make sure that card is active and re-enter the gift card or swipe it and try again.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            swipe2.Focus()
            Exit Sub

        End If
        ' Once a card is found, charging is enabled and the card number is locked, so the charge
        ' applies to the card just looked up.
        charge_btn.Enabled = True
        giftcard_no.ReadOnly = True
        ' Rows are sorted newest first, so row 0 holds the current balance. Columns are read by
        ' position: 6 and 7 match where trns_balance and trns_point sit in set_transaction's
        ' column list.
        gc_balance = dt.Rows(0).Item(6).ToString
        reward_points = dt.Rows(0).Item(7).ToString
        balance_label.Text = "Gift Card Balance: $" & gc_balance
        ' The cash value multiplies the points by EXCHANGE: 100 points with an EXCHANGE of 0.5
        ' shows $50.
        points_label.Text = "Reward Points: " & reward_points & " (Cash Value: $" & reward_points * EXCHANGE & ")"
        If showit = True Then
            charge_amount.Focus()
            charge_amount.SelectAll()

        End If

    End Sub

End Class
