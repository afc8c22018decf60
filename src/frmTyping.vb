''' <summary>
''' Runs a typing-practice screen. The account holder picks a stored phrase and types it into an
''' entry box, which is checked one character at a time against the phrase; on finishing, the
''' elapsed seconds, words per minute and accuracy are written to the Results table through the
''' shared dcnSupport connection. Timing turns "yyyy.MM.dd HH:mm:ss:fff" stamps into milliseconds
''' with ConvertMilliseconds, while tmrProg shows the running time and tmrTrophy sets how long a new
''' best time is celebrated before a picture or movie follows. The name box and password boxes form
''' a login sequence: Enter loads names, LostFocus looks the name up in Passwords, and the password
''' boxes check or set a salted hash; strLoginName, set along that path, decides whose results are
''' read, saved or deleted. Handlers share form-level flags such as BtnOk.Visible (adding a phrase
''' rather than typing) and blnIgnoreSelectionChange, so the order in which focus and text events
''' fire matters.
''' </summary>
Public Class frmTyping
    ''' <summary>
    ''' Start and finish stamps in "yyyy.MM.dd HH:mm:ss:fff" form; they are shown on screen and fed
    ''' to ConvertMilliseconds.
    ''' </summary>
    Private strStart As String
    Private strEnd As String
    Private dteStart As Date
    Private dteEnd As Date
    ''' <summary>
    ''' Millisecond counts from ConvertMilliseconds; their difference divided by 1000 gives the
    ''' seconds shown as the time taken and by tmrProg.
    ''' </summary>
    Private dblStart As Double
    Private dblEnd As Double
    Private dblSeconds As Double
    Private strReportFolder As String
    Private strFile As String
    Private blnPromptPassword As Boolean
    Private dblAccuracy As Double
    ''' <summary>
    ''' Count of typed characters that differed from the phrase at the same position since
    ''' Start_Clock; a character retyped after Backspace is checked again and can add another error.
    ''' </summary>
    Private intError As Integer
    ''' <summary>
    ''' True while the last key pressed was Backspace, so txtEntry_TextChanged skips the character
    ''' check for the text change that key causes.
    ''' </summary>
    Private blnBack As Boolean
    ''' <summary>
    ''' Set just before txtEntry_TextChanged rewrites the entry text itself, so the nested
    ''' TextChanged call that follows shifts txtMaster to match.
    ''' </summary>
    Private blnMove As Boolean
    Private dblWordsLength As Double
    Private dblCurrentWordsLength As Double
    ''' <summary>
    ''' True when the whole phrase is wider than txtMaster; this turns on the 20-character scrolling
    ''' in txtEntry_TextChanged.
    ''' </summary>
    Private blnExceedsField As Boolean
    ''' <summary>
    ''' Makes cboName_LostFocus look the name up in Passwords once per entry into the name box;
    ''' cboName_Enter clears it.
    ''' </summary>
    Private blnCheckedName As Boolean
    ''' <summary>
    ''' Raised while code changes cboName or moves focus, so the selection and lost-focus handlers
    ''' ignore those changes.
    ''' </summary>
    Private blnIgnoreSelectionChange As Boolean = False
    ''' <summary>
    ''' Full text of the selected phrase; txtMaster may show only its tail once scrolling starts, so
    ''' accuracy, the word count and the saved Words value use this instead.
    ''' </summary>
    Private strMaster As String
    Private strText As String
    ''' <summary>
    ''' 1-based position in strMaster of the first character shown in txtMaster; it rises by 20 at
    ''' each scroll.
    ''' </summary>
    Private intStartText As Integer
    ''' <summary>
    ''' True once this session has created a Passwords row for the name, so txtPassword_Leave treats
    ''' the typed password as a new one to verify instead of checking it.
    ''' </summary>
    Private blnNew As Boolean = False

    ''' <summary>
    ''' Every value built into SQL text here passes through this, e.g. it's becomes it''s.
    ''' </summary>
    Private Function SqlText(strValue As String) As String
        'double any single quotes so the value stays inside its SQL string literal
        Return Replace(strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Derives 32 bytes with PBKDF2 (SHA-256, 10000 rounds) from the password and a 16-byte salt
    ''' and returns base64 salt, a colon, then base64 hash. Base64 never contains a colon, so
    ''' splitting at it recovers the salt. Passing the stored value reuses its salt, so an equal
    ''' password gives an identical string and can be compared with =.
    ''' </summary>
    Private Function HashPassword(strPassword As String, Optional strStored As String = "") As String
        'only a salted hash of a password is kept; a stored hash gives the salt to check a password against it
        Dim bytSalt(15) As Byte
        If Len(strStored) = 0 Then
            ' A new random salt when nothing is stored, so two accounts with the same password get
            ' different stored strings.
            Security.Cryptography.RandomNumberGenerator.Create().GetBytes(bytSalt)
        ElseIf InStr(strStored, ":") = 0 Then
            Return strPassword 'a password kept before passwords were hashed is checked as it stands
        Else
            ' Only the part before the colon is read; the hash part is recomputed here and
            ' compared by the caller.
            bytSalt = Convert.FromBase64String(Split(strStored, ":")(0))
        End If
        Using pbkHash As New Security.Cryptography.Rfc2898DeriveBytes(strPassword, bytSalt, 10000, Security.Cryptography.HashAlgorithmName.SHA256)
            Return Convert.ToBase64String(bytSalt) & ":" & Convert.ToBase64String(pbkHash.GetBytes(32))
        End Using
    End Function

    ''' <summary>
    ''' Loads the chosen phrase and resets the entry for a fresh attempt.
    ''' </summary>
    Private Sub lstWords_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstWords.SelectedIndexChanged
        If lstWords.SelectedIndex >= 0 Then
            blnBack = False
            txtMaster.Text = lstWords.Items(lstWords.SelectedIndex)
            ' Words are counted as characters divided by five, e.g. a 23-character phrase gives
            ' 4.6; this text is read back as the word count for words per minute.
            txtwords.Text = Format(Len(txtMaster.Text) / 5, "###0.0")
            strMaster = txtMaster.Text
            intStartText = 1
            ' Pixel width of the phrase in the box's font decides whether the entry will need
            ' scrolling.
            Dim sz As Size = TextRenderer.MeasureText(txtMaster.Text, txtMaster.Font)
            dblCurrentWordsLength = sz.Width
            If dblCurrentWordsLength > txtMaster.Width Then
                blnExceedsField = True
            Else
                blnExceedsField = False
            End If
            ' Clearing the entry raises TextChanged, which returns at once for empty text; the
            ' focus call that follows raises GotFocus, which starts a fresh attempt.
            txtEntry.Text = ""
            'determine whether to display the best time
            DisplayBestTime()
            'place the cursor in the txtEntry box
            txtEntry.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reads the fastest earlier result for strLoginName on this phrase; Speed holds seconds taken,
    ''' so ascending order puts the best first.
    ''' </summary>
    Private Sub DisplayBestTime()
        Dim rstBest As New ADODB.Recordset
        Dim strSQL As String
        'determine if this account has typed the selected words before
        strSQL = "Select * from Results where Person = '" & SqlText(strLoginName) & "' and Words = '" & SqlText(strMaster) & "'  order by Speed asc"
        rstBest.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rstBest.EOF Then
            'there are no records on this, so no best result. Don't display the best time text boxes.
            lblBest.Visible = False
            txtBestTime.Visible = False
            ' Large value, so a finished attempt under it counts as a new best.
            txtBestTime.Text = "999.999"
        Else
            rstBest.MoveFirst()
            'display the information regarding the best result for this person for the current selected words.
            lblBest.Visible = True
            txtBestTime.Visible = True
            txtBestTime.Text = Format(rstBest.Fields("Speed").Value, "###0.00")
        End If

        rstBest.Close()
    End Sub

    ''' <summary>
    ''' Starts a fresh attempt whenever the empty entry box gains focus, unless a new phrase is
    ''' being entered.
    ''' </summary>
    Private Sub txtEntry_GotFocus(sender As Object, e As System.EventArgs) Handles txtEntry.GotFocus
        If Len(txtEntry.Text) = 0 Then
            'check that the OK to Add function is inactive
            If BtnOk.Visible = True Then
                Exit Sub
            End If
            Start_Clock()
        End If
    End Sub
    Private Sub txtEntry_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEntry.KeyDown
        'determine if the back key has been pressed
        If e.KeyCode = Keys.Back Then
            blnBack = True
        Else
            blnBack = False
        End If
    End Sub
    Private Sub txtEntry_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtEntry.KeyPress
    End Sub
    ''' <summary>
    ''' Runs on every change of txtEntry, including changes this handler makes itself. It starts the
    ''' clock on the first character, checks the newest character, and on an exact match finishes,
    ''' saves the result and compares it with the best time.
    ''' </summary>
    Private Sub txtEntry_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtEntry.TextChanged
        Dim strSQL As String
        Dim intChr As Integer
        Dim rst As ADODB.Recordset
        Dim sz As Size
        If BtnOk.Visible = True Then
            'means we are adding more words to the list so do not execute this code.
            Exit Sub
        End If
        'check if the text has to be moved 
        If blnMove Then
            blnMove = False
            ' Shows the phrase from intStartText on, so the entry and master boxes stay aligned
            ' character for character after a scroll.
            txtMaster.Text = Mid(strMaster, intStartText)
            'ensure the cursor enters the txtEntry Field at the point where the last character is
            txtEntry.Select(txtEntry.Text.Length, 1)
        End If
        'determine how many characters there have been input
        intChr = Len(txtEntry.Text)
        'check if there are any characters to display
        If intChr = 0 Then Exit Sub
        ' The first character starts timing, so time spent before typing does not count.
        If intChr = 1 Then
            txtProgTime.Text = "0.00"
            tmrProg.Enabled = True
            'character typed - start the clock.
            strStart = DateTime.Now.ToString("yyyy.MM.dd HH:mm:ss:fff")
            txtStartTime.Text = strStart
            dblStart = ConvertMilliseconds(strStart)
        End If
        'check if the back space has been pressed
        If blnBack Then
            Exit Sub
        End If
        'check if the keypress is matching the master text.
        If Strings.Right(txtEntry.Text, 1) <> Mid(txtMaster.Text, intChr, 1) Then
            Console.Beep()
            Try
                ' Errors from playing the sound are ignored, leaving just the beep.
                My.Computer.Audio.Play(strSoundFileName)

            Catch
            End Try
            intError += 1
        End If
        ' Finishing needs the entry to equal the shown text exactly, so mistyped characters must
        ' be corrected before the attempt ends.
        If txtEntry.Text = txtMaster.Text Then
            'the sentence has been completed, so stop the clock.
            tmrProg.Enabled = False
            dteEnd = Now
            strEnd = DateTime.Now.ToString("yyyy.MM.dd HH:mm:ss:fff")
            txtStopTime.Text = strEnd
            dblEnd = ConvertMilliseconds(strEnd)
            ' e.g. 12,000 ms between the stamps gives 12.000 seconds.
            txtTimeTaken.Text = Format((dblEnd - dblStart) / 1000, "######0.000")
            ' Words over minutes: 4.6 words in 12 seconds is 4.6 / 0.2 = 23.0 words per minute.
            txtWPM.Text = Format(CDbl(txtwords.Text) / ((dblEnd - dblStart) / 1000 / 60), "###0.0")
            ' e.g. a 40-character phrase with 2 errors gives (38 / 40) * 100 = 95.00; more errors
            ' than characters give a negative figure.
            dblAccuracy = ((Len(strMaster) - intError) / Len(strMaster)) * 100 'convert to a percentage
            txtAccuracy.Text = Format(dblAccuracy, "###0.00")
            lblBest.Visible = True 'No longer only when the name is nominated.
            txtBestTime.Visible = True
            rst = New ADODB.Recordset
            ' An empty login is saved as NoName, so a name is stored with each result written
            ' here.
            If Len(Trim(strLoginName)) = 0 Then
                strLoginName = "NoName"
            End If
            strSQL = "Select * from Results where Person = '" & SqlText(strLoginName) & "' and Date = #" & Now() & "#"
            rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            'determine if you are typeing at the rate of date and time(to second) that you've done in the past. 
            'If so, then do not record it, so you do not skew your results.
            If rst.EOF Then
                'only inputs new values if it is a different time slot from the prior entry.
                rst.AddNew()
                rst.Fields("Person").Value = strLoginName
                rst.Fields("Date").Value = Now
                rst.Fields("Accuracy").Value = dblAccuracy
                ' Speed stores the seconds taken, which DisplayBestTime sorts ascending to find
                ' the best.
                rst.Fields("Speed").Value = Convert.ToDouble(txtTimeTaken.Text)
                rst.Fields("Words").Value = strMaster
                If Len(txtwords.Text) = 0 Then txtwords.Text = "0"
                rst.Fields("NoOfWords").Value = CDbl(txtwords.Text)
                If Len(txtWPM.Text) = 0 Then txtWPM.Text = 0
                rst.Fields("WordsPerMinute").Value = CDbl(txtWPM.Text)
                rst.Update()
            Else
                MsgBox("Cannot update as an entry for this time already exists")
            End If

            rst.Close()
            ' An empty or zero best time is replaced with this attempt's time, so the attempt does
            ' not register as beating it.
            If Len(txtBestTime.Text) = 0 Then
                txtBestTime.Text = "0"
            End If
            If Convert.ToDouble(txtBestTime.Text) = 0 Then
                txtBestTime.Text = txtTimeTaken.Text
            End If
            ' A lower time is a better result.
            If Convert.ToDouble(txtTimeTaken.Text) < Convert.ToDouble(txtBestTime.Text) Then
                'has beaten the best time. Celebrate! - if a valid time has been recorded.
                txtBestTime.Text = txtTimeTaken.Text
                If Convert.ToDouble(txtBestTime.Text) > 0 Then 'only by the system capturing the current entry is sufficient
                    'enable the trophy picture
                    If blnShowTrophy Then 'is the option to show the trophy
                        btnTrophy.Visible = True
                    End If
                    ' e.g. intTrophySeconds of 3 gives 3000 ms, after which tmrTrophy_Tick turns
                    ' the timer off.
                    tmrTrophy.Interval = intTrophySeconds * 1000
                    tmrTrophy.Enabled = True
                    Dim ctr As Integer = 0
                    ' Keeps the form responsive and waits here until tmrTrophy_Tick disables the
                    ' timer, so the picture and movie follow only after the trophy period ends.
                    Do While tmrTrophy.Enabled = True
                        Application.DoEvents()
                        ' ctr makes the best-time sound start once, on the first pass.
                        If ctr = 0 Then
                            If Len(Trim(strBestSoundFile)) > 0 Then
                                PlayBestsound()
                            End If
                            ctr += 1
                        End If
                        Sleep(100)
                    Loop
                    ' Each celebration call is wrapped so a failure to show it does not stop the
                    ' handler.
                    If Len(Trim(strBestPictureFile)) > 0 Then
                        Try
                            PlayBestPicture()
                        Catch

                        End Try
                    End If
                    If Len(Trim(strBestMovieFile)) > 0 Then
                        'play a movie
                        Try
                            PlayBestMovie()
                        Catch

                        End Try
                    End If
                End If
            End If
        End If
        ' Scrolls by 20 characters once the typed text fills 90% of the entry box. With
        ' intStartText at 1 and 60 characters typed, intStartText becomes 21 and the entry is
        ' rewritten to characters 21 to 60 of the phrase. The nested TextChanged call then sets
        ' txtMaster to the phrase from character 21, so position 40 of both boxes holds phrase
        ' character 60.
        If blnExceedsField Then
            sz = TextRenderer.MeasureText(txtEntry.Text, txtEntry.Font)
            If sz.Width > (0.9 * txtEntry.Width) Then
                Me.blnMove = True
                intStartText += 20
                txtEntry.Text = Mid(strMaster, intStartText, Len(txtEntry.Text) - 20)

            End If
        End If


    End Sub

    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click
        Start_Clock()
    End Sub
    ''' <summary>
    ''' Resets the display and the per-attempt counters; timing itself begins with the first typed
    ''' character in txtEntry_TextChanged.
    ''' </summary>
    Private Sub Start_Clock()
        blnBack = False
        'turn off the trophy picture, stop the timer if it is running. Turn off the time displayed.
        tmrTrophy.Enabled = False
        txtMaster.Text = strMaster
        txtWPM.Text = ""
        intStartText = 1
        btnTrophy.Visible = False
        BtnOk.Visible = False
        blnMove = False
        txtTimeTaken.Text = ""
        txtAccuracy.Text = ""
        ' Clearing the entry raises TextChanged, which exits on empty text.
        txtEntry.Text = ""
        dteStart = Now
        dblSeconds = 0
        dblAccuracy = 0
        intError = 0
        txtEntry.Focus()
    End Sub

    ''' <summary>
    ''' Turns a "yyyy.MM.dd HH:mm:ss:fff" stamp into milliseconds counted from the OLE Automation
    ''' day zero, so two stamps on different days still subtract correctly.
    ''' </summary>
    Private Function ConvertMilliseconds(strTime As String) As Double
        Dim strWork As String
        ' The last 12 characters are "HH:mm:ss:fff"; e.g. "10:15:30:250" gives 250 + 30*1000 +
        ' 15*60000 + 10*3600000 = 36,930,250 ms, and the date part adds its OADate day count times
        ' 86,400,000.
        strWork = Strings.Right(strTime, 12)
        ConvertMilliseconds = Convert.ToDouble(Mid(strWork, 10, 3)) + CDbl(Mid(strWork, 7, 2)) * 1000 + CDbl(Mid(strWork, 4, 2)) * 60 * 1000 + CDbl(Strings.Left(strWork, 2)) * 60 * 60 * 1000 + DateSerial(Strings.Left(strTime, 4), Mid(strTime, 6, 2), Mid(strTime, 9, 2)).ToOADate() * 24 * 60 * 60 * 1000
    End Function

    ''' <summary>
    ''' Clears the entry for another try at the same phrase; clearing fires TextChanged, which exits
    ''' on empty text.
    ''' </summary>
    Private Sub btnRestart_Click(sender As System.Object, e As System.EventArgs) Handles btnRestart.Click
        txtTimeTaken.Text = ""
        txtAccuracy.Text = ""
        BtnOk.Visible = False
        blnBack = False
        txtEntry.Text = "" 'reset the typing process
        txtEntry.Focus()
    End Sub

    ''' <summary>
    ''' While BtnOk is visible the entry box is a plain editor for a new phrase: txtEntry_GotFocus
    ''' and txtEntry_TextChanged both return early.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        BtnOk.Visible = True
        txtMaster.Text = ""
        txtEntry.Text = ""
        txtEntry.Focus()
    End Sub

    ''' <summary>
    ''' Adds the entry text as a phrase; the list is written to the database only by Save.
    ''' </summary>
    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        lstWords.Items.Add(txtEntry.Text)
        CalculateMaxWordsLength()
        BtnOk.Visible = False
        txtEntry.Text = ""
    End Sub

    Private Sub btnStop_Click(sender As System.Object, e As System.EventArgs) Handles btnStop.Click
        'do not save the words in the listbox.
        Me.Close()
        blnStopProgram = True
    End Sub

    ''' <summary>
    ''' Recomputes the widest phrase after a removal.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If lstWords.SelectedIndex <> -1 Then
            lstWords.Items.RemoveAt(lstWords.SelectedIndex)
            txtEntry.Text = ""
        End If
        CalculateMaxWordsLength()
    End Sub

    ''' <summary>
    ''' Replaces the whole Words table with the list. All rows are deleted, then each item is added
    ''' in list order, with WordID holding the phrase text itself. Load reads in WordID order, so
    ''' phrases come back sorted by text rather than in list order.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim strSQL As String
        Dim intNo As Integer
        Dim rst As New ADODB.Recordset
        ' store the current state to the Search database
        'first delete all of the records on file.
        strSQL = "delete from words"
        ' A DELETE run through Recordset.Open returns no rows; the same Recordset object is then
        ' opened on the table for adding.
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        strSQL = "Select * from Words order by WordID"
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        For intNo = 0 To lstWords.Items.Count - 1
            'now write the selected items in the list box back into the table
            rst.AddNew()
            rst.Fields("WordID").Value = lstWords.Items(intNo)
            rst.Update()
        Next
        rst.Close()
    End Sub

    ''' <summary>
    ''' Finds the pixel width of the widest phrase and shows lblSize when it is wider than the list
    ''' box.
    ''' </summary>
    Private Sub CalculateMaxWordsLength()
        Dim intNo As Integer = 0
        dblWordsLength = 0
        'Calculate the maximum size of the text in the listbox
        For intNo = 0 To lstWords.Items.Count - 1
            Dim sz As Size = TextRenderer.MeasureText(lstWords.Items(intNo), lstWords.Font)
            If dblWordsLength < sz.Width Then
                dblWordsLength = sz.Width
            End If
        Next
        If dblWordsLength > lstWords.Size.Width Then
            lblSize.Visible = True
        Else
            lblSize.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the phrase list from Words, hides the password prompts until a name is checked, and
    ''' stretches the form across the primary screen from its left edge.
    ''' </summary>
    Private Sub frmTyping_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim rst As ADODB.Recordset
        Dim strSQL As String
        ScreenChange(Me)
        rst = New ADODB.Recordset
        strSQL = "Select * from Words order by WordID"
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While Not rst.EOF
            lstWords.Items.Add(rst.Fields("WordID").Value)
            rst.MoveNext()
        Loop
        rst.Close()
        CalculateMaxWordsLength()
        lblPassword.Visible = False
        txtPassword.Visible = False
        'make name the first thing that you requre
        lblVerify.Visible = False
        txtVerify.Visible = False
        txtPassword.Text = ""
        Left = 0
        Width = Screen.PrimaryScreen.Bounds.Width
    End Sub

    ''' <summary>
    ''' Each entry into the name box reloads the names from Passwords and hides the password
    ''' prompts; blnCheckedName is cleared so leaving the box checks the name again.
    ''' </summary>
    Private Sub cboName_Enter(sender As Object, e As System.EventArgs) Handles cboName.Enter
        blnNew = False
        ' Clearing and refilling the items can raise SelectedIndexChanged, which this flag makes
        ' ignore.
        blnIgnoreSelectionChange = True
        blnCheckedName = False
        cboName.Items.Clear()
        Dim rst As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "Select * from Passwords order by Person"
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        While Not rst.EOF
            cboName.Items.Add(rst.Fields("Person").Value)
            rst.MoveNext()
        End While
        rst.Close()
        lblVerify.Visible = False
        txtVerify.Visible = False
        lblPassword.Visible = False
        txtPassword.Visible = False
        blnIgnoreSelectionChange = False
    End Sub
    ''' <summary>
    ''' Normalises the chosen name into strLoginName: trimmed, proper case and with apostrophes
    ''' removed, e.g. " ann lee" becomes "Ann Lee"; an empty name becomes NoName.
    ''' </summary>
    Private Sub cboName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboName.SelectedIndexChanged
        If Not blnIgnoreSelectionChange Then
            strLoginName = Trim(StrConv(cboName.Text, VbStrConv.ProperCase))
            strLoginName = strLoginName.Replace("'", "")
            If Len(Trim(strLoginName)) > 0 Then
                If txtPassword.Visible Then 'set focus in the password box
                    txtPassword.Focus()
                End If
            Else
                strLoginName = "NoName"
                blnNew = False
            End If
        ElseIf Len(Trim(cboName.Text)) = 0 Then
            strLoginName = "NoName"
            blnNew = False
        End If
    End Sub
    ''' <summary>
    ''' When the box is left, looks the typed name up once in Passwords and decides whether to offer
    ''' a new account, show the password box or move on to the phrase list.
    ''' </summary>
    Private Sub cboName_LostFocus(sender As Object, e As EventArgs) Handles cboName.LostFocus
        'Pprocess the result.
        Dim rst As ADODB.Recordset
        Dim strSQL As String
        If Not blnIgnoreSelectionChange Then
            blnPromptPassword = False
            lblPassword.Visible = False
            txtPassword.Visible = False
            txtPassword.Text = ""
            If Len(Trim(cboName.Text)) = 0 Then
                strLoginName = "NoName"
                blnCheckedName = True
            Else
                ' Here the name is taken as typed, replacing the value set by
                ' SelectedIndexChanged.
                strLoginName = cboName.Text
            End If
            If Not blnCheckedName Then
                blnCheckedName = True
                rst = New ADODB.Recordset
                strSQL = "Select * from Passwords where Person = '" & SqlText(strLoginName) & "'"
                rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' No row: offer to create one with an empty Password, then ask whether a password
                ' is wanted; chkPassword then offers setting it.
                If rst.EOF Then
                    'name not in the file; prompt for creation
                    If MsgBox("You do not currently have a valid login. Do you want to create one now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'need to create an entry - request the account holder enters and verifies passwprd
                        rst.AddNew()
                        blnNew = True
                        rst.Fields("Person").Value = strLoginName
                        rst.Fields("Password").Value = ""
                        rst.Update()
                        If MsgBox("Do you want to use a password?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            blnPromptPassword = True
                            chkPassword.Visible = True
                        Else
                            blnPromptPassword = False
                            chkPassword.Visible = False
                            lstWords.Focus()
                        End If
                    Else
                        blnPromptPassword = False
                    End If
                    ' Best time for a new account; a faster attempt beats it.
                    txtBestTime.Text = "99.999"
                ElseIf Not IsDBNull(rst.Fields("Password").Value) Then
                    If Len(rst.Fields("Password").Value) > 0 Then
                        blnPromptPassword = True
                    Else
                        blnPromptPassword = False
                    End If
                Else
                    blnPromptPassword = False
                End If
                rst.Close()
                ' Shown only after a lookup; a failed password check hides it again.
                chkDelete.Visible = True 'the name is checked, so its details may be deleted
                If blnPromptPassword Then
                    txtPassword.Visible = True
                    lblPassword.Visible = True
                    ' Focus moves inside the flag so handlers reacting to it treat the change as
                    ' code-driven.
                    blnIgnoreSelectionChange = True 'inhibit the focus lock routine
                    txtPassword.Focus()
                    blnIgnoreSelectionChange = False
                    Exit Sub
                End If
            Else
                lstWords.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking shows the password box so a new password can be typed.
    ''' </summary>
    Private Sub chkPassword_CheckedChanged(sender As Object, e As EventArgs) Handles chkPassword.CheckedChanged
        If chkPassword.Checked Then 'need to enter a new password
            txtPassword.Visible = True
            lblPassword.Visible = True 'safer just in case
            txtPassword.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the password box either starts creating a password (no row, a new account or an
    ''' empty stored password) or checks the typed one against the stored hash; a mismatch sets the
    ''' login to NoName.
    ''' </summary>
    Private Sub txtPassword_Leave(sender As Object, e As System.EventArgs) Handles txtPassword.Leave
        Dim rst As ADODB.Recordset
        Dim strSQL As String
        If Len(Trim(txtPassword.Text)) > 0 Then
            lblVerify.Visible = False
            txtVerify.Visible = False
            rst = New ADODB.Recordset
            ' Looks the account up by the text in the name box.
            strSQL = "Select * from Passwords where Person = '" & SqlText(cboName.Text) & "'"
            rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rst.EOF Then
                'name not in the file; prompt for creation
                If Not chkPassword.Checked Then
                    If MsgBox("You do not currently have a valid login. Do you want to create one now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'need to create an entry - request the account holder enters and verifies passwprd
                        'determine if a password is required
                        If Len(txtPassword.Text) = 0 Then
                            MsgBox("Password will not be used")
                            rst.AddNew()
                            rst.Fields("Person").Value = strLoginName
                            rst.Fields("Password").Value = ""
                            rst.Update()
                            rst.Close()
                            Exit Sub
                        End If
                        'Now enter the new password
                        txtnewPassword.Text = txtPassword.Text
                        lblVerify.Visible = True
                        txtVerify.Visible = True
                        rst.Close()
                        Exit Sub
                    End If
                End If
                rst.Close()
            Else 'entered password doesn't equal the file password. change it
                If blnNew Then
                    'this is only enterd when you have created a new user and set a password. before you can visit the file again, then another password could be entered before the password is checked.
                    txtnewPassword.Text = txtPassword.Text
                    txtVerify.Visible = True
                    lblVerify.Visible = True
                    txtVerify.Focus()
                Else
                    If rst.Fields("Password").Value = "" Then
                        txtnewPassword.Text = txtPassword.Text
                        txtVerify.Visible = True
                        lblVerify.Visible = True
                        txtVerify.Focus()
                    ElseIf rst.Fields("Password").Value <> HashPassword(txtPassword.Text, rst.Fields("Password").Value) Then
                        MsgBox("Password does not match the one on file")
                        txtPassword.Text = ""
                        strLoginName = "NoName" 'not logged in, so nothing is kept, changed or deleted under the name
                        chkPassword.Checked = False
                        chkDelete.Visible = False
                    Else
                        strLoginName = cboName.Text 'the password matches, so log in under the name
                        chkDelete.Visible = True
                    End If
                End If
                rst.Close()
                ' With chkPassword ticked, the new and verify boxes are shown so the stored
                ' password can be replaced.
                If chkPassword.Checked Then
                    lblVerify.Visible = True
                    txtVerify.Visible = True
                    lblNewPassword.Visible = True
                    txtnewPassword.Visible = True
                    txtnewPassword.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtPassword_MouseHover(sender As Object, e As System.EventArgs) Handles txtPassword.MouseHover

    End Sub

    Private Sub txtPassword_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPassword.TextChanged

    End Sub

    ''' <summary>
    ''' Stores the new password once it has been typed twice the same; the Password field is written
    ''' here as HashPassword output, not as the typed text.
    ''' </summary>
    Private Sub txtVerify_Leave(sender As Object, e As System.EventArgs) Handles txtVerify.Leave
        If Len(Trim(cboName.Text)) = 0 Then
            MsgBox("Can only set a password where a name is nominated")
            Exit Sub
        End If
        If Len(Trim(txtnewPassword.Text)) = 0 Then
            Exit Sub
        End If
        If txtVerify.Text = txtnewPassword.Text Then
            'set the password
            Dim rst As New ADODB.Recordset
            Dim strSQL As String
            strSQL = "Select * from Passwords where Person = '" & SqlText(strLoginName) & "'"
            rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            'Remember if no record, then write the data.
            If rst.EOF Then
                rst.AddNew()
                blnNew = True 'remembers that this is a new password written for this person.
                rst.Fields("Person").Value = strLoginName
                rst.Fields("Password").Value = HashPassword(txtVerify.Text)
                rst.Update()
            Else
                blnNew = False
                rst.Fields("Person").Value = strLoginName
                rst.Fields("Password").Value = HashPassword(txtVerify.Text)
                rst.Update()
            End If
            rst.Close()
            lblNewPassword.Visible = False
            lblVerify.Visible = False
            txtnewPassword.Visible = False
            txtVerify.Visible = False
        Else
            If MsgBox("Password does not verify. Do you want to try again?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                txtVerify.Text = ""
                txtVerify.Focus()
            Else
                txtVerify.Text = ""
                MsgBox("Password will remain unchanged")
                lblNewPassword.Visible = False
                lblVerify.Visible = False
                txtnewPassword.Visible = False
                txtVerify.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends focus straight to the second typing.
    ''' </summary>
    Private Sub txtnewPassword_Leave(sender As Object, e As System.EventArgs) Handles txtnewPassword.Leave
        txtVerify.Focus()
    End Sub

    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs) Handles btnHistory.Click
        'display the history form.
        frmHistory.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("This application was written by Dana Morrow to encourage people to test themselves by typing common phrases." &
                vbCrLf & "These phrases can be setup and modified by yourself" & vbCrLf &
                "The result of you typing a phrase will be displayed in Seconds and Milliseconds. It will also show the calculated Words Per Minute" & vbCrLf &
                "You can also configure the system for when you beat your best time play a sound, display a picture or display a movie.")
    End Sub

    ''' <summary>
    ''' Opens the compiled help file beside the executable at its index; on failure the path that
    ''' was tried is shown.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Try
            Help.ShowHelp(Me, My.Application.Info.DirectoryPath & "\LearnTyping.chm", HelpNavigator.AssociateIndex)
        Catch ex As Exception
            MsgBox("Help file cannot be displayed. File name is " & My.Application.Info.DirectoryPath & "\LearnTyping.chm")
        End Try
    End Sub

    ''' <summary>
    ''' ScreenChange runs again after the modal configuration dialog closes, as it does at load.
    ''' </summary>
    Private Sub ConfigurationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click
        Dim frm As New frmConfig
        frm.ShowDialog()
        ScreenChange(Me)
    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Ends the trophy period; this is also what releases the waiting loop in txtEntry_TextChanged.
    ''' </summary>
    Private Sub tmrTrophy_Tick(sender As System.Object, e As System.EventArgs) Handles tmrTrophy.Tick
        'turn off the picture and stop the timer.
        btnTrophy.Visible = False
        tmrTrophy.Enabled = False
    End Sub

    Private Sub txtTimeTaken_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTimeTaken.TextChanged

    End Sub

    ''' <summary>
    ''' Deletes every Results row and the Passwords row for strLoginName once the delete password is
    ''' confirmed; both inputs are trimmed before comparing. Unchecking afterwards raises this
    ''' handler again with Checked false, which only moves focus back to the name box.
    ''' </summary>
    Private Sub chkDelete_CheckedChanged(sender As Object, e As EventArgs) Handles chkDelete.CheckedChanged
        'this captures the delete option
        If chkDelete.Checked Then
            If Trim(InputBox("Confirm delete password. If none press Enter.", "Confirm Deletion Password")) = Trim(strDelPassword) Then
                Dim rst As New ADODB.RecordsetClass
                Dim rst2 As New ADODB.RecordsetClass
                Dim strSQL As String
                ' Results are removed first, then the account row; each DELETE runs through its
                ' own Recordset.Open.
                strSQL = "Delete from Results where Person = '" & SqlText(strLoginName) & "'"
                rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                strSQL = "Delete from Passwords where Person = '" & SqlText(strLoginName) & "'"
                rst2.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                MsgBox("Delete password not confirmed")
            End If
            chkDelete.Checked = False
        End If
        cboName.Focus()
    End Sub

    Private Sub txtnewPassword_TextChanged(sender As Object, e As EventArgs) Handles txtnewPassword.TextChanged

    End Sub

    Private Sub txtVerify_TextChanged(sender As Object, e As EventArgs) Handles txtVerify.TextChanged

    End Sub
    ''' <summary>
    ''' Plays the configured sound file if it exists; otherwise it plays one picked at random from
    ''' BestSoundsArray.
    ''' </summary>
    Private Sub PlayBestsound()
        If System.IO.File.Exists(strBestSoundFile) Then
            Try
                My.Computer.Audio.Play(strBestSoundFile)
            Catch

            End Try

        ElseIf BestSoundsArray.Count > 0 Then
            'play a sound file at random
            Randomize()
            ' Rnd returns at least 0 and below 1, so this gives 1 to Count and, after subtracting
            ' 1, a valid index; e.g. Count 3 and Rnd 0.7 give Int(3.1) = 3, then index 2. The
            ' clamps keep the index in range.
            Dim no As Integer = Int((BestSoundsArray.Count * Rnd()) + 1)
            no -= 1
            If no < 0 Then
                no = 0
            ElseIf no > BestSoundsArray.Count - 1 Then
                no = BestSoundsArray.Count - 1
            End If
            My.Computer.Audio.Play(BestSoundsArray(no))
        End If
    End Sub
    ''' <summary>
    ''' A path naming a file is shown directly. Otherwise the path is read as a folder, and a file
    ''' whose name contains the login name plus a picture extension is preferred over a random pick
    ''' from BestPicturesArray; errors are swallowed by the outer Try.
    ''' </summary>
    Private Sub PlayBestPicture()
        Try

            If System.IO.File.Exists(strBestPictureFile) Then
                Try
                    Dim frm As New frmImages(strBestPictureFile, intPictureSeconds)
                    frm.ShowDialog()
                Catch

                End Try

            Else
                Dim strPictureToShow As String = ""
                If BestPicturesArray.Count > 0 Then
                    'First try to determine if there is a picture with the current user name as a file name.
                    Dim strFile As String
                    ' Files are scanned in folder order and the first one matching any listed
                    ' extension wins; the test is a case-insensitive substring match, e.g. the
                    ' login Ann matches "ann.gif".
                    For Each strFile In System.IO.Directory.GetFiles(strBestPictureFile)
                        Select Case True
                            Case UCase(strFile).Contains(UCase(strLoginName & ".JPG"))
                                strPictureToShow = strFile
                                Exit For
                            Case UCase(strFile).Contains(UCase(strLoginName & ".BMP"))
                                strPictureToShow = strFile
                                Exit For
                            Case UCase(strFile).Contains(UCase(strLoginName & ".ICO"))
                                strPictureToShow = strFile
                                Exit For
                            Case UCase(strFile).Contains(UCase(strLoginName & ".GIF"))
                                strPictureToShow = strFile
                                Exit For
                            Case UCase(strFile).Contains(UCase(strLoginName & ".WMF"))
                                strPictureToShow = strFile
                                Exit For
                        End Select
                    Next
                    If Len(strPictureToShow) = 0 Then
                        'display a picture file at random
                        Randomize()
                        Dim no As Integer = Int((BestPicturesArray.Count * Rnd()) + 1)
                        no -= 1
                        If no < 0 Then
                            no = 0
                        ElseIf no > BestPicturesArray.Count - 1 Then
                            no = BestPicturesArray.Count - 1
                        End If
                        strPictureToShow = BestPicturesArray(no)
                    End If
                    Dim frm As New frmImages(strPictureToShow, intPictureSeconds)
                    frm.ShowDialog()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Makes the same choice as PlayBestPicture, but for movies, using BestMoviesArray and frmavi;
    ''' folder errors here reach the Try around its caller.
    ''' </summary>
    Private Sub PlayBestMovie()
        If System.IO.File.Exists(strBestMovieFile) Then
            Try
                Dim frm As New frmavi(strBestMovieFile)
                frm.ShowDialog()
            Catch

            End Try
        ElseIf BestMoviesArray.Count > 0 Then
            'Display a movie
            Dim strMovieToPlay As String = ""
            Dim strFile As String
            ' Each file is tested against the login name with five movie extensions; the first
            ' match wins.
            For Each strFile In System.IO.Directory.GetFiles(strBestMovieFile)
                Select Case True
                    Case UCase(strFile).Contains(UCase(strLoginName & ".WMV"))
                        strMovieToPlay = strFile
                        Exit For
                    Case UCase(strFile).Contains(UCase(strLoginName & ".AVI"))
                        strMovieToPlay = strFile
                        Exit For
                    Case UCase(strFile).Contains(UCase(strLoginName & ".MPE"))
                        strMovieToPlay = strFile
                        Exit For
                    Case UCase(strFile).Contains(UCase(strLoginName & ".PEG"))
                        strMovieToPlay = strFile
                        Exit For
                    Case UCase(strFile).Contains(UCase(strLoginName & ".MPG"))
                        strMovieToPlay = strFile
                        Exit For
                End Select
            Next
            If Len(strMovieToPlay) = 0 Then
                Randomize()
                Dim no As Integer = Int((BestMoviesArray.Count * Rnd()) + 1)
                no -= 1
                If no < 0 Then
                    no = 0
                ElseIf no > BestMoviesArray.Count - 1 Then
                    no = BestMoviesArray.Count - 1
                End If
                strMovieToPlay = BestMoviesArray(no)
            End If
            Dim frm As New frmavi(strMovieToPlay)
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer while updating so ticks do not stack, then shows the seconds elapsed since
    ''' the first character; e.g. 3,456 ms shows 3.456.
    ''' </summary>
    Private Sub tmrProg_Tick(sender As Object, e As EventArgs) Handles tmrProg.Tick
        'turn off the timer
        tmrProg.Enabled = False
        'stat the current time
        Dim dblNow As Double
        Dim strNow As String = DateTime.Now.ToString("yyyy.MM.dd HH:mm:ss:fff")
        dblNow = ConvertMilliseconds(strNow)
        txtProgTime.Text = Format((dblNow - dblStart) / 1000, "######0.000")
        'turn the timer on
        tmrProg.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the shared stop flag whenever the form closes, whether by the Stop button or by the
    ''' window's own close.
    ''' </summary>
    Private Sub frmTyping_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Try
            Me.Close()
        Catch ex As Exception

        End Try
        blnStopProgram = True
    End Sub
End Class
