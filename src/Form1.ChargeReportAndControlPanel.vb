Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a card lookup has filled gc_balance and reward_points. It validates through
    ''' do_process, turns the entered amount and points into signed changes, and writes one gifttrxn
    ''' row holding the new running totals. Later lookups read those totals from the newest row.
    ''' </summary>
    Private Sub charge_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles charge_btn.Click
        Dim amount As Double = 0
        Dim points As Long = 0
        Dim amount_change As Double = 0
        Dim points_change As Long = 0
        Dim trx_no As Double
        Dim trx_sql As String = Nothing
        Dim added As Int64

        ' The number is taken before validation, so it is drawn even when do_process rejects the
        ' entry and nothing is inserted.
        trx_no = transactions.make_trx_no

        ' do_process can rewrite charge_amount.Text and charge_points.Text, for example capping a
        ' debit to the balance. The reads below therefore see the adjusted values.
        If do_process() Then

            ' Charge type index 0 subtracts and index 1 adds. The Val guard leaves the change at 0
            ' for empty or zero text, so the balance is carried over unchanged.
            If (charge_type.SelectedIndex = 0) And (Val(charge_amount.Text) > 0) Then
                amount_change = -CDec(Me.charge_amount.Text)
            End If

            If (charge_type.SelectedIndex = 1) And (Val(charge_amount.Text) > 0) Then
                amount_change = CDec(Me.charge_amount.Text)
            End If

            ' Points type index 1 deducts and index 0 adds. Val returns a Double, which is rounded
            ' when stored in the Long points_change.
            If (points_type.SelectedIndex = 1) And (Val(charge_points.Text) > 0) Then
                points_change = -Val(charge_points.Text)
            End If

            If (points_type.SelectedIndex = 0) And (Val(charge_points.Text) > 0) Then
                points_change = Val(charge_points.Text)
            End If

            ' The new running balance, for example 40 with a debit of 15 gives 25, and a credit of
            ' 15 gives 55.
            amount = gc_balance + amount_change

            points = reward_points + points_change

            ' trns_amount stores the entered amount without a sign, and the direction goes in
            ' trns_type as the selected item's text. trns_balance and trns_point store the new
            ' totals, which is what check_balance and check_balance_zero later read from the
            ' newest row. Quotes in the card number and user are doubled to keep the literals
            ' intact.
            trx_sql = "insert into gifttrxn" & _
            "([trns_id],[trns_card],[trns_amount],[trns_type],[trns_user],[trns_date],[trns_balance],[trns_point])" & _
            "VALUES(" & trx_no & ",'" & Replace(Me.giftcard_no.Text, "'", "''") & "'," & CDec(Me.charge_amount.Text) & ",'" & charge_type.SelectedItem & "','" & Replace(user_level, "'", "''") & "','" & Date.Now & "'," & amount & "," & points & ")"

            ' add_card runs the statement, and a result above 0 is taken as rows written.
            added = processor.add_card(trx_sql)
            If added > 0 Then
                MessageBox.Show("Transaction completed successfully!", "Done", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
                ' On success the form is reset, which clears giftcard_no. The trx_btn click below
                ' then finds the box empty and just resets again. On failure the box still holds
                ' the card, so trx_btn reloads its balance.
                rst_btn.PerformClick()
            End If

            trx_btn.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Runs every check in turn without stopping early, so one click can raise several messages.
    ''' good starts True and any failing check sets it False. Some checks also rewrite fields or
    ''' selections so the next click can pass.
    ''' </summary>
    Private Function do_process() As Boolean
        Dim result As DialogResult
        Dim good As Boolean = True

        ' A debit above the balance can be capped to the balance. For example, with a balance of
        ' 30 and a debit of 50, answering Yes writes 30 into the field and the charge brings the
        ' card to 0 in the same click.
        If Val(charge_amount.Text) > 0 And Val(charge_amount.Text) > gc_balance And charge_type.SelectedIndex = 0 Then
            result = MessageBox.Show("Debit charge is greater than gift card available balance. Do you want to apply gift card balance to this charge?", "Insufficient Fund", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = Windows.Forms.DialogResult.Yes Then
                charge_amount.Text = CStr(gc_balance)
                good = True
            Else
                charge_amount.Focus()
                charge_amount.SelectAll()
                good = False
            End If
        End If

        If Val(charge_amount.Text) > 0 And charge_type.SelectedIndex < 0 Then

            MessageBox.Show("Please specify transaction type. Select Debit if you charge the card and Credit to add to card.", "No Type", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            charge_type.Focus()
            good = False

        End If

        ' Covers a type chosen with an empty or zero amount, the reverse of the previous check.
        If Val(charge_amount.Text) <= 0 And charge_type.SelectedIndex >= 0 Then
            MessageBox.Show("Please specify an amount for the transaction.", "No Amount", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            charge_type.Focus()
            good = False

        End If

        ' A points deduction above the available points is capped the same way, and answering Yes
        ' leaves good unchanged.
        If Val(charge_points.Text) > 0 And Val(charge_points.Text) > reward_points And points_type.SelectedIndex = 1 Then
            result = MessageBox.Show("Reward deduction is greater than availabe reward points. Do you want to apply reward points balance to this charge?", "Insufficient Points", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = Windows.Forms.DialogResult.Yes Then
                charge_points.Text = CStr(reward_points)
            Else
                charge_points.Focus()
                charge_points.SelectAll()
                good = False
            End If
        End If


        If Val(charge_points.Text) > 0 And points_type.SelectedIndex < 0 Then
            MessageBox.Show("Please specify transaction type. Select Use if you charge the card and the Add option to add reward points.", "No Type", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            points_type.Focus()
            good = False
        End If

        ' A negative value with a type chosen fails here and again in the negative-points check
        ' further down.
        If Val(charge_points.Text) < 0 And points_type.SelectedIndex >= 0 Then
            MessageBox.Show("Please specify a value.", "No Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            points_type.Focus()
            good = False
        End If

        ' The charge amount must lie between 0 and MAX inclusive.
        If Val(charge_amount.Text) < 0 Or Val(charge_amount.Text) > MAX Then
            MessageBox.Show("Invalid entry for charge amount.", "Invalid Amount", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
            charge_amount.Focus()
            charge_amount.SelectAll()
            good = False
        End If
        ' This fires only when both amounts are zero and neither type is chosen.
        If Val(charge_amount.Text) = 0 AndAlso Val(charge_points.Text) = 0 AndAlso charge_type.SelectedIndex < 0 AndAlso points_type.SelectedIndex < 0 Then
            MessageBox.Show("You've got to be kidding me!", "No Entries", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            charge_amount.Focus()
            charge_amount.SelectAll()
            good = False
        End If

        If Val(charge_points.Text) < 0 Then
            MessageBox.Show("Invalid entry for reward points.", "Invalid Amount", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
            charge_points.Focus()
            charge_points.SelectAll()
            good = False
        End If

        ' Adding points is limited by their cash value. For example, with MAX 500, EXCHANGE 2 and
        ' 200 points held, the held points are worth 400. Adding 60 would reach 520, so
        ' possible_points = 500 / 2 - 200 = 50.
        If points_type.SelectedIndex = 0 Then
            If Val(charge_points.Text) * EXCHANGE + reward_points * EXCHANGE > MAX Then
                Dim possible_points As Long = MAX / EXCHANGE - reward_points
                MessageBox.Show("Invalid value for reward points. Maximum reward points is: " & possible_points, "Invalid Reward Points", _
                                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                charge_points.Focus()
                charge_points.SelectAll()
                good = False
            End If
        End If

        ' A credit may not lift the balance past MAX. For example, with MAX 500 and a balance of
        ' 450, a credit of 80 is rewritten to 50, but good stays False so the capped value needs
        ' another click.
        If charge_type.SelectedIndex = 1 Then
            If Val(Me.charge_amount.Text) + gc_balance > MAX Then
                Dim possible_credit As Decimal = MAX - gc_balance
                MessageBox.Show("Invalid value for gift card credit. Maximum possible credit is: " & possible_credit, "Invalid Credit Amount", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.charge_amount.Text = possible_credit
                charge_amount.Focus()
                charge_amount.SelectAll()
                good = False
            End If
        End If

        ' A debit cannot be paired with adding points. The points type is switched to deduct, and
        ' the click still fails.
        If charge_type.SelectedIndex = 0 And points_type.SelectedIndex = 0 Then
            MessageBox.Show("You cannot add reward points when you debit a gift card. Only when a customer adds credit to gift card you can add reward points.", "No Reward allowed", _
                                          MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            points_type.SelectedIndex = 1
            good = False
        End If

        ' The text is compared numerically with the amount times EXCHANGE. With an amount of 50
        ' and EXCHANGE 2, at most 100 points may be added, and the field is rewritten to that cap.
        If Me.charge_points.Text > Val(Me.charge_amount.Text) * EXCHANGE AndAlso points_type.SelectedIndex = 0 Then
            MessageBox.Show("Maximum allowed reward points is: " & Val(Me.charge_amount.Text) * EXCHANGE, "Invalid Reward Points", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.charge_points.Text = Val(Me.charge_amount.Text) * EXCHANGE
            charge_points.Focus()
            charge_points.SelectAll()
            good = False
        End If


        Return good
    End Function

    Private Sub rst_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rst_btn.Click
        reset_form()
    End Sub
    ''' <summary>
    ''' Returns the charge tab to its pre-lookup state. charge_btn is disabled and giftcard_no
    ''' unlocked until check_balance enables them again. gc_balance and reward_points keep their
    ''' last values until the next lookup refreshes them.
    ''' </summary>
    Private Sub reset_form()
        giftcard_no.ResetText()
        swipe2.ResetText()
        charge_amount.Text = "0.00"
        charge_type.SelectedIndex = -1
        charge_points.Text = 0
        points_type.SelectedIndex = -1
        Label6.Text = "Gift Card Balance:"
        Label7.Text = "Reward Points:"
        Label12.Text = "Cash Value:$ "
        charge_btn.Enabled = False
        giftcard_no.ReadOnly = False
        swipe2.Focus()

    End Sub

    ''' <summary>
    ''' Shows the points a new card will receive on the activation tab. The amount times EXCHANGE is
    ''' recomputed again when activating.
    ''' </summary>
    Private Sub card_amount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles card_amount.Leave
        card_points.Text = Val(card_amount.Text) * EXCHANGE
    End Sub

    ''' <summary>
    ''' The cash value label is refreshed only for a positive value, so zero or negative input
    ''' leaves the previous text.
    ''' </summary>
    Private Sub charge_points_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles charge_points.Leave
        If Val(charge_points.Text) > 0 Then
            Label12.Text = "Cash Value:$ " & Val(charge_points.Text) * EXCHANGE
        End If
    End Sub

    ''' <summary>
    ''' Choosing Credit fills in points as the amount times EXCHANGE and selects the add option.
    ''' Choosing Debit leaves the points fields as they are.
    ''' </summary>
    Private Sub charge_type_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles charge_type.SelectedIndexChanged
        If charge_type.SelectedIndex = 1 Then
            Me.charge_points.Text = Val(Me.charge_amount.Text) * EXCHANGE
            If Val(charge_points.Text) > 0 Then
                Label12.Text = "Cash Value:$ " & Val(charge_points.Text) * EXCHANGE
            End If
            points_type.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Every user created here gets the Cashier level. The password goes through
    ''' processor.hash_password before it is stored, and the username has its quotes doubled.
    ''' </summary>
    Private Sub adduser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adduser.Click
        Dim new_sql As String = Nothing

        If check_new_user() Then
            Dim added As Int64
            new_sql = "insert into client (userid,user_password,user_level)" & _
                                                 "values('" & Replace(Me.uname.Text, "'", "''") & "','" & processor.hash_password(Me.upassword.Text) & "','Cashier')"


            added = processor.add_card(new_sql)
            If added > 0 Then
                MessageBox.Show("A new user was added as: " & Me.uname.Text & " , successfully.", "Success", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
            Else
                MessageBox.Show("An error occured while new user was being added. Please try again later.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The ElseIf chain reports only the first failing check. The confirmation is compared after
    ''' UCase, so two entries differing only in letter case match. The duplicate test passes the
    ''' upper-cased name to check_user.
    ''' </summary>
    Function check_new_user() As Boolean
        check_new_user = True
        If uname.Text.Length <= 0 Then
            MessageBox.Show("Please enter a username.", "No username", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            uname.Focus()
            uname.SelectAll()
            check_new_user = False
        ElseIf upassword.Text.Length <= 0 Then
            MessageBox.Show("Please enter a password.", "No Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            upassword.Focus()
            upassword.SelectAll()
            check_new_user = False
        ElseIf UCase(urepass.Text) <> UCase(upassword.Text) Then
            MessageBox.Show("Password confirmation failed. Please enter same password in both boxes.", "No Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            urepass.Focus()
            urepass.SelectAll()
            check_new_user = False
        ElseIf uname.Text.Length > 0 AndAlso processor.check_user(UCase(uname.Text)) > 0 Then
            MessageBox.Show("This username already exists. Please choose another one!", "Duplicate user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            uname.Focus()
            uname.SelectAll()
            check_new_user = False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' TextBox1 holds the username, TextBox2 the current password and TextBox3 the new one. The
    ''' checks run in an ElseIf chain, so only the first failure is shown, and the user must already
    ''' exist according to check_user.
    ''' </summary>
    Public Function check_update_user() As Boolean
        check_update_user = True
        If TextBox1.Text.Length <= 0 Then
            MessageBox.Show("Please enter your username.", "No username", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Focus()
            TextBox1.SelectAll()
            check_update_user = False
        ElseIf TextBox2.Text.Length <= 0 Then
            MessageBox.Show("Please enter your current password.", "No Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox2.Focus()
            TextBox2.SelectAll()
            check_update_user = False
        ElseIf TextBox3.Text.Length <= 0 Then
            MessageBox.Show("Please enter your new password.", "No Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox3.Focus()
            TextBox3.SelectAll()
            check_update_user = False
        ElseIf TextBox1.Text.Length > 0 AndAlso processor.check_user(UCase(TextBox1.Text)) <= 0 Then
            MessageBox.Show("Invalid username! Please try again.", "Invalid user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox1.Focus()
            TextBox1.SelectAll()
            check_update_user = False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Fills the report view for the selected card: transactions into ListBox2, rewards into
    ''' ListBox3 and notes into TextBox4. Columns are read by position, so a change to the column
    ''' order of the detail queries shifts what is listed.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex >= 0 Then
            Dim trnx_det As DataTable = processor.get_cards_detail(ListBox1.SelectedItem)
            Dim reward_det As DataTable = processor.get_rewards_detail(ListBox1.SelectedItem)
            Dim lin As DataRow

            ListBox2.Items.Clear()
            ListBox3.Items.Clear()

            Me.TextBox4.Text = processor.get_notes(ListBox1.SelectedItem)

            If Not trnx_det Is Nothing Then

                For Each lin In trnx_det.Rows
                    ListBox2.Items.Add(lin(2) & vbTab & lin(3) & vbTab & lin(5))
                Next
            End If

            If Not reward_det Is Nothing Then
                For Each lin In reward_det.Rows
                    ListBox3.Items.Add(lin(7) & vbTab & lin(5))
                Next
            End If

            ' showit False keeps focus in the list. check_balance still overwrites gc_balance and
            ' reward_points, enables charge_btn and locks giftcard_no as a side effect.
            check_balance(ListBox1.SelectedItem, Label22, Label23, False)
        End If


    End Sub

    ''' <summary>
    ''' Sums column 0 of total_gift_value over rows whose card number in column 1 passes
    ''' gift_card_active. One status query runs per row. When the table is Nothing, Label20 keeps
    ''' its previous text.
    ''' </summary>
    Private Sub show_total()
        Dim lin As DataRow

        Dim card_total_no As Decimal = 0
        Dim ac_trn As DataTable

        ac_trn = processor.total_gift_value
        If Not ac_trn Is Nothing Then
            For Each lin In ac_trn.Rows
                If processor.gift_card_active(lin(1).ToString) Then
                    card_total_no = card_total_no + Val(lin(0))
                End If
            Next
            Label20.Text = "Total Gift Cards Value : $" & card_total_no
        End If

    End Sub
    Private Sub show_total_points()
        Dim lin As DataRow
        Dim rew_total_no As Decimal = 0
        Dim ac_trn As DataTable

        ac_trn = processor.total_points_value
        If Not ac_trn Is Nothing Then
            For Each lin In ac_trn.Rows
                If processor.gift_card_active(lin(1).ToString) Then
                    rew_total_no = rew_total_no + Val(lin(0))
                End If
            Next
            ' The cash value is the point total times EXCHANGE. For example, 300 points with
            ' EXCHANGE 2 shows 600.
            Label21.Text = "Total Reward Points : " & rew_total_no & " (Cash value : $" & CDbl(rew_total_no * EXCHANGE) & ")"
        End If

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim new_sql As String = Nothing

        If check_update_user() Then
            Dim added As Int64
            ' The current password must pass get_user, the same check as login, before the new
            ' hash is written. If it fails, added stays 0 and the failure message is shown.
            If processor.get_user(TextBox1.Text, TextBox2.Text) <> "" Then
                new_sql = "update client set user_password='" & processor.hash_password(TextBox3.Text) & "' where userid='" & Replace(TextBox1.Text, "'", "''") & "'"
                added = processor.add_card(new_sql)
            End If
            If added > 0 Then
                MessageBox.Show("User account was updated as: " & Me.TextBox1.Text & " , successfully.", "Success", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Information)
            Else
                MessageBox.Show("An error occured while new user was being added. Please try again later.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_active()
    End Sub
    ''' <summary>
    ''' Clears the activation fields but leaves the swipe text selected, so the next swipe replaces
    ''' it.
    ''' </summary>
    Private Sub reset_active()
        card_no.ResetText()

        card_amount.ResetText()
        card_notes.ResetText()
        card_points.ResetText()

        swipe.Focus()
        swipe.SelectAll()
    End Sub

    ''' <summary>
    ''' Logs out by restoring the login controls and locking the same tab positions and panel as at
    ''' startup.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        card_no.ResetText()

        card_amount.ResetText()
        card_notes.ResetText()
        card_points.ResetText()

        user_name.ResetText()
        passcode.ResetText()

        user_name.Visible = True
        passcode.Visible = True
        login.Visible = True

        TabControl1.Controls(1).Enabled = False
        TabControl1.Controls(2).Enabled = False
        TabControl1.Controls(3).Enabled = False

        TableLayoutPanel3.Enabled = False

        login_status.Text = "Status: Not Logged in"

        ' An empty user_level makes the admin-only branches of the tab handler skip their loading.
        user_level = ""
        user_name.Focus()
        user_name.SelectAll()
    End Sub

    ''' <summary>
    ''' Returns True when the number is empty or gift_card_exist returns Nothing. Any existing
    ''' record, active or not, returns False after a message chosen by the status text in column 1.
    ''' </summary>
    Public Function active_inactive(ByVal cno As String) As Boolean
        Dim ac_trx As DataRow = Nothing
        Dim gc_record As DataTable
        active_inactive = True
        If cno <> "" Then

            gc_record = processor.gift_card_exist(cno)
            If Not gc_record Is Nothing Then
                For Each ac_trx In gc_record.Rows

                    If ac_trx(1).ToString = "Active" Then
                        MessageBox.Show("This is an active card. If you need to add credit to the card go to Charge a Card tab, and process the card.", "Active Card Already Exist", _
                                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        active_inactive = False
                    Else
                        MessageBox.Show("This is an inactive card. If you wish to Re-Activate the card go to control panel and process the card.", "Inactive Card Already Exist", _
                                                                              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        active_inactive = False
                    End If

                Next
            End If
        End If

    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' The source path is relative, so it resolves against the current working directory.
            ' The timestamp gives each second's backup its own name in the Personal folder, and
            ' the overwrite flag replaces a file made in the same second.
            File.Copy("cards.mdb", Environment.GetFolderPath( _
           Environment.SpecialFolder.Personal) & Trim("\cards_backup" & Now.ToString("yyyyMMddHHmmss")) & ".mdb", True)
        Catch ex As Exception
            MessageBox.Show("An error occured while a bck file was being saved. Please try again later.", "Backup Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MessageBox.Show("Backup file created successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Returns the newest transaction's balance, or -1 when none is found. Like check_balance, it
    ''' overwrites gc_balance and reward_points from columns 6 and 7 of row 0.
    ''' </summary>
    Public Function check_balance_zero(ByVal id As String) As Decimal
        Dim trans_sql As String
        Dim trans_det As DataTable
        check_balance_zero = 0
        trans_sql = "select * from gifttrxn where trns_card='" & Replace(id, "'", "''") & "' ORDER BY trns_date DESC"
        trans_det = processor.get_balance(trans_sql)

        If trans_det Is Nothing Then
            MessageBox.Show("No gift card with this number found. Make sure that card is active and re-enter the gift card or swipe it and try again.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            check_balance_zero = -1
        Else

            gc_balance = CDbl(trans_det.Rows(0)(6).ToString())
            reward_points = CLng(trans_det.Rows(0)(7).ToString())
            check_balance_zero = CDec(gc_balance)

        End If

    End Function

    Private Sub DeleteCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCardToolStripMenuItem.Click

        ' Deletion is offered only when the latest balance is exactly 0. A card with no
        ' transactions returns -1 and is refused.
        If ListBox5.SelectedIndex >= 0 AndAlso check_balance_zero(ListBox5.SelectedItem) = 0 Then

            If MessageBox.Show("Are you sure you want to delete this card?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Dim deleted As Integer
                ' Only the card row is deleted. The statement leaves the card's gifttrxn rows
                ' untouched.
                Dim del_trx As String = "DELETE from card where card_no='" & Replace(CStr(ListBox5.SelectedItem), "'", "''") & "'"
                deleted = processor.add_card(del_trx)
                If deleted > 0 Then
                    MessageBox.Show("Gift Card Number " & ListBox5.SelectedItem & " was deleted from Database.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The success message above reads SelectedItem before the item is removed from
                    ' the list.
                    ListBox5.Items.RemoveAt(ListBox5.SelectedIndex)
                Else
                    MessageBox.Show("An error occured while Gift Card Number " & ListBox5.SelectedItem & " was being deleted from Database.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            MessageBox.Show("Gift Card has a positive balance. You cannot delete this card. Instead you can inactivate the card.", "Non-Zero Balance", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' Returning here skips ClearSelected, so the refused card stays selected.
            Return

        End If

        ListBox5.ClearSelected()


    End Sub

    ''' <summary>
    ''' Handles both link controls. Any failure to start the browser is swallowed without a message.
    ''' </summary>
    Private Sub NorbetorLnk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorbetorLnk.Click, ActivateNow.Click
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Val gives 0 for empty or non-numeric text, so any blank or non-numeric field fails this
        ' positive-value test.
        If Val(minimum.Text) <= 0 Or Val(maximum.Text) <= 0 Or Val(rewardex.Text) <= 0 Then
            MessageBox.Show("All values are required. Please try again by filling out all fields.", "Error 800", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        set_values()
    End Sub

    ''' <summary>
    ''' Writes the three limits to the config file and refreshes appSettings, so the settings tab
    ''' reads the new values the next time it opens. The shared MIN, MAX and EXCHANGE fields are
    ''' also assigned from the text, so the running session uses them at once.
    ''' </summary>
    Private Sub set_values()
        setconfig.UpdateAppSettings("MIN", minimum.Text)
        setconfig.UpdateAppSettings("MAX", maximum.Text)
        setconfig.UpdateAppSettings("EXCHANGE", rewardex.Text)
        System.Configuration.ConfigurationManager.RefreshSection("appSettings")
        MIN = minimum.Text
        MAX = maximum.Text
        EXCHANGE = rewardex.Text
        MessageBox.Show("Gift and reward parameters were saved successfully.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Lists column 0 of get_all_users, clearing the box first. When the table is Nothing, the box
    ''' stays empty.
    ''' </summary>
    Private Sub list_users(ByVal lb As ListBox)
        Dim users As DataTable = processor.get_all_users
        Dim lin As DataRow

        lb.Items.Clear()
        If Not users Is Nothing Then
            For Each lin In users.Rows
                lb.Items.Add(lin(0))
            Next
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListBox6.SelectedIndex < 0 Then
            MessageBox.Show("Please select a user to delete.", "No User", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you want to delete this user?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            If processor.delete_user(ListBox6.SelectedItem) > 0 Then
                MessageBox.Show("User " & ListBox6.SelectedItem & " was deleted from Database.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("An error occured while user " & ListBox6.SelectedItem & " was being deleted from Database.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' The list is reloaded whether the delete succeeded or not.
            list_users(ListBox6)
        End If
    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged
        If ListBox5.SelectedIndex >= 0 Then
            Dim gc_record As DataTable = processor.gift_card_exist(ListBox5.SelectedItem)
            If Not gc_record Is Nothing Then
                ' Selects the status entry in ListBox4 matching the card's status text in column
                ' 1, so Button4 starts from the current status.
                ListBox4.SelectedItem = gc_record.Rows(0)(1).ToString
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListBox5.SelectedIndex < 0 Or ListBox4.SelectedIndex < 0 Then
            MessageBox.Show("Please select a card and its status.", "No Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If processor.set_card_status(ListBox5.SelectedItem, ListBox4.SelectedItem) > 0 Then
            MessageBox.Show("Gift Card Number " & ListBox5.SelectedItem & " is now " & ListBox4.SelectedItem & ".", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("An error occured while Gift Card Number " & ListBox5.SelectedItem & " was being updated.", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Reruns the tab handler to reload both card lists and the totals. It loads them only
        ' while tab 2 is selected and the user is Admin.
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub PrintViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintViewToolStripMenuItem.Click
        If ListBox1.SelectedIndex < 0 Then
            MessageBox.Show("Please select a card to print.", "No Card", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The document is shown through a preview dialog. Its page content comes from
        ' print_card_report, attached as the PrintPage handler below.
        Dim report As New System.Drawing.Printing.PrintDocument
        Dim preview As New PrintPreviewDialog
        report.DocumentName = "Gift Card " & ListBox1.SelectedItem
        AddHandler report.PrintPage, AddressOf print_card_report
        preview.Document = report
        preview.ShowDialog(Me)
    End Sub

    ' The report of the card selected in ListBox1, as the Report tab shows it.
    Private Sub print_card_report(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Built from the labels and lists that ListBox1's selection already filled, so the
        ' printout matches what the report tab shows.
        Dim text As String = "Gift Card Number: " & ListBox1.SelectedItem & vbCrLf & Label22.Text & vbCrLf & Label23.Text & vbCrLf & vbCrLf & Label17.Text & vbCrLf
        Dim item As Object

        For Each item In ListBox2.Items
            text &= item & vbCrLf
        Next
        text &= vbCrLf & Label18.Text & vbCrLf
        For Each item In ListBox3.Items
            text &= item & vbCrLf
        Next
        text &= vbCrLf & Label37.Text & vbCrLf & TextBox4.Text
        ' DrawString wraps the text inside MarginBounds. HasMorePages is never set, so the report
        ' is one page and anything beyond the margins is cut off.
        e.Graphics.DrawString(text, Me.Font, Brushes.Black, e.MarginBounds)
    End Sub
End Class
