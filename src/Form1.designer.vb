Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.NorbetorLnk = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrintViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.activate_btn = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.card_no = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.card_amount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.card_points = New System.Windows.Forms.TextBox
        Me.swipe = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.card_notes = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.exit_btn = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.user_name = New System.Windows.Forms.TextBox
        Me.passcode = New System.Windows.Forms.TextBox
        Me.login = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.rst_btn = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.swipe2 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.giftcard_no = New System.Windows.Forms.TextBox
        Me.trx_btn = New System.Windows.Forms.Button
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.charge_amount = New System.Windows.Forms.TextBox
        Me.charge_type = New System.Windows.Forms.ListBox
        Me.charge_points = New System.Windows.Forms.TextBox
        Me.charge_btn = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.points_type = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label36 = New System.Windows.Forms.Label
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label32 = New System.Windows.Forms.Label
        Me.minimum = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.maximum = New System.Windows.Forms.TextBox
        Me.rewardex = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.uname = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.upassword = New System.Windows.Forms.TextBox
        Me.urepass = New System.Windows.Forms.TextBox
        Me.adduser = New System.Windows.Forms.Button
        Me.login_status = New System.Windows.Forms.ToolStripStatusLabel
        Me.DeleteCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateNow = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.login_status, Me.NorbetorLnk, Me.ToolStripStatusLabel1, Me.ActivateNow})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(734, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'NorbetorLnk
        '
        Me.NorbetorLnk.ActiveLinkColor = System.Drawing.Color.Orange
        Me.NorbetorLnk.BackColor = System.Drawing.Color.Transparent
        Me.NorbetorLnk.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.NorbetorLnk.IsLink = True
        Me.NorbetorLnk.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NorbetorLnk.Name = "NorbetorLnk"
        Me.NorbetorLnk.Size = New System.Drawing.Size(174, 17)
        Me.NorbetorLnk.Text = "Copyright © 2008 Norbetor, LLC."
        Me.NorbetorLnk.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel1.Text = "[F1: Help]"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(734, 486)
        Me.TabControl1.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCardToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(136, 26)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintViewToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(128, 26)
        '
        'PrintViewToolStripMenuItem
        '
        Me.PrintViewToolStripMenuItem.Name = "PrintViewToolStripMenuItem"
        Me.PrintViewToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.PrintViewToolStripMenuItem.Text = "&Print View"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "actions_new_folder.gif")
        Me.ImageList1.Images.SetKeyName(1, "actions_open.gif")
        Me.ImageList1.Images.SetKeyName(2, "actions_track.gif")
        Me.ImageList1.Images.SetKeyName(3, "exec.ico")
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "giftcard.chm"
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(726, 456)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Activate a Card"
        Me.TabPage1.ToolTipText = "Activate a Gift Card"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.96912!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.03088!))
        Me.TableLayoutPanel3.Controls.Add(Me.activate_btn, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.card_no, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.card_amount, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.card_points, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.swipe, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.card_notes, 1, 3)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(134, 69)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(421, 276)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'activate_btn
        '
        Me.activate_btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.activate_btn.Location = New System.Drawing.Point(225, 242)
        Me.activate_btn.Name = "activate_btn"
        Me.activate_btn.Size = New System.Drawing.Size(193, 31)
        Me.activate_btn.TabIndex = 7
        Me.activate_btn.Text = "Activate "
        Me.activate_btn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter card number or swipe the card:"
        '
        'card_no
        '
        Me.card_no.Dock = System.Windows.Forms.DockStyle.Fill
        Me.card_no.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.card_no.Location = New System.Drawing.Point(225, 3)
        Me.card_no.MaxLength = 12
        Me.card_no.Name = "card_no"
        Me.card_no.Size = New System.Drawing.Size(193, 30)
        Me.card_no.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Enter Card amount :"
        '
        'card_amount
        '
        Me.card_amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.card_amount.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.card_amount.Location = New System.Drawing.Point(225, 50)
        Me.card_amount.Name = "card_amount"
        Me.card_amount.Size = New System.Drawing.Size(193, 30)
        Me.card_amount.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Enter Credit Points (if any):"
        '
        'card_points
        '
        Me.card_points.Dock = System.Windows.Forms.DockStyle.Fill
        Me.card_points.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.card_points.Location = New System.Drawing.Point(225, 97)
        Me.card_points.Name = "card_points"
        Me.card_points.Size = New System.Drawing.Size(193, 30)
        Me.card_points.TabIndex = 5
        '
        'swipe
        '
        Me.swipe.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.swipe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.swipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.swipe.Location = New System.Drawing.Point(3, 242)
        Me.swipe.Name = "swipe"
        Me.swipe.Size = New System.Drawing.Size(1, 15)
        Me.swipe.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Notes and comments:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'card_notes
        '
        Me.card_notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.card_notes.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.card_notes.Location = New System.Drawing.Point(225, 139)
        Me.card_notes.Multiline = True
        Me.card_notes.Name = "card_notes"
        Me.card_notes.Size = New System.Drawing.Size(193, 97)
        Me.card_notes.TabIndex = 6
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.exit_btn, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button3, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(477, 393)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(230, 36)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'exit_btn
        '
        Me.exit_btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.exit_btn.Location = New System.Drawing.Point(3, 3)
        Me.exit_btn.Name = "exit_btn"
        Me.exit_btn.Size = New System.Drawing.Size(76, 30)
        Me.exit_btn.TabIndex = 10
        Me.exit_btn.Text = "Exit"
        Me.exit_btn.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button2.Location = New System.Drawing.Point(85, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 30)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Reset"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.Location = New System.Drawing.Point(161, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 30)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "Logout"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.user_name, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.passcode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.login, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(245, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 37)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'user_name
        '
        Me.user_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.user_name.Location = New System.Drawing.Point(3, 3)
        Me.user_name.Name = "user_name"
        Me.user_name.Size = New System.Drawing.Size(60, 22)
        Me.user_name.TabIndex = 0
        '
        'passcode
        '
        Me.passcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.passcode.Location = New System.Drawing.Point(69, 3)
        Me.passcode.Name = "passcode"
        Me.passcode.Size = New System.Drawing.Size(60, 22)
        Me.passcode.TabIndex = 1
        Me.passcode.UseSystemPasswordChar = True
        '
        'login
        '
        Me.login.Location = New System.Drawing.Point(135, 3)
        Me.login.Name = "login"
        Me.login.Size = New System.Drawing.Size(62, 23)
        Me.login.TabIndex = 2
        Me.login.Text = "Login"
        Me.login.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackgroundImage = CType(resources.GetObject("TabPage2.BackgroundImage"), System.Drawing.Image)
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.rst_btn)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.swipe2)
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(726, 456)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Charge a Card"
        Me.TabPage2.ToolTipText = "Debit  a Gift Card or Add Credit to it"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(546, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 14)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Cash Value:$ "
        '
        'rst_btn
        '
        Me.rst_btn.Location = New System.Drawing.Point(615, 399)
        Me.rst_btn.Name = "rst_btn"
        Me.rst_btn.Size = New System.Drawing.Size(75, 32)
        Me.rst_btn.TabIndex = 9
        Me.rst_btn.Text = "Reset"
        Me.rst_btn.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(383, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 19)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Reward Points:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(157, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 19)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Gift Card Balance:"
        '
        'swipe2
        '
        Me.swipe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.swipe2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.swipe2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(4, Byte), Integer))
        Me.swipe2.Location = New System.Drawing.Point(60, 91)
        Me.swipe2.Name = "swipe2"
        Me.swipe2.Size = New System.Drawing.Size(1, 15)
        Me.swipe2.TabIndex = 6
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.6129!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.3871!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 158.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.giftcard_no, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.trx_btn, 2, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(41, 26)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(567, 31)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(205, 31)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Enter card number or swipe the card:"
        '
        'giftcard_no
        '
        Me.giftcard_no.Dock = System.Windows.Forms.DockStyle.Fill
        Me.giftcard_no.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.giftcard_no.Location = New System.Drawing.Point(214, 3)
        Me.giftcard_no.MaxLength = 12
        Me.giftcard_no.Name = "giftcard_no"
        Me.giftcard_no.Size = New System.Drawing.Size(191, 30)
        Me.giftcard_no.TabIndex = 1
        '
        'trx_btn
        '
        Me.trx_btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trx_btn.Location = New System.Drawing.Point(411, 3)
        Me.trx_btn.Name = "trx_btn"
        Me.trx_btn.Size = New System.Drawing.Size(153, 25)
        Me.trx_btn.TabIndex = 2
        Me.trx_btn.Text = "Check the Card"
        Me.trx_btn.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label9, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label10, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.charge_amount, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.charge_type, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.charge_points, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.charge_btn, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label11, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.points_type, 1, 3)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(161, 115)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.42623!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.2459!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.77049!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.98361!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.55738!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(357, 305)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 43)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Amount:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(3, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 76)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Type:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(3, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 41)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Points:"
        '
        'charge_amount
        '
        Me.charge_amount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charge_amount.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.charge_amount.Location = New System.Drawing.Point(181, 3)
        Me.charge_amount.Name = "charge_amount"
        Me.charge_amount.Size = New System.Drawing.Size(173, 30)
        Me.charge_amount.TabIndex = 3
        Me.charge_amount.Text = "0.00"
        '
        'charge_type
        '
        Me.charge_type.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charge_type.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.charge_type.FormattingEnabled = True
        Me.charge_type.ItemHeight = 23
        Me.charge_type.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.charge_type.Location = New System.Drawing.Point(181, 46)
        Me.charge_type.Name = "charge_type"
        Me.charge_type.Size = New System.Drawing.Size(173, 50)
        Me.charge_type.TabIndex = 4
        '
        'charge_points
        '
        Me.charge_points.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charge_points.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.charge_points.Location = New System.Drawing.Point(181, 122)
        Me.charge_points.Name = "charge_points"
        Me.charge_points.Size = New System.Drawing.Size(173, 30)
        Me.charge_points.TabIndex = 5
        Me.charge_points.Text = "0"
        '
        'charge_btn
        '
        Me.charge_btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.charge_btn.Enabled = False
        Me.charge_btn.Location = New System.Drawing.Point(181, 226)
        Me.charge_btn.Name = "charge_btn"
        Me.charge_btn.Size = New System.Drawing.Size(173, 76)
        Me.charge_btn.TabIndex = 6
        Me.charge_btn.Text = "Process the Card"
        Me.charge_btn.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(3, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(172, 63)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Points Type:"
        '
        'points_type
        '
        Me.points_type.Dock = System.Windows.Forms.DockStyle.Fill
        Me.points_type.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.points_type.FormattingEnabled = True
        Me.points_type.ItemHeight = 23
        Me.points_type.Items.AddRange(New Object() {"Add", "Use"})
        Me.points_type.Location = New System.Drawing.Point(181, 163)
        Me.points_type.Name = "points_type"
        Me.points_type.Size = New System.Drawing.Size(173, 50)
        Me.points_type.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.BackgroundImage = CType(resources.GetObject("TabPage3.BackgroundImage"), System.Drawing.Image)
        Me.TabPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel8)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.ListBox3)
        Me.TabPage3.Controls.Add(Me.ListBox2)
        Me.TabPage3.Controls.Add(Me.ListBox1)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(726, 456)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Report"
        Me.TabPage3.ToolTipText = "Reports - Admin Only"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(531, 26)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(100, 16)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Notes On Card"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(453, 48)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(243, 59)
        Me.TextBox4.TabIndex = 13
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.16961!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.83039!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label31, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.ListBox4, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Button4, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.ListBox5, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(453, 149)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 52.17391!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 47.82609!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(243, 138)
        Me.TableLayoutPanel8.TabIndex = 12
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Location = New System.Drawing.Point(4, 1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 46)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Select a Card:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(4, 48)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 14)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Status:"
        '
        'ListBox4
        '
        Me.ListBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 14
        Me.ListBox4.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.ListBox4.Location = New System.Drawing.Point(111, 51)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(128, 32)
        Me.ListBox4.TabIndex = 3
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.Location = New System.Drawing.Point(111, 94)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(128, 40)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Update"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ListBox5
        '
        Me.ListBox5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.ItemHeight = 14
        Me.ListBox5.Location = New System.Drawing.Point(111, 4)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(128, 32)
        Me.ListBox5.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(531, 121)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 16)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Card Status"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(11, 320)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 16)
        Me.Label24.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label23.Location = New System.Drawing.Point(151, 76)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(161, 16)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Reward Points Balance:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label22.Location = New System.Drawing.Point(151, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(123, 16)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Gift Card Balance:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(11, 398)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 16)
        Me.Label21.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(11, 356)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 16)
        Me.Label20.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(11, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 18)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "Active Gift Cards"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(151, 201)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(268, 18)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Reward Points Transaction History"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(151, 103)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(234, 18)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Gift Card Transactions History"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 14
        Me.ListBox3.Location = New System.Drawing.Point(151, 227)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(288, 60)
        Me.ListBox3.TabIndex = 2
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(151, 129)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(288, 60)
        Me.ListBox2.TabIndex = 1
        '
        'ListBox1
        '
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(11, 45)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(134, 242)
        Me.ListBox1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImage = CType(resources.GetObject("TabPage4.BackgroundImage"), System.Drawing.Image)
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel9)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(726, 456)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Control Panel"
        Me.TabPage4.ToolTipText = "Control Panel - Admin Only"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(80, 207)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(139, 16)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Delete user account"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.ListBox6, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Button7, 0, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(50, 243)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 53.33333!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.66667!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(239, 107)
        Me.TableLayoutPanel10.TabIndex = 9
        '
        'ListBox6
        '
        Me.ListBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 14
        Me.ListBox6.Location = New System.Drawing.Point(3, 3)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(233, 46)
        Me.ListBox6.TabIndex = 0
        '
        'Button7
        '
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button7.Location = New System.Drawing.Point(3, 60)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(233, 44)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Delete User"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(362, 207)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(234, 16)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Setup Gift and Reward Parameters"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.20576!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.79424!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label32, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.minimum, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label33, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label34, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.maximum, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.rewardex, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Button6, 1, 3)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(309, 243)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(321, 154)
        Me.TableLayoutPanel9.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Location = New System.Drawing.Point(4, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(153, 38)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Minimum Gift Card Value:"
        '
        'minimum
        '
        Me.minimum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.minimum.Location = New System.Drawing.Point(164, 4)
        Me.minimum.Name = "minimum"
        Me.minimum.Size = New System.Drawing.Size(153, 22)
        Me.minimum.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(146, 14)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Maximum Gift Card Value:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 79)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(152, 28)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Reward Points Cash Value Per Dollar:"
        '
        'maximum
        '
        Me.maximum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.maximum.Location = New System.Drawing.Point(164, 43)
        Me.maximum.Name = "maximum"
        Me.maximum.Size = New System.Drawing.Size(153, 22)
        Me.maximum.TabIndex = 4
        '
        'rewardex
        '
        Me.rewardex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rewardex.Location = New System.Drawing.Point(164, 82)
        Me.rewardex.Name = "rewardex"
        Me.rewardex.Size = New System.Drawing.Size(153, 22)
        Me.rewardex.TabIndex = 5
        '
        'Button6
        '
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button6.Location = New System.Drawing.Point(164, 113)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(153, 37)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Set"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(50, 356)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(239, 41)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Backup Gift Card Database"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(392, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(135, 16)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Update User Details"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.20576!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.79424!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox1, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label26, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label27, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox2, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBox3, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Button1, 1, 3)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(311, 59)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(316, 133)
        Me.TableLayoutPanel7.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Location = New System.Drawing.Point(4, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(151, 35)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Username:"
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(162, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 22)
        Me.TextBox1.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 37)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 14)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Current Password:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(91, 14)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "New Password:"
        '
        'TextBox2
        '
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Location = New System.Drawing.Point(162, 40)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 22)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.UseSystemPasswordChar = True
        '
        'TextBox3
        '
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox3.Location = New System.Drawing.Point(162, 76)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(150, 22)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.UseSystemPasswordChar = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(162, 105)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 24)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Update"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(131, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Add New User"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.20576!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.79424!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.uname, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.upassword, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.urepass, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.adduser, 1, 3)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(50, 56)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(243, 133)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(4, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 35)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Username:"
        '
        'uname
        '
        Me.uname.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uname.Location = New System.Drawing.Point(125, 4)
        Me.uname.Name = "uname"
        Me.uname.Size = New System.Drawing.Size(114, 22)
        Me.uname.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 14)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Password:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 14)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Re-Enter Password:"
        '
        'upassword
        '
        Me.upassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.upassword.Location = New System.Drawing.Point(125, 40)
        Me.upassword.Name = "upassword"
        Me.upassword.Size = New System.Drawing.Size(114, 22)
        Me.upassword.TabIndex = 4
        Me.upassword.UseSystemPasswordChar = True
        '
        'urepass
        '
        Me.urepass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.urepass.Location = New System.Drawing.Point(125, 76)
        Me.urepass.Name = "urepass"
        Me.urepass.Size = New System.Drawing.Size(114, 22)
        Me.urepass.TabIndex = 5
        Me.urepass.UseSystemPasswordChar = True
        '
        'adduser
        '
        Me.adduser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adduser.Location = New System.Drawing.Point(125, 105)
        Me.adduser.Name = "adduser"
        Me.adduser.Size = New System.Drawing.Size(114, 24)
        Me.adduser.TabIndex = 6
        Me.adduser.Text = "Add User"
        Me.adduser.UseVisualStyleBackColor = True
        '
        'login_status
        '
        Me.login_status.BackColor = System.Drawing.Color.Transparent
        Me.login_status.Image = My.Resources.Resources.ball15
        Me.login_status.Name = "login_status"
        Me.login_status.Size = New System.Drawing.Size(58, 17)
        Me.login_status.Text = "Status:"
        '
        'DeleteCardToolStripMenuItem
        '
        Me.DeleteCardToolStripMenuItem.Image = My.Resources.Resources.close02
        Me.DeleteCardToolStripMenuItem.Name = "DeleteCardToolStripMenuItem"
        Me.DeleteCardToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DeleteCardToolStripMenuItem.Text = "Delete Card"
        '
        'ActivateNow
        '
        Me.ActivateNow.BackColor = System.Drawing.Color.Transparent
        Me.ActivateNow.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivateNow.ForeColor = System.Drawing.Color.Maroon
        Me.ActivateNow.Name = "ActivateNow"
        Me.ActivateNow.Size = New System.Drawing.Size(138, 17)
        Me.ActivateNow.Text = "Click here to activate"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(734, 508)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gift & Reward Card Manager"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
