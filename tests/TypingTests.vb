'Each test runs the main window on a new database, joined as Sub Main joins it.
Public Class TypingTests
    Implements IDisposable

    Private frm As frmTyping

    ''' <summary>
    ''' xUnit builds a new instance for each test, and the new temp file name means OpenDatabase
    ''' finds no file and builds the tables from the schema script, so no test sees another's rows.
    ''' </summary>
    Public Sub New()
        OpenDatabase(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".db"))
        LoadConfig()
        ' This is set after LoadConfig so the stored value does not replace it; the next test's
        ' LoadConfig restores the table's value before this line sets it again.
        intTrophySeconds = 1
        ' The variable belongs to the module, so it is cleared to stop a name from an earlier test
        ' in the same process carrying over.
        strLoginName = ""
        frm = New frmTyping
        frm.Show()
        ' This lets the shown window finish its pending messages before the test drives it.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    'the rows of a query, each as its fields' values
    Private Function Rows(strSQL As String, ParamArray strFields() As String) As List(Of Object())
        ' Each array returned holds the named fields in the order given, so callers index them by
        ' position.
        Dim lstRows As New List(Of Object())
        Dim rst As New ADODB.Recordset
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While Not rst.EOF
            ' ConvertAll runs at once, so each array takes the current row's values before
            ' MoveNext advances.
            lstRows.Add(Array.ConvertAll(strFields, Function(strField) rst.Fields(strField).Value))
            rst.MoveNext()
        Loop
        rst.Close()
        Return lstRows
    End Function

    ''' <summary>
    ''' Fields come as name and value pairs: AddRow("Passwords", "Person", "Ann", "Password", "")
    ''' sets Person to Ann and Password to an empty string, and leaves every other column unset.
    ''' </summary>
    Private Sub AddRow(strTable As String, ParamArray objFields() As Object)
        Dim rst As New ADODB.Recordset
        rst.Open("Select * from " & strTable, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rst.AddNew()
        ' This steps over the pairs, so the arguments after the table name must come in an even
        ' number.
        For intNo As Integer = 0 To objFields.Length - 1 Step 2
            rst.Fields(objFields(intNo)).Value = objFields(intNo + 1)
        Next
        rst.Update()
        rst.Close()
    End Sub

    'the keys a person presses, each added to what txtEntry holds; a wrong key is taken back with Backspace
    Private Sub TypeKeys(strPhrase As String, Optional strWrongKey As String = "")
        For intNo As Integer = 1 To Len(strPhrase)
            ' The 5 ms pause between keys gives a 23-key phrase at least about 115 ms of elapsed
            ' time.
            Threading.Thread.Sleep(5)
            ' The wrong key goes in as the second character and is taken back at once: for
            ' "Practice makes perfect." with "x" the box shows "Px", then "P", before "r" is
            ' added.
            If intNo = 2 And strWrongKey <> "" Then
                frm.txtEntry.Text = Strings.Left(strPhrase, 1) & strWrongKey
                frm.txtEntry.Text = Strings.Left(strPhrase, 1)
            End If
            frm.txtEntry.Text &= Mid(strPhrase, intNo, 1)
        Next
    End Sub

    'acts on a modal window with this title once the program shows it
    Private Sub WhenShown(strTitle As String, actOnForm As Action(Of Form))
        ' This is a WinForms timer, so it ticks on the UI thread while the program's modal dialog
        ' pumps messages. It must therefore be started before the call that opens the dialog,
        ' because that call only returns once the dialog closes.
        Dim tmrWatch As New Timer With {.Interval = 100}
        AddHandler tmrWatch.Tick,
            Sub()
                For Each frmOpen As Form In Application.OpenForms
                    If frmOpen.Text = strTitle Then
                        ' The timer is stopped before acting, so a later tick cannot act on the
                        ' same window again while it is still open.
                        tmrWatch.Stop()
                        actOnForm(frmOpen)
                        Exit For
                    End If
                Next
            End Sub
        tmrWatch.Start()
    End Sub

    'runs one of the main window's event handlers, as the event would
    Private Sub Handle(strHandler As String)
        ' The handler is looked up by name among frmTyping's non-public instance methods, with the
        ' form as sender; a misspelt name gives Nothing from GetMethod, and the call then fails at
        ' Invoke.
        GetType(frmTyping).GetMethod(strHandler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
    End Sub

    Private Sub LeaveName(strName As String)
        frm.cboName.Text = strName
        ' This stands for typing a name into the combo box and moving away from it.
        Handle("cboName_LostFocus")
    End Sub

    <Fact>
    Public Sub StartListsThePhrasesAcrossTheScreen()
        Assert.Equal({"Now is the time for all good men to come to the aid of the party.", "Practice makes perfect.", "The quick brown fox jumps over the lazy dog."},
                     frm.lstWords.Items.Cast(Of String)())
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width, frm.Width)
    End Sub

    <Fact>
    Public Sub ChoosingAPhraseShowsItsWordsAndTheNamesBestTime()
        ' There are two results for the same phrase; the lower Speed, 12.5, is the one expected as
        ' best, shown as "12.50".
        AddRow("Results", "Person", "Ann", "Date", Now, "Speed", 12.5, "Words", "Practice makes perfect.")
        AddRow("Results", "Person", "Ann", "Date", Now.AddDays(-1), "Speed", 14.0, "Words", "Practice makes perfect.")
        strLoginName = "Ann"
        frm.lstWords.SelectedIndex = 1
        Assert.Equal("Practice makes perfect.", frm.txtMaster.Text)
        ' The expected 4.6 equals the phrase's 23 characters divided by 5.
        Assert.Equal("4.6", frm.txtwords.Text)
        Assert.True(frm.txtBestTime.Visible)
        Assert.Equal("12.50", frm.txtBestTime.Text)
        'a phrase the name has not typed has no best time
        frm.lstWords.SelectedIndex = 2
        Assert.False(frm.txtBestTime.Visible)
    End Sub

    <Fact>
    Public Sub TypingAPhraseLogsTheResult()
        frm.lstWords.SelectedIndex = 1
        TypeKeys("Practice makes perfect.", "x")
        ' Single fails the test unless exactly one result was logged.
        Dim objRow() As Object = Rows("Select * from Results", "Person", "Words", "NoOfWords", "Speed", "WordsPerMinute", "Accuracy").Single()
        ' With no name left, the result is logged under NoName.
        Assert.Equal({"NoName", "Practice makes perfect.", 4.6}, objRow.Take(3))
        Assert.True(objRow(3) > 0)
        Assert.Equal(CDbl(frm.txtTimeTaken.Text), objRow(3))
        Assert.Equal(CDbl(frm.txtWPM.Text), objRow(4))
        ' One wrong key in 23 counts as 22 right: 22/23*100 = 95.652…, compared to six places and
        ' shown as 95.65.
        Assert.Equal(22 / 23 * 100, objRow(5), 6)
        Assert.Equal("95.65", frm.txtAccuracy.Text)
        'the first time is the best
        Assert.Equal(frm.txtTimeTaken.Text, frm.txtBestTime.Text)
        'a phrase wider than the box scrolls as it is typed; the accuracy still counts the whole phrase
        Dim strLong As String = String.Join(" ", Enumerable.Repeat("Practice makes perfect.", 12))
        ' Items.Add returns the new index, so the long phrase is added and selected in one step.
        frm.lstWords.SelectedIndex = frm.lstWords.Items.Add(strLong)
        TypeKeys(strLong, "x")
        Assert.NotEqual(strLong, frm.txtEntry.Text)
        ' The long phrase has 287 characters (12 copies of 23 plus 11 spaces), so one wrong key
        ' gives 286/287*100, shown as 99.65.
        Assert.Equal(Format((Len(strLong) - 1) / Len(strLong) * 100, "###0.00"), frm.txtAccuracy.Text)
    End Sub

    <Fact>
    Public Sub BeatingTheBestTimeShowsTheConfiguredPicture()
        ' A 20 by 10 bitmap saved under a unique temp name gives a real picture file to load.
        Dim strPicture As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".bmp")
        Using bmp As New Drawing.Bitmap(20, 10)
            bmp.Save(strPicture)
        End Using
        ' Only the module variables change, not the Config table, and LoadConfig is not called, so
        ' BestPicturesArray stays as it was loaded.
        strBestPictureFile = strPicture
        intPictureSeconds = 1
        Dim strShown As String = ""
        ' The watcher is registered before typing because the picture window appears while
        ' TypeKeys runs; ImageLocation records the path given to picImage.Load.
        WhenShown("Best Time!", Sub(frmShown) strShown = CType(frmShown, frmImages).picImage.ImageLocation)
        frm.lstWords.SelectedIndex = 1
        TypeKeys("Practice makes perfect.")
        Assert.Equal(strPicture, strShown)
        ' By the time TypeKeys returns, the picture window has closed again after the one second
        ' set above.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(frmOpen) TypeOf frmOpen Is frmImages)
    End Sub

    <Fact>
    Public Sub PhrasesAreAddedDeletedAndSaved()
        frm.btnAdd.PerformClick()
        frm.txtEntry.Text = "A new phrase."
        frm.BtnOk.PerformClick()
        frm.lstWords.SelectedIndex = 0
        frm.btnDelete.PerformClick()
        frm.btnSave.PerformClick()
        ' WordID holds the phrase text, so ordering by it sorts alphabetically and puts "A new
        ' phrase." first; the phrase that was at index 0, "Now is the time…", is gone.
        Assert.Equal({"A new phrase.", "Practice makes perfect.", "The quick brown fox jumps over the lazy dog."},
                     Rows("Select * from Words order by WordID", "WordID").Select(Function(objRow) objRow(0)))
    End Sub

    <Fact>
    Public Sub ANameWithAPasswordAsksForIt()
        ' An empty Password means the name has none, which is why leaving Bob shows no password
        ' box.
        AddRow("Passwords", "Person", "Ann", "Password", "")
        AddRow("Passwords", "Person", "Bob", "Password", "")
        LeaveName("Bob")
        Assert.False(frm.txtPassword.Visible)
        'Ann sets a password, which is kept only as a hash
        LeaveName("Ann")
        frm.txtnewPassword.Text = "secret"
        frm.txtVerify.Text = "secret"
        Handle("txtVerify_Leave")
        Assert.NotEqual("secret", Rows("Select * from Passwords where Person = 'Ann'", "Password").Single()(0))
        ' cboName_Enter runs before the second LeaveName, as it would when focus comes back to the
        ' box.
        Handle("cboName_Enter")
        LeaveName("Ann")
        Assert.True(frm.txtPassword.Visible)
        'a wrong password logs no one in; the right one logs in
        WhenShown("SimpleTyping", Sub(frmMessage) frmMessage.Close())
        frm.txtPassword.Text = "wrong"
        Handle("txtPassword_Leave")
        Assert.Equal("NoName", strLoginName)
        Assert.False(frm.chkDelete.Visible)
        frm.txtPassword.Text = "secret"
        Handle("txtPassword_Leave")
        Assert.Equal("Ann", strLoginName)
    End Sub

    <Fact>
    Public Sub DeletingANamesDetailsNeedsTheDeletePassword()
        AddRow("Passwords", "Person", "Ann", "Password", "")
        AddRow("Results", "Person", "Ann", "Date", Now, "Words", "Practice makes perfect.")
        AddRow("Results", "Person", "Bob", "Date", Now, "Words", "Practice makes perfect.")
        strDelPassword = "zap"
        Assert.False(frm.chkDelete.Visible)
        LeaveName("Ann")
        Assert.True(frm.chkDelete.Visible)
        ' The same steps run twice, first with a wrong delete password and then with the one set
        ' in strDelPassword.
        For Each strAnswer As String In {"nope", "zap"}
            WhenShown("Confirm Deletion Password",
                Sub(frmAsk)
                    ' The answer box is found as the only TextBox on the prompt, and the prompt's
                    ' AcceptButton submits it.
                    frmAsk.Controls.OfType(Of TextBox)().Single().Text = strAnswer
                    frmAsk.AcceptButton.PerformClick()
                End Sub)
            ' Only the wrong answer is followed by a message box, which must also be closed for
            ' the check to return.
            If strAnswer = "nope" Then WhenShown("SimpleTyping", Sub(frmMessage) frmMessage.Close())
            frm.chkDelete.Checked = True
            ' Either way the box is unchecked again once the prompt has been answered.
            Assert.False(frm.chkDelete.Checked)
            'a wrong password deletes nothing
            If strAnswer = "nope" Then Assert.Equal(3, Rows("Select * from Results", "Person").Count + Rows("Select * from Passwords", "Person").Count)
        Next
        ' The right password removes only Ann's rows: Bob's result stays, and Ann's password row
        ' goes, leaving Passwords empty.
        Assert.Equal({"Bob"}, Rows("Select * from Results", "Person").Select(Function(objRow) objRow(0)))
        Assert.Empty(Rows("Select * from Passwords", "Person"))
    End Sub

    <Fact>
    Public Sub HistoryListsTheLoggedResults()
        AddRow("Results", "Person", "Ann", "Date", Now, "Speed", 12.5, "Words", "Practice makes perfect.", "WordsPerMinute", 22.1, "Accuracy", 100)
        ' The History window opens without blocking, since the test goes on and finds it among the
        ' open forms.
        frm.btnHistory.PerformClick()
        Dim frmShown As frmHistory = Application.OpenForms.OfType(Of frmHistory)().Single()
        Assert.Equal({"Ann", "Practice makes perfect.", "12.500", "22.1", "100.00"},
                     frmShown.lvwHistory.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Where(Function(s, i) i <> 1).Select(Function(s) s.Text))
        frmShown.Close()
    End Sub

    <Fact>
    Public Sub ConfigurationIsSavedAndApplied()
        ' A folder with one picture and one text file tests the extension filter: only Ann.jpg
        ' should enter BestPicturesArray.
        Dim strFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        IO.File.WriteAllText(IO.Path.Combine(strFolder, "Ann.jpg"), "")
        IO.File.WriteAllText(IO.Path.Combine(strFolder, "notes.txt"), "")
        WhenShown("Configuration",
            Sub(frmShown)
                Dim frmSettings As frmConfig = CType(frmShown, frmConfig)
                frmSettings.txtBestPicture.Text = strFolder
                frmSettings.nudTrophySeconds.Value = 3
                frmSettings.chkShowTrophy.Checked = False
                frmSettings.btnColour.BackColor = Drawing.Color.LightBlue
                frmSettings.btnOK.PerformClick()
            End Sub)
        ' The menu click opens the Configuration window, and the watcher fills it in and clicks
        ' OK, which saves and reloads.
        frm.ConfigurationToolStripMenuItem.PerformClick()
        ' Integer columns read back as Long, so the expected trophy seconds and colour are given
        ' as Long values.
        Assert.Equal(New Object() {strFolder, 3L, False, CLng(Drawing.Color.LightBlue.ToArgb())},
                     Rows("Select * from Config", "BestPictureFile", "TrophySeconds", "ShowTrophy", "ScreenColour").Single())
        Assert.Equal(3, intTrophySeconds)
        Assert.Equal({IO.Path.Combine(strFolder, "Ann.jpg")}, BestPicturesArray.Cast(Of String)())
        Assert.Equal(Drawing.Color.LightBlue.ToArgb(), frm.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub HelpFileStandsBesideTheProgram()
        'the file the Help menu opens from the program's folder, compiled with its topic
        Dim bytHelp() As Byte = IO.File.ReadAllBytes(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmTyping).Assembly.Location), "LearnTyping.chm"))
        ' The file is checked for the compiled-help signature at its start and for the topic's
        ' name inside it.
        Assert.StartsWith("ITSF", Text.Encoding.ASCII.GetString(bytHelp))
        Assert.Contains("/LearnTyping.htm", Text.Encoding.ASCII.GetString(bytHelp))
    End Sub

    <Fact>
    Public Sub StandInReadsDateLiteralsAndWritesBackTheChangedRow()
        'dates are kept to the second, so the #date# of the same second finds the row
        AddRow("Results", "Person", "Ann", "Date", New Date(2026, 1, 2, 3, 4, 5, 678), "Accuracy", 90)
        AddRow("Results", "Person", "Ann", "Date", New Date(2026, 1, 2, 3, 4, 6), "Accuracy", 80)
        Dim rst As New ADODB.Recordset
        ' The #…# literal becomes a parameter holding the same second-level text, so the date
        ' comparison is text against text.
        rst.Open("Select * from Results where Person = 'ann' and Date = #" & New Date(2026, 1, 2, 3, 4, 5) & "#", dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Assert.False(rst.EOF)
        rst.Fields("Accuracy").Value = 95
        rst.Update()
        rst.MoveNext()
        ' Exactly one row matched, so one MoveNext reaches EOF.
        Assert.True(rst.EOF)
        rst.Close()
        ' Only the changed Accuracy was written, and only to the matched row: 90 became 95 while
        ' the 80 row stayed.
        Assert.Equal({95.0, 80.0}, Rows("Select * from Results order by Date", "Accuracy").Select(Function(objRow) objRow(0)))
    End Sub
End Class
