''' <summary>
''' Holds the program's shared state and its start-up. Main opens the database beside the program,
''' or creates it, then loads the configuration into the public variables and runs the main window.
''' LoadConfig must follow OpenDatabase because it reads through dcnSupport. It also rebuilds the
''' three best-file lists from the configured folders, so frmConfig calls it again after saving to
''' apply new settings.
''' </summary>
Module modTyping
    Public dcnSupport As ADODB.Connection
    Public strLoginName As String = ""
    Public blnStopProgram As Boolean
    'the configuration, from the Config table
    Public strSoundFileName As String
    Public blnShowTrophy As Boolean
    Public intTrophySeconds As Integer
    Public strBestSoundFile As String
    Public strBestPictureFile As String
    Public intPictureSeconds As Integer
    Public strBestMovieFile As String
    Public strDelPassword As String
    Public intScreenColour As Integer
    'the files of a best sound, picture or movie folder
    Public BestSoundsArray As ArrayList
    Public BestPicturesArray As ArrayList
    Public BestMoviesArray As ArrayList

    Public Sub Main()
        OpenDatabase(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "SimpleTyping.db"))
        LoadConfig()
        Application.Run(New frmTyping)
    End Sub

    Public Sub OpenDatabase(strFile As String)
        ' Existence is tested before the connection is opened, so the test reflects the file as it
        ' was before this run touched it.
        Dim blnNewFile As Boolean = Not System.IO.File.Exists(strFile)
        dcnSupport = New ADODB.Connection
        dcnSupport.Open("Data Source=" & strFile)
        If blnNewFile Then
            'a new database: create the tables from the schema beside the program
            Dim rst As New ADODB.Recordset
            ' The whole schema script goes through Recordset.Open as one command, and no rows are
            ' read from it.
            rst.Open(System.IO.File.ReadAllText(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "SimpleTyping.sql")), dcnSupport, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
    End Sub

    Public Sub LoadConfig()
        Dim rst As New ADODB.Recordset
        rst.Open("Select * from Config", dcnSupport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        strSoundFileName = rst.Fields("SoundFile").Value
        blnShowTrophy = rst.Fields("ShowTrophy").Value
        intTrophySeconds = rst.Fields("TrophySeconds").Value
        strBestSoundFile = rst.Fields("BestSoundFile").Value
        strBestPictureFile = rst.Fields("BestPictureFile").Value
        intPictureSeconds = rst.Fields("PictureSeconds").Value
        strBestMovieFile = rst.Fields("BestMovieFile").Value
        strDelPassword = rst.Fields("DelPassword").Value
        intScreenColour = rst.Fields("ScreenColour").Value
        rst.Close()
        BestSoundsArray = FolderFiles(strBestSoundFile, ".WAV")
        BestPicturesArray = FolderFiles(strBestPictureFile, ".JPG .BMP .ICO .GIF .WMF")
        BestMoviesArray = FolderFiles(strBestMovieFile, ".WMV .AVI .MPE .PEG .MPG")
    End Sub

    Private Function FolderFiles(strFolder As String, strExtensions As String) As ArrayList
        Dim arrFiles As New ArrayList
        ' A missing or empty folder setting gives an empty list rather than an error.
        If System.IO.Directory.Exists(strFolder) Then
            For Each strFile As String In System.IO.Directory.GetFiles(strFolder)
                ' Only the last four characters are compared, upper-cased, against the
                ' space-separated list: "photo.jpg" gives ".JPG" and is kept, while "photo.jpeg"
                ' gives "JPEG" and is skipped.
                If Array.IndexOf(Split(strExtensions), UCase(Strings.Right(strFile, 4))) >= 0 Then arrFiles.Add(strFile)
            Next
        End If
        Return arrFiles
    End Function

    Public Sub ScreenChange(frm As Form)
        frm.BackColor = Color.FromArgb(intScreenColour)
    End Sub

    Public Sub Sleep(intMilliseconds As Integer)
        System.Threading.Thread.Sleep(intMilliseconds)
    End Sub
End Module
