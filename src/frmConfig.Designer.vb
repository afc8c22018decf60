<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.lblSoundFile = New System.Windows.Forms.Label()
        Me.txtSoundFile = New System.Windows.Forms.TextBox()
        Me.chkShowTrophy = New System.Windows.Forms.CheckBox()
        Me.lblTrophySeconds = New System.Windows.Forms.Label()
        Me.nudTrophySeconds = New System.Windows.Forms.NumericUpDown()
        Me.lblBestSound = New System.Windows.Forms.Label()
        Me.txtBestSound = New System.Windows.Forms.TextBox()
        Me.lblBestPicture = New System.Windows.Forms.Label()
        Me.txtBestPicture = New System.Windows.Forms.TextBox()
        Me.lblPictureSeconds = New System.Windows.Forms.Label()
        Me.nudPictureSeconds = New System.Windows.Forms.NumericUpDown()
        Me.lblBestMovie = New System.Windows.Forms.Label()
        Me.txtBestMovie = New System.Windows.Forms.TextBox()
        Me.lblDelPassword = New System.Windows.Forms.Label()
        Me.txtDelPassword = New System.Windows.Forms.TextBox()
        Me.lblColour = New System.Windows.Forms.Label()
        Me.btnColour = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        CType(Me.nudTrophySeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPictureSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSoundFile
        '
        Me.lblSoundFile.AutoSize = True
        Me.lblSoundFile.Location = New System.Drawing.Point(12, 18)
        Me.lblSoundFile.Name = "lblSoundFile"
        Me.lblSoundFile.Size = New System.Drawing.Size(160, 13)
        Me.lblSoundFile.TabIndex = 0
        Me.lblSoundFile.Text = "Error sound file"
        '
        'txtSoundFile
        '
        Me.txtSoundFile.Location = New System.Drawing.Point(190, 15)
        Me.txtSoundFile.Name = "txtSoundFile"
        Me.txtSoundFile.Size = New System.Drawing.Size(280, 20)
        Me.txtSoundFile.TabIndex = 1
        '
        'chkShowTrophy
        '
        Me.chkShowTrophy.AutoSize = True
        Me.chkShowTrophy.Location = New System.Drawing.Point(12, 43)
        Me.chkShowTrophy.Name = "chkShowTrophy"
        Me.chkShowTrophy.Size = New System.Drawing.Size(120, 17)
        Me.chkShowTrophy.TabIndex = 2
        Me.chkShowTrophy.Text = "Show trophy"
        Me.chkShowTrophy.UseVisualStyleBackColor = True
        '
        'lblTrophySeconds
        '
        Me.lblTrophySeconds.AutoSize = True
        Me.lblTrophySeconds.Location = New System.Drawing.Point(12, 74)
        Me.lblTrophySeconds.Name = "lblTrophySeconds"
        Me.lblTrophySeconds.Size = New System.Drawing.Size(160, 13)
        Me.lblTrophySeconds.TabIndex = 3
        Me.lblTrophySeconds.Text = "Trophy seconds"
        '
        'nudTrophySeconds
        '
        Me.nudTrophySeconds.Location = New System.Drawing.Point(190, 71)
        Me.nudTrophySeconds.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudTrophySeconds.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrophySeconds.Name = "nudTrophySeconds"
        Me.nudTrophySeconds.Size = New System.Drawing.Size(60, 20)
        Me.nudTrophySeconds.TabIndex = 4
        Me.nudTrophySeconds.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblBestSound
        '
        Me.lblBestSound.AutoSize = True
        Me.lblBestSound.Location = New System.Drawing.Point(12, 102)
        Me.lblBestSound.Name = "lblBestSound"
        Me.lblBestSound.Size = New System.Drawing.Size(160, 13)
        Me.lblBestSound.TabIndex = 5
        Me.lblBestSound.Text = "Best time sound (file or folder)"
        '
        'txtBestSound
        '
        Me.txtBestSound.Location = New System.Drawing.Point(190, 99)
        Me.txtBestSound.Name = "txtBestSound"
        Me.txtBestSound.Size = New System.Drawing.Size(280, 20)
        Me.txtBestSound.TabIndex = 6
        '
        'lblBestPicture
        '
        Me.lblBestPicture.AutoSize = True
        Me.lblBestPicture.Location = New System.Drawing.Point(12, 130)
        Me.lblBestPicture.Name = "lblBestPicture"
        Me.lblBestPicture.Size = New System.Drawing.Size(160, 13)
        Me.lblBestPicture.TabIndex = 7
        Me.lblBestPicture.Text = "Best time picture (file or folder)"
        '
        'txtBestPicture
        '
        Me.txtBestPicture.Location = New System.Drawing.Point(190, 127)
        Me.txtBestPicture.Name = "txtBestPicture"
        Me.txtBestPicture.Size = New System.Drawing.Size(280, 20)
        Me.txtBestPicture.TabIndex = 8
        '
        'lblPictureSeconds
        '
        Me.lblPictureSeconds.AutoSize = True
        Me.lblPictureSeconds.Location = New System.Drawing.Point(12, 158)
        Me.lblPictureSeconds.Name = "lblPictureSeconds"
        Me.lblPictureSeconds.Size = New System.Drawing.Size(160, 13)
        Me.lblPictureSeconds.TabIndex = 9
        Me.lblPictureSeconds.Text = "Picture seconds"
        '
        'nudPictureSeconds
        '
        Me.nudPictureSeconds.Location = New System.Drawing.Point(190, 155)
        Me.nudPictureSeconds.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudPictureSeconds.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPictureSeconds.Name = "nudPictureSeconds"
        Me.nudPictureSeconds.Size = New System.Drawing.Size(60, 20)
        Me.nudPictureSeconds.TabIndex = 10
        Me.nudPictureSeconds.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblBestMovie
        '
        Me.lblBestMovie.AutoSize = True
        Me.lblBestMovie.Location = New System.Drawing.Point(12, 186)
        Me.lblBestMovie.Name = "lblBestMovie"
        Me.lblBestMovie.Size = New System.Drawing.Size(160, 13)
        Me.lblBestMovie.TabIndex = 11
        Me.lblBestMovie.Text = "Best time movie (file or folder)"
        '
        'txtBestMovie
        '
        Me.txtBestMovie.Location = New System.Drawing.Point(190, 183)
        Me.txtBestMovie.Name = "txtBestMovie"
        Me.txtBestMovie.Size = New System.Drawing.Size(280, 20)
        Me.txtBestMovie.TabIndex = 12
        '
        'lblDelPassword
        '
        Me.lblDelPassword.AutoSize = True
        Me.lblDelPassword.Location = New System.Drawing.Point(12, 214)
        Me.lblDelPassword.Name = "lblDelPassword"
        Me.lblDelPassword.Size = New System.Drawing.Size(160, 13)
        Me.lblDelPassword.TabIndex = 13
        Me.lblDelPassword.Text = "Delete password"
        '
        'txtDelPassword
        '
        Me.txtDelPassword.Location = New System.Drawing.Point(190, 211)
        Me.txtDelPassword.Name = "txtDelPassword"
        Me.txtDelPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDelPassword.Size = New System.Drawing.Size(280, 20)
        Me.txtDelPassword.TabIndex = 14
        '
        'lblColour
        '
        Me.lblColour.AutoSize = True
        Me.lblColour.Location = New System.Drawing.Point(12, 242)
        Me.lblColour.Name = "lblColour"
        Me.lblColour.Size = New System.Drawing.Size(160, 13)
        Me.lblColour.TabIndex = 15
        Me.lblColour.Text = "Screen colour"
        '
        'btnColour
        '
        Me.btnColour.Location = New System.Drawing.Point(190, 239)
        Me.btnColour.Name = "btnColour"
        Me.btnColour.Size = New System.Drawing.Size(75, 23)
        Me.btnColour.TabIndex = 16
        Me.btnColour.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(314, 277)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(395, 277)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 312)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnColour)
        Me.Controls.Add(Me.lblColour)
        Me.Controls.Add(Me.txtDelPassword)
        Me.Controls.Add(Me.lblDelPassword)
        Me.Controls.Add(Me.txtBestMovie)
        Me.Controls.Add(Me.lblBestMovie)
        Me.Controls.Add(Me.nudPictureSeconds)
        Me.Controls.Add(Me.lblPictureSeconds)
        Me.Controls.Add(Me.txtBestPicture)
        Me.Controls.Add(Me.lblBestPicture)
        Me.Controls.Add(Me.txtBestSound)
        Me.Controls.Add(Me.lblBestSound)
        Me.Controls.Add(Me.nudTrophySeconds)
        Me.Controls.Add(Me.lblTrophySeconds)
        Me.Controls.Add(Me.chkShowTrophy)
        Me.Controls.Add(Me.txtSoundFile)
        Me.Controls.Add(Me.lblSoundFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        CType(Me.nudTrophySeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPictureSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSoundFile As System.Windows.Forms.Label
    Friend WithEvents txtSoundFile As System.Windows.Forms.TextBox
    Friend WithEvents chkShowTrophy As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrophySeconds As System.Windows.Forms.Label
    Friend WithEvents nudTrophySeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBestSound As System.Windows.Forms.Label
    Friend WithEvents txtBestSound As System.Windows.Forms.TextBox
    Friend WithEvents lblBestPicture As System.Windows.Forms.Label
    Friend WithEvents txtBestPicture As System.Windows.Forms.TextBox
    Friend WithEvents lblPictureSeconds As System.Windows.Forms.Label
    Friend WithEvents nudPictureSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBestMovie As System.Windows.Forms.Label
    Friend WithEvents txtBestMovie As System.Windows.Forms.TextBox
    Friend WithEvents lblDelPassword As System.Windows.Forms.Label
    Friend WithEvents txtDelPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblColour As System.Windows.Forms.Label
    Friend WithEvents btnColour As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
