''' <summary>
''' Edits the configuration kept in the Config table. Load copies the module's settings into the
''' controls, and the colour button keeps the chosen colour as its own back colour. OK writes every
''' control into the first row the Config query returns, then calls LoadConfig so the module
''' variables and the best-file lists take up the change at once.
''' </summary>
Public Class frmConfig

    Private Sub frmConfig_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'show the current settings
        txtSoundFile.Text = strSoundFileName
        chkShowTrophy.Checked = blnShowTrophy
        nudTrophySeconds.Value = intTrophySeconds
        txtBestSound.Text = strBestSoundFile
        txtBestPicture.Text = strBestPictureFile
        nudPictureSeconds.Value = intPictureSeconds
        txtBestMovie.Text = strBestMovieFile
        txtDelPassword.Text = strDelPassword
        ' The screen colour travels as a packed ARGB integer: it is unpacked here and packed again
        ' by ToArgb on OK.
        btnColour.BackColor = Color.FromArgb(intScreenColour)
    End Sub

    Private Sub btnColour_Click(sender As System.Object, e As System.EventArgs) Handles btnColour.Click
        ColorDialog1.Color = btnColour.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            btnColour.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim rst As New ADODB.Recordset
        Dim strSQL As String
        'save the settings, then load them again so they apply at once
        strSQL = "Select * from Config"
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rst.Fields("SoundFile").Value = txtSoundFile.Text
        rst.Fields("ShowTrophy").Value = chkShowTrophy.Checked
        ' NumericUpDown values are Decimal, so they are converted to match the Integer variables
        ' LoadConfig fills from these fields.
        rst.Fields("TrophySeconds").Value = CInt(nudTrophySeconds.Value)
        rst.Fields("BestSoundFile").Value = txtBestSound.Text
        rst.Fields("BestPictureFile").Value = txtBestPicture.Text
        rst.Fields("PictureSeconds").Value = CInt(nudPictureSeconds.Value)
        rst.Fields("BestMovieFile").Value = txtBestMovie.Text
        rst.Fields("DelPassword").Value = txtDelPassword.Text
        rst.Fields("ScreenColour").Value = btnColour.BackColor.ToArgb()
        rst.Update()
        rst.Close()
        LoadConfig()
        Me.Close()
    End Sub
End Class
