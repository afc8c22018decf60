<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTyping
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTyping))
        Me.btnStart = New System.Windows.Forms.Button()
        Me.txtMaster = New System.Windows.Forms.TextBox()
        Me.txtEntry = New System.Windows.Forms.TextBox()
        Me.lstWords = New System.Windows.Forms.ListBox()
        Me.txtTimeTaken = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRestart = New System.Windows.Forms.Button()
        Me.txtStartTime = New System.Windows.Forms.TextBox()
        Me.txtStopTime = New System.Windows.Forms.TextBox()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAccuracy = New System.Windows.Forms.TextBox()
        Me.chkPassword = New System.Windows.Forms.CheckBox()
        Me.txtVerify = New System.Windows.Forms.TextBox()
        Me.lblVerify = New System.Windows.Forms.Label()
        Me.txtnewPassword = New System.Windows.Forms.TextBox()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblBest = New System.Windows.Forms.Label()
        Me.txtBestTime = New System.Windows.Forms.TextBox()
        Me.btnTrophy = New System.Windows.Forms.Button()
        Me.tmrTrophy = New System.Windows.Forms.Timer(Me.components)
        Me.lblSize = New System.Windows.Forms.Label()
        Me.chkDelete = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWPM = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtwords = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtProgTime = New System.Windows.Forms.TextBox()
        Me.tmrProg = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.Location = New System.Drawing.Point(41, 306)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(41, 35)
        Me.btnStart.TabIndex = 8
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'txtMaster
        '
        Me.txtMaster.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaster.Enabled = False
        Me.txtMaster.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaster.Location = New System.Drawing.Point(23, 215)
        Me.txtMaster.Name = "txtMaster"
        Me.txtMaster.Size = New System.Drawing.Size(811, 29)
        Me.txtMaster.TabIndex = 6
        '
        'txtEntry
        '
        Me.txtEntry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEntry.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntry.Location = New System.Drawing.Point(23, 260)
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.Size = New System.Drawing.Size(811, 29)
        Me.txtEntry.TabIndex = 7
        '
        'lstWords
        '
        Me.lstWords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWords.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWords.FormattingEnabled = True
        Me.lstWords.ItemHeight = 22
        Me.lstWords.Location = New System.Drawing.Point(22, 93)
        Me.lstWords.Name = "lstWords"
        Me.lstWords.Size = New System.Drawing.Size(812, 92)
        Me.lstWords.TabIndex = 5
        '
        'txtTimeTaken
        '
        Me.txtTimeTaken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTimeTaken.Enabled = False
        Me.txtTimeTaken.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeTaken.Location = New System.Drawing.Point(298, 363)
        Me.txtTimeTaken.Name = "txtTimeTaken"
        Me.txtTimeTaken.Size = New System.Drawing.Size(145, 31)
        Me.txtTimeTaken.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 372)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Time taken (in Seconds) to type complete sentence"
        '
        'btnRestart
        '
        Me.btnRestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestart.Image = CType(resources.GetObject("btnRestart.Image"), System.Drawing.Image)
        Me.btnRestart.Location = New System.Drawing.Point(135, 308)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(39, 35)
        Me.btnRestart.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.btnRestart, "Restart typing the sentence.")
        Me.btnRestart.UseVisualStyleBackColor = True
        '
        'txtStartTime
        '
        Me.txtStartTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtStartTime.Enabled = False
        Me.txtStartTime.Location = New System.Drawing.Point(791, 345)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(135, 20)
        Me.txtStartTime.TabIndex = 7
        '
        'txtStopTime
        '
        Me.txtStopTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtStopTime.Enabled = False
        Me.txtStopTime.Location = New System.Drawing.Point(792, 371)
        Me.txtStopTime.Name = "txtStopTime"
        Me.txtStopTime.Size = New System.Drawing.Size(133, 20)
        Me.txtStopTime.TabIndex = 8
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStop.Image = CType(resources.GetObject("btnStop.Image"), System.Drawing.Image)
        Me.btnStop.Location = New System.Drawing.Point(227, 308)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(33, 35)
        Me.btnStop.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.btnStop, "Close the application")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(868, 93)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(83, 27)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "&Add More"
        Me.ToolTip.SetToolTip(Me.btnAdd, "Add additional phrases to the word list")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(868, 126)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 24)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "&Save"
        Me.ToolTip.SetToolTip(Me.btnSave, "Save the changes to the database for future use.")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(868, 156)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 24)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "&Delete"
        Me.ToolTip.SetToolTip(Me.btnDelete, "Deleted the selected entry")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(868, 262)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(83, 24)
        Me.BtnOk.TabIndex = 14
        Me.BtnOk.Text = "O&k to Add"
        Me.ToolTip.SetToolTip(Me.BtnOk, "Add to the word list")
        Me.BtnOk.UseVisualStyleBackColor = True
        Me.BtnOk.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Name"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(197, 34)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 16
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(264, 27)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(67, 20)
        Me.txtPassword.TabIndex = 2
        '
        'cboName
        '
        Me.cboName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboName.FormattingEnabled = True
        Me.cboName.Items.AddRange(New Object() {" No Name", " Enter New Name"})
        Me.cboName.Location = New System.Drawing.Point(60, 27)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(131, 21)
        Me.cboName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(493, 381)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Accuracy Rating"
        '
        'txtAccuracy
        '
        Me.txtAccuracy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAccuracy.Enabled = False
        Me.txtAccuracy.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccuracy.Location = New System.Drawing.Point(591, 373)
        Me.txtAccuracy.Name = "txtAccuracy"
        Me.txtAccuracy.Size = New System.Drawing.Size(81, 31)
        Me.txtAccuracy.TabIndex = 20
        '
        'chkPassword
        '
        Me.chkPassword.AutoSize = True
        Me.chkPassword.Location = New System.Drawing.Point(354, 32)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(144, 17)
        Me.chkPassword.TabIndex = 21
        Me.chkPassword.Text = "Use or change password"
        Me.chkPassword.UseVisualStyleBackColor = True
        '
        'txtVerify
        '
        Me.txtVerify.Location = New System.Drawing.Point(440, 58)
        Me.txtVerify.Name = "txtVerify"
        Me.txtVerify.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVerify.Size = New System.Drawing.Size(67, 20)
        Me.txtVerify.TabIndex = 4
        Me.txtVerify.Visible = False
        '
        'lblVerify
        '
        Me.lblVerify.AutoSize = True
        Me.lblVerify.Location = New System.Drawing.Point(343, 61)
        Me.lblVerify.Name = "lblVerify"
        Me.lblVerify.Size = New System.Drawing.Size(82, 13)
        Me.lblVerify.TabIndex = 23
        Me.lblVerify.Text = "Verify Password"
        Me.lblVerify.Visible = False
        '
        'txtnewPassword
        '
        Me.txtnewPassword.Location = New System.Drawing.Point(264, 58)
        Me.txtnewPassword.Name = "txtnewPassword"
        Me.txtnewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtnewPassword.Size = New System.Drawing.Size(67, 20)
        Me.txtnewPassword.TabIndex = 3
        Me.txtnewPassword.Visible = False
        '
        'lblNewPassword
        '
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.Location = New System.Drawing.Point(180, 61)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(78, 13)
        Me.lblNewPassword.TabIndex = 27
        Me.lblNewPassword.Text = "New Password"
        Me.lblNewPassword.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(45, 346)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Start"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(126, 346)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Restart"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(223, 346)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Stop"
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistory.Location = New System.Drawing.Point(868, 34)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(83, 33)
        Me.btnHistory.TabIndex = 31
        Me.btnHistory.Text = "Show History"
        Me.ToolTip.SetToolTip(Me.btnHistory, "Look at the history of results that have been logged")
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ConfigurationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(956, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(211, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Select words to be typed from the list below"
        '
        'lblBest
        '
        Me.lblBest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBest.AutoSize = True
        Me.lblBest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBest.Location = New System.Drawing.Point(294, 324)
        Me.lblBest.Name = "lblBest"
        Me.lblBest.Size = New System.Drawing.Size(78, 16)
        Me.lblBest.TabIndex = 36
        Me.lblBest.Text = "Best Time"
        '
        'txtBestTime
        '
        Me.txtBestTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBestTime.Enabled = False
        Me.txtBestTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBestTime.Location = New System.Drawing.Point(378, 320)
        Me.txtBestTime.Name = "txtBestTime"
        Me.txtBestTime.Size = New System.Drawing.Size(103, 26)
        Me.txtBestTime.TabIndex = 37
        '
        'btnTrophy
        '
        Me.btnTrophy.BackgroundImage = CType(resources.GetObject("btnTrophy.BackgroundImage"), System.Drawing.Image)
        Me.btnTrophy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTrophy.Location = New System.Drawing.Point(715, 191)
        Me.btnTrophy.Name = "btnTrophy"
        Me.btnTrophy.Size = New System.Drawing.Size(68, 100)
        Me.btnTrophy.TabIndex = 38
        Me.btnTrophy.UseVisualStyleBackColor = True
        Me.btnTrophy.Visible = False
        '
        'tmrTrophy
        '
        Me.tmrTrophy.Interval = 5000
        '
        'lblSize
        '
        Me.lblSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSize.AutoSize = True
        Me.lblSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSize.Location = New System.Drawing.Point(627, 81)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(207, 13)
        Me.lblSize.TabIndex = 39
        Me.lblSize.Text = "Some entries are longer than are displayed"
        Me.lblSize.Visible = False
        '
        'chkDelete
        '
        Me.chkDelete.AutoSize = True
        Me.chkDelete.Location = New System.Drawing.Point(520, 32)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(155, 17)
        Me.chkDelete.TabIndex = 40
        Me.chkDelete.Text = "Delete current name details"
        Me.chkDelete.UseVisualStyleBackColor = True
        Me.chkDelete.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(727, 350)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Start time"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(727, 374)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Stop time"
        '
        'txtWPM
        '
        Me.txtWPM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtWPM.Enabled = False
        Me.txtWPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWPM.Location = New System.Drawing.Point(591, 331)
        Me.txtWPM.Name = "txtWPM"
        Me.txtWPM.Size = New System.Drawing.Size(90, 31)
        Me.txtWPM.TabIndex = 44
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(493, 339)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Words per minute"
        '
        'txtwords
        '
        Me.txtwords.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtwords.Enabled = False
        Me.txtwords.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtwords.Location = New System.Drawing.Point(591, 292)
        Me.txtwords.Name = "txtwords"
        Me.txtwords.Size = New System.Drawing.Size(90, 31)
        Me.txtwords.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(496, 300)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Words in phrase"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(695, 324)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 13)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Approximate Progressive Time"
        '
        'txtProgTime
        '
        Me.txtProgTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtProgTime.Enabled = False
        Me.txtProgTime.Location = New System.Drawing.Point(850, 319)
        Me.txtProgTime.Name = "txtProgTime"
        Me.txtProgTime.Size = New System.Drawing.Size(77, 20)
        Me.txtProgTime.TabIndex = 47
        '
        'frmTyping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(956, 413)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtProgTime)
        Me.Controls.Add(Me.txtwords)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtWPM)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkDelete)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.btnTrophy)
        Me.Controls.Add(Me.txtBestTime)
        Me.Controls.Add(Me.lblBest)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnHistory)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtnewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.txtVerify)
        Me.Controls.Add(Me.lblVerify)
        Me.Controls.Add(Me.chkPassword)
        Me.Controls.Add(Me.txtAccuracy)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.txtStopTime)
        Me.Controls.Add(Me.txtStartTime)
        Me.Controls.Add(Me.btnRestart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTimeTaken)
        Me.Controls.Add(Me.lstWords)
        Me.Controls.Add(Me.txtEntry)
        Me.Controls.Add(Me.txtMaster)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmTyping"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Simple Typing"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents txtMaster As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents lstWords As System.Windows.Forms.ListBox
    Friend WithEvents txtTimeTaken As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRestart As System.Windows.Forms.Button
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents txtStopTime As System.Windows.Forms.TextBox
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAccuracy As System.Windows.Forms.TextBox
    Friend WithEvents chkPassword As System.Windows.Forms.CheckBox
    Friend WithEvents txtVerify As System.Windows.Forms.TextBox
    Friend WithEvents lblVerify As System.Windows.Forms.Label
    Friend WithEvents txtnewPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPassword As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblBest As System.Windows.Forms.Label
    Friend WithEvents txtBestTime As System.Windows.Forms.TextBox
    Friend WithEvents btnTrophy As System.Windows.Forms.Button
    Friend WithEvents tmrTrophy As System.Windows.Forms.Timer
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWPM As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtwords As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtProgTime As System.Windows.Forms.TextBox
    Friend WithEvents tmrProg As System.Windows.Forms.Timer

End Class
