' Stand-in for the Windows Media Player ActiveX control, which needs COM and Windows and cannot
' run here. It plays nothing: it keeps the URL it is given, reports playing or stopped, and
' raises StatusChange, with only the members that the program's forms use.

Namespace WMPLib
    Public Enum WMPPlayState
        wmppsStopped
        wmppsPlaying
    End Enum
End Namespace

Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private mURL As String = ""

        Public Event StatusChange As System.EventHandler

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property fullScreen As Boolean
        Public ReadOnly Property playState As WMPLib.WMPPlayState
        Public ReadOnly Property status As String = ""

        Public Sub New()
            BackColor = System.Drawing.Color.Black
        End Sub

        Public Property URL As String
            Get
                Return mURL
            End Get
            Set(ByVal value As String)
                mURL = value
                If value = "" Then
                    _playState = WMPLib.WMPPlayState.wmppsStopped
                    _status = "Stopped"
                Else
                    _playState = WMPLib.WMPPlayState.wmppsPlaying
                    _status = "Playing " & value
                End If
                RaiseEvent StatusChange(Me, System.EventArgs.Empty)
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
