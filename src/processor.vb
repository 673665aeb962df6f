Imports System.Data.OleDb

''' <summary>
''' Every member is Shared and builds its own connection to cards.mdb, runs one statement and closes
''' the connection before a normal return, so nothing is kept between calls. The methods returning a
''' DataTable give the first result table, or Nothing when the query yields no rows.
''' </summary>
Public Class processor

   ''' <summary>
   ''' Runs qry unchanged as a non-query statement and returns the number of rows it affected. Any
   ''' exception is written to the console and turns the result into 0, so 0 means either a failure
   ''' or no row touched.
   ''' </summary>
   Public Shared Function set_user(ByVal qry As String) As Integer

      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim flg As Integer

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbcommand.CommandText = qry
      Console.WriteLine(dbcommand.CommandText)
      Try
         flg = dbcommand.ExecuteNonQuery()

      Catch dba_ex As Exception
         Console.WriteLine(dba_ex.Message)
         ' Closing here leaves the state check below finding the connection closed, so Close is
         ' not called twice.
         If dbcon.State = ConnectionState.Open Then
            dbcon.Close()
         End If
         flg = 0
      End Try
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If
      Return flg
   End Function

   ''' <summary>
   ''' Looks up the card whose card_no equals c and returns the seventh column (index 6) of the
   ''' first match as text, or Nothing when no card matches; a DBNull there gives an empty string.
   ''' </summary>
   Public Shared Function get_notes(ByVal c As String) As String
      Dim notes As String = Nothing
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim dr As DataRow
      Dim cnt As Long

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from card where card_no=?"
      ' OleDb binds ? placeholders by position, not by name; Nothing is sent as an empty string so
      ' the parameter has a value.
      dbcommand.Parameters.AddWithValue("?", If(c, ""))
      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand

      ' Fill returns the number of rows added, which decides between a match and none.
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         dr = ds.Tables(0).Rows(0)
         notes = dr.Item(6).ToString
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If
      Return notes
   End Function

   ''' <summary>
   ''' Returns the access level (index 2) of the client whose userid equals u, but only when p
   ''' hashes to the stored text at index 1; otherwise, or when no client matches, returns Nothing.
   ''' </summary>
   Public Shared Function get_user(ByVal u As String, ByVal p As String) As String
      Dim access_level As String = Nothing
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim dr As DataRow
      Dim cnt As Long

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from client where  userid=?"
      dbcommand.Parameters.AddWithValue("?", If(u, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand

      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         dr = ds.Tables(0).Rows(0)
         ' Passing the stored text makes hash_password reuse its salt, so stored "S:H" comes back
         ' as "S:H" only for the right password; stored text without a colon gets a fresh random
         ' salt and never matches.
         If hash_password(p, dr.Item(1).ToString) = dr.Item(1).ToString Then
            access_level = dr.Item(2).ToString
         End If
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If
      Return access_level
   End Function

#Region "hashes a password"

   ' A password is kept as its salt and its PBKDF2 hash, both in Base64, joined by ":". Given the
   ' stored text, p is hashed again with that salt, so the right password gives the same text.
   Public Shared Function hash_password(ByVal p As String, Optional ByVal stored As String = Nothing) As String
      ' Sixteen bytes, since VB array bounds are inclusive: indices 0 to 15.
      Dim salt(15) As Byte
      Dim kdf As Security.Cryptography.Rfc2898DeriveBytes

      ' True for any text containing a colon; Nothing counts as empty and is false, so a new salt
      ' is drawn. The salt is the part before the first colon and must be valid Base64, or
      ' FromBase64String throws.
      If stored Like "*:*" Then
         salt = Convert.FromBase64String(stored.Split(":"c)(0))
      Else
         Security.Cryptography.RandomNumberGenerator.Create().GetBytes(salt)
      End If
      ' The iteration count and SHA256 must stay the same for every stored password; changing
      ' either makes all existing hashes stop matching.
      kdf = New Security.Cryptography.Rfc2898DeriveBytes(If(p, ""), salt, 100000, Security.Cryptography.HashAlgorithmName.SHA256)
      ' A 16-byte salt and 32-byte key give 24 Base64 characters, a colon and 44 more, 69 in all.
      Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(kdf.GetBytes(32))
   End Function

#End Region

#Region "compputes db record count"

   ''' <summary>
   ''' Counts cards with a non-null card_no, since COUNT of a column skips nulls.
   ''' </summary>
   Public Shared Function records_count() As Integer
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim dt As DataTable
      Dim cnt As Long

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select COUNT(card_no) from card "

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      ' Fill's row count is overwritten by the single aggregate value, parsed from its text: 42
      ' cards give "42", returned as 42. CInt throws OverflowException above Integer.MaxValue.
      cnt = dbadt.Fill(ds)
      dt = ds.Tables(0)
      cnt = CLng(dt.Rows(0).Item(0).ToString)

      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return CInt(cnt)
   End Function

#End Region

#Region "checks for user"
   ''' <summary>
   ''' Returns how many clients have an upper-cased userid equal to u. u is compared as given, so u
   ''' "BOB" finds stored "Bob", while a u containing lowercase letters never matches.
   ''' </summary>
   Public Shared Function check_user(ByVal u As String) As Long
      Dim cnt As Long
      Console.WriteLine(u)
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from client where  UCase(userid)=?"
      dbcommand.Parameters.AddWithValue("?", If(u, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return cnt
   End Function
#End Region


#Region "Add card"
   ''' <summary>
   ''' Runs add_qry with values bound to its ? placeholders in order, so values must list them left
   ''' to right. Returns rows affected, or 0 after logging any exception; set_card_status and
   ''' delete_user go through it.
   ''' </summary>
   Public Shared Function add_card(ByVal add_qry As String, ByVal ParamArray values() As Object) As Integer

      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim flg As Integer

      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbcommand.CommandText = add_qry
      For Each value As Object In values
         dbcommand.Parameters.AddWithValue("?", value)
      Next

      Try
         flg = dbcommand.ExecuteNonQuery()

      Catch dba_ex As Exception
         Console.WriteLine(dba_ex.Message)
         If dbcon.State = ConnectionState.Open Then
            dbcon.Close()
         End If
         flg = 0
      End Try
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If
      Return flg
   End Function
#End Region

#Region "gets balance"

   ''' <summary>
   ''' Runs the caller's query text as is and returns its first result table, or Nothing when it
   ''' yields no rows, so callers must test for Nothing before reading rows.
   ''' </summary>
   Public Shared Function get_balance(ByVal q As String) As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = q

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If

      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)

      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If
      Return tb
   End Function

#End Region

#Region "gets Gift Card Number"

   ''' <summary>
   ''' Returns the card rows whose card_no equals gcn, or Nothing when there are none, so Nothing
   ''' stands for an unknown number.
   ''' </summary>
   Public Shared Function gift_card_exist(ByVal gcn As String) As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from card where card_no=?"
      dbcommand.Parameters.AddWithValue("?", If(gcn, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function
#End Region

#Region "gets all users"

    ''' <summary>
    ''' Returns every client row, or Nothing when the table is empty.
    ''' </summary>
    Public Shared Function get_all_users() As DataTable
        Dim dbcon As New OleDbConnection
        Dim dbcommand As New OleDbCommand
        Dim dbadt As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim tb As DataTable
        Dim cnt As Long
        dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
        dbcommand.Connection = dbcon

        dbcommand.CommandText = "select * from client "

        If dbcon.State = ConnectionState.Closed Then
            dbcon.Open()
        End If
        dbadt.SelectCommand = dbcommand
        cnt = dbadt.Fill(ds)
        If (cnt > 0) Then
            tb = ds.Tables(0)
        Else
            tb = Nothing
        End If
        If dbcon.State = ConnectionState.Open Then
            dbcon.Close()
        End If

        Return tb
    End Function

#End Region

#Region "check if same card is active - limiting entry to one person at one time"

   ''' <summary>
   ''' Returns True when a card numbered gcn has card_status exactly 'Active', and False when it is
   ''' missing or has any other status; flg starts True and only an empty result clears it.
   ''' </summary>
   Public Shared Function gift_card_active(ByVal gcn As String) As Boolean
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim cnt As Long
      Dim flg As Boolean

      flg = True
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from card where card_no=? and card_status='Active'"
      dbcommand.Parameters.AddWithValue("?", If(gcn, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If cnt = 0 Then
         flg = False
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return flg
   End Function
#End Region

#Region "gets all cards"

   ''' <summary>
   ''' st is pasted between the table name and the ordering, so it must be empty or a complete where
   ''' clause; the default lists active cards, an empty string lists all, each ordered by card_no.
   ''' </summary>
   Public Shared Function get_all_cards(Optional ByVal st As String = " where card_status='Active'") As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from card " & st & " order by card_no"

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function

#End Region

#Region "gets total gift value with recent balance"

   ''' <summary>
   ''' For each card in gifttrxn, LAST takes trns_balance from the last row read in its group, and
   ''' HAVING keeps cards whose value is above zero: balances 50 then 20 give 20, while 50 then 0
   ''' drop the card. The first column holds the value, the second the card number.
   ''' </summary>
   Public Shared Function total_gift_value() As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select LAST(trns_balance),trns_card from gifttrxn GROUP BY trns_card HAVING LAST(trns_balance) > 0"

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function

#End Region

#Region "gets total points value with recent balance"

   ''' <summary>
   ''' Same grouping as total_gift_value, applied to trns_point: one row per card whose last point
   ''' value is positive.
   ''' </summary>
   Public Shared Function total_points_value() As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select LAST(trns_point),trns_card from gifttrxn GROUP BY trns_card HAVING LAST(trns_point) > 0"

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function

#End Region

#Region "gets details of each card"

   ''' <summary>
   ''' Returns the card's Credit and Debit transactions, leaving out other trns_type values, sorted
   ''' by date; rows on the same date sort by type text, so Credit precedes Debit.
   ''' </summary>
   Public Shared Function get_cards_detail(ByVal c As String) As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from gifttrxn where trns_card=? and trns_type in('Credit','Debit') ORDER BY trns_date,trns_type"
      dbcommand.Parameters.AddWithValue("?", If(c, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function

#End Region

#Region "gets rewards for each gift cards"

   ''' <summary>
   ''' Returns the card's transactions carrying positive points, oldest date first.
   ''' </summary>
   Public Shared Function get_rewards_detail(ByVal c As String) As DataTable
      Dim dbcon As New OleDbConnection
      Dim dbcommand As New OleDbCommand
      Dim dbadt As New OleDbDataAdapter
      Dim ds As New DataSet
      Dim tb As DataTable
      Dim cnt As Long
      dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=cards.mdb;Persist Security Info=True"
      dbcommand.Connection = dbcon

      dbcommand.CommandText = "select * from gifttrxn where trns_card=? and trns_point > 0 ORDER BY trns_date "
      dbcommand.Parameters.AddWithValue("?", If(c, ""))

      If dbcon.State = ConnectionState.Closed Then
         dbcon.Open()
      End If
      dbadt.SelectCommand = dbcommand
      cnt = dbadt.Fill(ds)
      If (cnt > 0) Then
         tb = ds.Tables(0)
      Else
         tb = Nothing
      End If
      If dbcon.State = ConnectionState.Open Then
         dbcon.Close()
      End If

      Return tb
   End Function

#End Region

#Region "sets the status of a card"

   ''' <summary>
   ''' Values follow placeholder order: new status, the current time as text in the current
   ''' culture's format, then card number. Returns rows updated, 0 for an unknown card or on
   ''' failure.
   ''' </summary>
   Public Shared Function set_card_status(ByVal c As String, ByVal st As String) As Integer
      Return add_card("update card set card_status=?, card_upadte=? where card_no=?", If(st, ""), DateTime.Now.ToString, If(c, ""))
   End Function

#End Region

#Region "deletes a user"

   ''' <summary>
   ''' Removes clients whose userid equals u exactly and returns how many were removed, 0 when none
   ''' match or the statement fails.
   ''' </summary>
   Public Shared Function delete_user(ByVal u As String) As Integer
      Return add_card("delete from client where userid=?", If(u, ""))
   End Function

#End Region

End Class
