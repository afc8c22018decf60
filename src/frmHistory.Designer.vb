<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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
        Me.lvwHistory = New System.Windows.Forms.ListView()
        Me.colPerson = New System.Windows.Forms.ColumnHeader()
        Me.colDate = New System.Windows.Forms.ColumnHeader()
        Me.colWords = New System.Windows.Forms.ColumnHeader()
        Me.colSpeed = New System.Windows.Forms.ColumnHeader()
        Me.colWPM = New System.Windows.Forms.ColumnHeader()
        Me.colAccuracy = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lvwHistory
        '
        Me.lvwHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colPerson, Me.colDate, Me.colWords, Me.colSpeed, Me.colWPM, Me.colAccuracy})
        Me.lvwHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwHistory.FullRowSelect = True
        Me.lvwHistory.Location = New System.Drawing.Point(0, 0)
        Me.lvwHistory.Name = "lvwHistory"
        Me.lvwHistory.Size = New System.Drawing.Size(784, 361)
        Me.lvwHistory.TabIndex = 0
        Me.lvwHistory.UseCompatibleStateImageBehavior = False
        Me.lvwHistory.View = System.Windows.Forms.View.Details
        '
        'colPerson
        '
        Me.colPerson.Text = "Name"
        Me.colPerson.Width = 90
        '
        'colDate
        '
        Me.colDate.Text = "Date"
        Me.colDate.Width = 130
        '
        'colWords
        '
        Me.colWords.Text = "Words"
        Me.colWords.Width = 300
        '
        'colSpeed
        '
        Me.colSpeed.Text = "Seconds"
        Me.colSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSpeed.Width = 80
        '
        'colWPM
        '
        Me.colWPM.Text = "Words per minute"
        Me.colWPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colWPM.Width = 100
        '
        'colAccuracy
        '
        Me.colAccuracy.Text = "Accuracy"
        Me.colAccuracy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colAccuracy.Width = 70
        '
        'frmHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 361)
        Me.Controls.Add(Me.lvwHistory)
        Me.Name = "frmHistory"
        Me.Text = "History of Results"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvwHistory As System.Windows.Forms.ListView
    Friend WithEvents colPerson As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWords As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSpeed As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWPM As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAccuracy As System.Windows.Forms.ColumnHeader
End Class
