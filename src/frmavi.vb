''' <summary>
''' Plays the given movie file in its media player control.
''' </summary>
Public Class frmavi

    Public Sub New(strFile As String)
        InitializeComponent()
        'play the movie
        AxWindowsMediaPlayer1.URL = strFile
    End Sub
End Class
