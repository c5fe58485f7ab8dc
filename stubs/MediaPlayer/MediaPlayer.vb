' Stand-in for the Windows Media Player ActiveX control (AxWMPLib and WMPLib), which cannot be had
' here. It renders nothing: it shows the name of the clip it is playing, and play() of a file that
' is not there raises MediaError as the player does. Mouse presses on it reach the window behind.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace WMPLib
    Public Interface IWMPErrorItem
        ReadOnly Property errorCode As Integer
    End Interface

    Public Interface IWMPMedia2
        ReadOnly Property [Error] As IWMPErrorItem
        ReadOnly Property sourceURL As String
    End Interface

    Friend Class MissingMedia
        Implements IWMPMedia2, IWMPErrorItem
        Private ReadOnly url As String
        Public Sub New(ByVal url As String)
            Me.url = url
        End Sub
        Public ReadOnly Property [Error] As IWMPErrorItem Implements IWMPMedia2.Error
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property sourceURL As String Implements IWMPMedia2.sourceURL
            Get
                Return url
            End Get
        End Property
        ' NS_E_FILE_NOT_FOUND, as the player reports a file that is not there.
        Public ReadOnly Property errorCode As Integer Implements IWMPErrorItem.errorCode
            Get
                Return &HC00D1197
            End Get
        End Property
    End Class
End Namespace

Namespace AxWMPLib
    Public Class _WMPOCXEvents_EndOfStreamEvent
        Public result As Integer
    End Class

    Public Class _WMPOCXEvents_MediaErrorEvent
        Public pMediaObject As Object
        Public Sub New(ByVal pMediaObject As Object)
            Me.pMediaObject = pMediaObject
        End Sub
    End Class

    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer
        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub
        Public Sub play()
            player.Play()
        End Sub
        Public Sub [stop]()
            player.StopPlaying()
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' EndOfStream is declared but never raised in this stub; the real player raises it when a
        ''' clip plays to its end.
        ''' </summary>
        Public Event EndOfStream(ByVal sender As Object, ByVal e As _WMPOCXEvents_EndOfStreamEvent)
        Public Event MediaError(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaErrorEvent)

        Private clipUrl As String = ""
        Private playing As Boolean
        Public ReadOnly Ctlcontrols As PlayerControls
        ''' <summary>
        ''' fullScreen only stores the value here; in the real control, setting it true while a clip
        ''' plays switches to full-screen display.
        ''' </summary>
        Public Property fullScreen As Boolean
        Public Property OcxState As AxHost.State

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        ''' <summary>
        ''' Setting URL here only records the clip and leaves it stopped; the real player, with
        ''' autoStart on by default, starts playing the new URL.
        ''' </summary>
        Public Property URL As String
            Get
                Return clipUrl
            End Get
            Set(ByVal value As String)
                clipUrl = If(value, "")
                playing = False
                Invalidate()
            End Set
        End Property

        Friend Sub Play()
            If Not IO.File.Exists(clipUrl) Then
                playing = False
                RaiseEvent MediaError(Me, New _WMPOCXEvents_MediaErrorEvent(New WMPLib.MissingMedia(clipUrl)))
                Return
            End If
            playing = True
            Invalidate()
        End Sub

        Friend Sub StopPlaying()
            playing = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim name As String = clipUrl.Substring(clipUrl.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            Dim text As String = If(playing, "Playing " & name, name)
            TextRenderer.DrawText(e.Graphics, text, New Font(FontFamily.GenericSansSerif, 24), ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        ' Like a video surface, the stand-in takes no clicks itself: a press or release on it reaches
        ' the window it sits in, where the on-screen switch counts it.
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            PassToParent("OnMouseDown", e)
        End Sub
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            PassToParent("OnMouseUp", e)
        End Sub
        Private Sub PassToParent(ByVal handler As String, ByVal e As MouseEventArgs)
            If Parent Is Nothing Then Return
            Dim at As Point = Parent.PointToClient(PointToScreen(e.Location))
            GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(
                Parent, New Object() {New MouseEventArgs(e.Button, e.Clicks, at.X, at.Y, e.Delta)})
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
