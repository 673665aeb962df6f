Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a new database (the stand-in makes cards.mdb anew from cards.sql) and a new
''' Form1, shown as the program shows it. Message boxes are answered by Answer.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly form As Form1

    Protected Sub New()
        File.Delete("cards.mdb")
        form = New Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form.Visible Then
            Answer(Sub() form.Close(), DialogResult.Yes)
        End If
        form.Dispose()
    End Sub

    Protected Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Protected Function Status(ByVal name As String) As ToolStripItem
        Return Find(Of StatusStrip)("StatusStrip1").Items(name)
    End Function

    Protected Function Tab(ByVal index As Integer) As TabPage
        Return Find(Of TabControl)("TabControl1").TabPages(index)
    End Function

    Protected Sub Type(ByVal name As String, ByVal text As String)
        Find(Of TextBox)(name).Text = text
    End Sub

    ''' <summary>Presses a button; returns the texts of the message boxes it showed.</summary>
    Protected Function Press(ByVal name As String, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Return Answer(Sub() Find(Of Button)(name).PerformClick(), answers)
    End Function

    Protected Function Login(ByVal user As String, ByVal password As String) As List(Of String)
        OpenTab(0)
        Type("user_name", user)
        Type("passcode", password)
        Return Press("login")
    End Function

    Protected Sub Logout()
        OpenTab(0)
        Press("Button3")
    End Sub

    Protected Function Activate(ByVal card As String, ByVal amount As String) As List(Of String)
        OpenTab(0)
        Type("card_no", card)
        Type("card_amount", amount)
        Return Press("activate_btn")
    End Function

    ''' <summary>Checks a card on the Charge tab; returns the balance and the points labels.</summary>
    Protected Function Check(ByVal card As String) As String
        OpenTab(1)
        Type("giftcard_no", card)
        Press("trx_btn")
        Return Find(Of Label)("Label6").Text & " / " & Find(Of Label)("Label7").Text
    End Function

    Protected Shared Sub StoreCashier()
        processor.add_card("insert into client (userid,user_password,user_level) values('ann','" & processor.hash_password("pw") & "','Cashier')")
    End Sub

    Protected Shared Sub StoreTransaction(ByVal id As Integer, ByVal card As String, ByVal day As DateTime, ByVal balance As Double, ByVal points As Long)
        processor.add_card("insert into gifttrxn([trns_id],[trns_card],[trns_amount],[trns_type],[trns_user],[trns_date],[trns_balance],[trns_point]) VALUES(" & id & ",'" & card & "',0,'Credit','Admin','" & day & "'," & balance & "," & points & ")")
    End Sub

    Protected Sub OpenTab(ByVal index As Integer)
        Find(Of TabControl)("TabControl1").SelectedIndex = index
    End Sub

    ''' <summary>
    ''' Runs action; each modal window it opens is recorded (a message box by its text, a print
    ''' preview by its document's name) and answered in turn from answers, OK when they run out.
    ''' </summary>
    Protected Shared Function Answer(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Dim shown As New List(Of String)
        Dim left As New Queue(Of DialogResult)(answers)
        Dim timer As New Timer With {.Interval = 50}
        Dim waited As Integer = 0
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In New ArrayList(Application.OpenForms)
                                       ' A print preview gets a second to draw its pages, or to fail.
                                       If TypeOf open Is PrintPreviewDialog AndAlso waited < 20 Then
                                           waited += 1
                                       ElseIf open.Modal AndAlso open.Visible AndAlso open.DialogResult = DialogResult.None Then
                                           shown.Add(Describe(open))
                                           open.DialogResult = If(left.Count > 0, left.Dequeue(), DialogResult.OK)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function

    Private Shared Function Describe(ByVal window As Form) As String
        If TypeOf window Is PrintPreviewDialog Then
            Return "Preview: " & CType(window, PrintPreviewDialog).Document.DocumentName
        End If
        Dim text As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(text Is Nothing, window.Text, CStr(text.GetValue(window)))
    End Function

End Class
