' Stand-in for DirectShowLib's filter graph and the interfaces the video form uses: a renderer
' that keeps the run/pause/stop state, volume, message drain and full screen mode,
' and a position that runs with the clock up to the clip's duration. The duration and frame size
' come from an AVI file's avih header; other files play 10 seconds with no known frame size.
' Methods return HRESULTs (0 = S_OK).

Public Enum OABool
    [False] = 0
    [True] = -1
End Enum

Public Enum FilterState
    Stopped = 0
    Paused = 1
    Running = 2
End Enum

<Flags>
Public Enum WindowStyle
    Child = &H40000000
    ClipSiblings = &H4000000
    ClipChildren = &H2000000
End Enum

Public NotInheritable Class DsError
    Public Shared Sub ThrowExceptionForHR(hr As Integer)
        If hr < 0 Then Throw New COMException("HRESULT 0x" & hr.ToString("X8"), hr)
    End Sub
End Class

Public Interface IGraphBuilder
    Function RenderFile(lpcwstrFile As String, lpcwstrPlayList As String) As Integer
End Interface

Public Interface IMediaControl
    Function Run() As Integer
    Function Pause() As Integer
    Function [Stop]() As Integer
    Function GetState(msTimeout As Integer, ByRef pfs As FilterState) As Integer
End Interface

Public Interface IMediaEventEx
    Function SetNotifyWindow(hwnd As IntPtr, lMsg As Integer, lInstanceData As IntPtr) As Integer
End Interface

Public Interface IVideoWindow
    Function put_WindowStyle(windowStyle As WindowStyle) As Integer
    Function put_Visible(visible As OABool) As Integer
    Function put_Owner(owner As IntPtr) As Integer
    Function put_MessageDrain(drain As IntPtr) As Integer
    Function get_MessageDrain(ByRef drain As IntPtr) As Integer
    Function put_FullScreenMode(fullScreenMode As OABool) As Integer
    Function get_FullScreenMode(ByRef fullScreenMode As OABool) As Integer
    Function SetWindowPosition(left As Integer, top As Integer, width As Integer, height As Integer) As Integer
End Interface

Public Interface IBasicAudio
    Function put_Volume(lVolume As Integer) As Integer
    Function get_Volume(ByRef plVolume As Integer) As Integer
End Interface

Public Interface IBasicVideo
    Function GetVideoSize(ByRef pWidth As Integer, ByRef pHeight As Integer) As Integer
End Interface

''' <summary>
''' Declares no members, unlike DirectShow's IMediaSeeking, so the graph can be cast to it but
''' nothing can be sought through it.
''' </summary>
Public Interface IMediaSeeking
End Interface

''' <summary>Times in seconds.</summary>
Public Interface IMediaPosition
    Function get_Duration(ByRef plength As Double) As Integer
    Function get_CurrentPosition(ByRef pllTime As Double) As Integer
End Interface

''' <summary>
''' Also empty, unlike DirectShow's IVideoFrameStep, so no frame can be stepped here.
''' </summary>
Public Interface IVideoFrameStep
End Interface

