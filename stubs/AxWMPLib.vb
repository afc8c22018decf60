'Stand-in for the Windows Media Player control (AxWMPLib): there is no COM or video renderer
'here, so it only shows the name of the file it was given to play.
Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Label

        Public Property URL As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class
End Namespace
