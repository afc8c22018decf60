''' <summary>
''' Fills the history list with one row per logged result, newest first. Each row shows person, date
''' and words, then speed, words per minute and accuracy, formatted to three, one and two decimal
''' places.
''' </summary>
Public Class frmHistory

    Private Sub frmHistory_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim rst As New ADODB.Recordset
        Dim strSQL As String
        'list the logged results, the newest first
        strSQL = "Select * from Results order by Date desc"
        rst.Open(strSQL, dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Do While Not rst.EOF
            lvwHistory.Items.Add(New ListViewItem(New String() {rst.Fields("Person").Value, rst.Fields("Date").Value, rst.Fields("Words").Value,
                Format(rst.Fields("Speed").Value, "###0.000"), Format(rst.Fields("WordsPerMinute").Value, "###0.0"), Format(rst.Fields("Accuracy").Value, "###0.00")}))
            rst.MoveNext()
        Loop
        rst.Close()
    End Sub
End Class