Public Class FilterGraph
    Implements IGraphBuilder, IMediaControl, IMediaEventEx, IVideoWindow, IBasicAudio, IBasicVideo, IMediaSeeking, IMediaPosition, IVideoFrameStep

    Const VFW_E_NO_INTERFACE As Integer = &H80040215, FILE_NOT_FOUND As Integer = &H80070002
    Private Durata As Double, LarghezzaVideo, AltezzaVideo As Integer
    Private Stato As FilterState = FilterState.Stopped
    Private ReadOnly Orologio As New Stopwatch ' runs only while Running
    Private Volume As Integer
    Private Drenaggio As IntPtr
    Private SchermoIntero As OABool = OABool.False

    Private ReadOnly Property Posizione As Double
        Get
            Return Math.Min(Durata, Orologio.Elapsed.TotalSeconds)
        End Get
    End Property

    Public Function RenderFile(lpcwstrFile As String, lpcwstrPlayList As String) As Integer Implements IGraphBuilder.RenderFile
        If Not File.Exists(lpcwstrFile) Then Return FILE_NOT_FOUND
        Dim Testa(4095) As Byte, Letti As Integer
        Using Flusso As New FileStream(lpcwstrFile, FileMode.Open, FileAccess.Read)
            Letti = Flusso.Read(Testa, 0, Testa.Length)
        End Using
        Dim Testo = Text.Encoding.ASCII.GetString(Testa, 0, Letti)
        Dim Avih = Testo.IndexOf("avih")
        Durata = 10
        If Testo.StartsWith("RIFF") AndAlso Avih >= 0 AndAlso Avih + 48 <= Letti Then
            ' avih: dwMicroSecPerFrame at +8, dwTotalFrames at +24, dwWidth at +40, dwHeight at +44
            Durata = BitConverter.ToInt32(Testa, Avih + 8) * CDbl(BitConverter.ToInt32(Testa, Avih + 24)) / 1000000
            LarghezzaVideo = BitConverter.ToInt32(Testa, Avih + 40)
            AltezzaVideo = BitConverter.ToInt32(Testa, Avih + 44)
        End If
        Return 0
    End Function

    Public Function Run() As Integer Implements IMediaControl.Run
        Stato = FilterState.Running
        Orologio.Start()
        Return 0
    End Function

    Public Function Pause() As Integer Implements IMediaControl.Pause
        Stato = FilterState.Paused
        Orologio.Stop()
        Return 0
    End Function

    Public Function [Stop]() As Integer Implements IMediaControl.Stop
        Stato = FilterState.Stopped
        Orologio.Stop()
        Return 0
    End Function

    ''' <summary>
    ''' msTimeout is ignored and the state set by the last Run, Pause or Stop returns at once, since
    ''' changes here take no time; the real graph may wait up to the timeout and report an
    ''' intermediate state.
    ''' </summary>
    Public Function GetState(msTimeout As Integer, ByRef pfs As FilterState) As Integer Implements IMediaControl.GetState
        pfs = Stato
        Return 0
    End Function

    ''' <summary>
    ''' Keeps nothing: the real graph posts lMsg to hwnd when playback events are queued, while this
    ''' stub never sends the window a message.
    ''' </summary>
    Public Function SetNotifyWindow(hwnd As IntPtr, lMsg As Integer, lInstanceData As IntPtr) As Integer Implements IMediaEventEx.SetNotifyWindow
        Return 0
    End Function

    Public Function put_WindowStyle(windowStyle As WindowStyle) As Integer Implements IVideoWindow.put_WindowStyle
        Return 0
    End Function

    Public Function put_Visible(visible As OABool) As Integer Implements IVideoWindow.put_Visible
        Return 0
    End Function

    Public Function put_Owner(owner As IntPtr) As Integer Implements IVideoWindow.put_Owner
        Return 0
    End Function

    Public Function put_MessageDrain(drain As IntPtr) As Integer Implements IVideoWindow.put_MessageDrain
        Drenaggio = drain
        Return 0
    End Function

    Public Function get_MessageDrain(ByRef drain As IntPtr) As Integer Implements IVideoWindow.get_MessageDrain
        drain = Drenaggio
        Return 0
    End Function

    Public Function put_FullScreenMode(fullScreenMode As OABool) As Integer Implements IVideoWindow.put_FullScreenMode
        SchermoIntero = fullScreenMode
        Return 0
    End Function

    Public Function get_FullScreenMode(ByRef fullScreenMode As OABool) As Integer Implements IVideoWindow.get_FullScreenMode
        fullScreenMode = SchermoIntero
        Return 0
    End Function

    Public Function SetWindowPosition(left As Integer, top As Integer, width As Integer, height As Integer) As Integer Implements IVideoWindow.SetWindowPosition
        Return 0
    End Function

    ''' <summary>In hundredths of a decibel, -10000 (silence) to 0 (full).</summary>
    Public Function put_Volume(lVolume As Integer) As Integer Implements IBasicAudio.put_Volume
        Volume = lVolume
        Return 0
    End Function

    Public Function get_Volume(ByRef plVolume As Integer) As Integer Implements IBasicAudio.get_Volume
        plVolume = Volume
        Return 0
    End Function

    Public Function GetVideoSize(ByRef pWidth As Integer, ByRef pHeight As Integer) As Integer Implements IBasicVideo.GetVideoSize
        If LarghezzaVideo <= 0 Then Return VFW_E_NO_INTERFACE
        pWidth = LarghezzaVideo
        pHeight = AltezzaVideo
        Return 0
    End Function

    Public Function get_Duration(ByRef plength As Double) As Integer Implements IMediaPosition.get_Duration
        plength = Durata
        Return 0
    End Function

    Public Function get_CurrentPosition(ByRef pllTime As Double) As Integer Implements IMediaPosition.get_CurrentPosition
        pllTime = Posizione
        Return 0
    End Function
End Class
