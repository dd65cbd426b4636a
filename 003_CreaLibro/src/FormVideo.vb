' Plays one video file through a DirectShow filter graph and draws the picture inside
' PictureBoxVideo. It offers play/pause, restart, mute, volume, original size and full-screen
' controls from both buttons and a keyboard hook. PlayMedia builds the graph when the form is
' first shown, and ChiudiClipVideo tears it down on closing or restart. Every interface field is a
' cast of that one graph object, so the fields are usable only between those two calls. Size,
' position, volume, mute and full-screen state are kept in My.Settings, restored on load and saved
' on closing. One timer refits the video after moves and resizes, and another refreshes the time
' label and closes the form when playback reaches the end.
Imports System
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports DirectShowLib

Public Class FormVideo
    'Notifica sull'evento
    Const WMGraphNotify As Integer = 13

    'Per impostazione volume
    Const VolumeFull As Integer = 0
    Const VolumeSilence As Integer = -10000

    'Variabili per player
    Private graphBuilder As IGraphBuilder = Nothing
    Private mediaControl As IMediaControl = Nothing
    Private mediaEventEx As IMediaEventEx = Nothing
    Private videoWindow As IVideoWindow = Nothing
    Private basicAudio As IBasicAudio = Nothing
    Private basicVideo As IBasicVideo = Nothing
    Private mediaSeeking As IMediaSeeking = Nothing
    Private mediaPosition As IMediaPosition = Nothing
    Private frameStep As IVideoFrameStep = Nothing

    'Stato Play
    Private StatoCorrente As PlayState = PlayState.Stopped
    ''' <summary>
    ''' Native video size read by GetVideoSize; it stays 0 until a video stream reports a size, and
    ''' TimerDimensioneVideo uses it for the aspect ratio.
    ''' </summary>
    Private LarghezzaVideo As Integer = 0
    Private AltezzaVideo As Integer = 0
    ''' <summary>
    ''' False until the form is shown, so the slider change made during Load does not reach the
    ''' graph before PlayMedia has created it.
    ''' </summary>
    Private SettatoAudio As Boolean = False

    Enum PlayState
        Stopped = 0
        Paused = 1
        Running = 2
        Init = 3
    End Enum

    Enum MediaType
        Audio = 0
        Video = 1
    End Enum

    ''' <summary>
    ''' Mirrors the Win32 ICONINFO layout field by field for the two user32 calls; order and types
    ''' must stay as they are for the marshalling to match.
    ''' </summary>
    Public Structure IconInfo
        Public fIcon As Boolean
        Public xHotspot As Int32
        Public yHotspot As Int32

        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure

    'Modifica del cursore
    <DllImport("user32.dll", EntryPoint:="CreateIconIndirect")> _
    Public Shared Function Icona(ByRef icon As IconInfo) As IntPtr
    End Function

    ''' <summary>
    ''' Copies the mask and colour bitmaps of an existing icon handle into an IconInfo, which
    ''' CreateIconIndirect then turns back into a handle.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetIconInfo")> _
    Public Shared Function InfoIcona(ByVal hIcon As IntPtr, ByRef pIconInfo As IconInfo) As Boolean
    End Function

    'Imposta cursore manina
    Private Sub ImpostaCursore()
        ' Any failure loading the image, such as a missing file or a bad format, is swallowed and
        ' the default cursor stays.
        If Not My.Settings.UsaCursoreManina Then Exit Sub
        Try
            Dim Immagine As Bitmap = Bitmap.FromFile(My.Application.Info.DirectoryPath & "\manina.png")
            ' Hotspot (50, 4) puts the click point 50 pixels right of and 4 pixels below the
            ' image's top-left corner.
            Me.Cursor = CreaCursore(Immagine, 50, 4)
            Immagine.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' GetHicon makes an icon handle from the bitmap and GetIconInfo copies its bitmaps into the
    ''' structure. The hotspot is then set and fIcon = False marks the result as a cursor, before
    ''' CreateIconIndirect builds the new handle that Cursor wraps.
    ''' </summary>
    Shared Function CreaCursore(ByVal bmp As Bitmap, ByVal xHotSpot As Integer, ByVal yHotSpot As Integer) As Cursor
        Dim InfoCursore As New IconInfo
        InfoIcona(bmp.GetHicon(), InfoCursore)
        InfoCursore.xHotspot = xHotSpot
        InfoCursore.yHotspot = yHotSpot
        InfoCursore.fIcon = False
        Return New Cursor(Icona(InfoCursore))
    End Function

    'Controllo tastiera generale
    Private WithEvents ControlloTastiera As Softgroup.NetSubclass.HookKeyboard
    Private Sub ControlloTastiera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ControlloTastiera.KeyUp
        Select Case e.KeyCode
            Case Keys.P
                AzionePlay()
            Case Keys.I
                AzioneRicomincia()
            Case Keys.Left
                AzioneRicomincia()
            Case Keys.A
                AzioneAudio()
            Case Keys.Add, Keys.Oemplus
                ' Steps of 200 keep this key path within 0..-3000, since +200 applies only from
                ' -200 or lower; for minus, -2800 goes to -3000 but -2900 stays. Setting Value
                ' fires HScrollBarAudio_ValueChanged, which saves and applies it.
                If Me.HScrollBarAudio.Value <= -200 Then Me.HScrollBarAudio.Value += 200
            Case Keys.Subtract, Keys.OemMinus
                If Me.HScrollBarAudio.Value >= -2800 Then Me.HScrollBarAudio.Value -= 200
            Case Keys.D
                AzioneVideoDimensioneOriginale()
            Case Keys.F
                ' The setting is flipped first and then picks the action; AzioneVideoFullScreen
                ' sets it to True again only if the switch succeeds.
                My.Settings.VideoFullScreen = Not My.Settings.VideoFullScreen
                If My.Settings.VideoFullScreen = True Then
                    AzioneVideoFullScreen()
                Else
                    AzioneNoVideoFullScreen()
                End If
            ' Escape only leaves full screen and does nothing in windowed mode.
            Case Keys.Escape
                If My.Settings.VideoFullScreen = True Then
                    AzioneNoVideoFullScreen()
                    My.Settings.VideoFullScreen = False
                End If
            Case Keys.M
                If Me.WindowState = FormWindowState.Normal Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.WindowState = FormWindowState.Normal
                End If
            Case Keys.C
                ' Pending messages are processed before the form starts closing.
                My.Application.DoEvents()
                Me.Close()
        End Select
    End Sub

    Private Sub FormVideo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The hook is disposed here, after FormClosing has already torn down the graph.
        ControlloTastiera.Dispose()
        ControlloTastiera = Nothing
        FormLibro.RiattivaTastiera()
    End Sub

    Private Sub FormVideo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved and the graph is torn down before FormLibro is enabled again.
        My.Settings.Save()
        ChiudiClipVideo()
        FormLibro.Enabled = True
    End Sub

    Private Sub FormVideo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Softgroup.NetSubclass.License.LicenseName = "Mario Rossi"
        Softgroup.NetSubclass.License.LicenseUser = "licenze@azienda.example"
        Softgroup.NetSubclass.License.LicenseKey = "YOUR_LICENSE_KEY"
        ' A new hook is created on each load and disposed in FormClosed, so each instance of the
        ' form owns one.
        ControlloTastiera = New Softgroup.NetSubclass.HookKeyboard()
        
        Me.Icon = FormAvvio.Icon
        If My.Settings.UsaCursoreManina = True Then ImpostaCursore()
        'Imposta pulsante audio 
        If My.Settings.VideoMuto = False Then
            Me.ButtonAudio.BackgroundImage = Me.ImageList1.Images(2)
        Else
            Me.ButtonAudio.BackgroundImage = Me.ImageList1.Images(3)
        End If
        ' SettatoAudio is still False here, so this only moves the slider; the volume reaches the
        ' graph in Shown.
        Me.HScrollBarAudio.Value = My.Settings.VolumeAudioVideo
        Me.ClientSize = My.Settings.FormVideoDimensione
        Me.Location = My.Settings.FormVideoPosizione
    End Sub


    Private Sub FormVideo_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Move and Resize only restart the timer, and its Tick stops it, so the video is refitted
        ' once after the events stop arriving rather than on every one.
        Me.TimerDimensioneVideo.Start()
    End Sub
    Private Sub FormVideo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.TimerDimensioneVideo.Start()
    End Sub


    Private Sub FormVideo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        StatoCorrente = PlayState.Stopped
        ' Playback starts before the audio settings are applied, because basicAudio exists only
        ' after PlayMedia has built the graph.
        PlayMedia()

        My.Application.DoEvents()
        ' From here on, slider changes reach the graph.
        SettatoAudio = True
        If My.Settings.VideoMuto = True Then
            AudioMuto()
        Else
            AzioneVolumeAudio()
        End If
        ' Changing WindowState raises Resize, which schedules a refit of the video to the new
        ' size.
        If My.Settings.FormVideoMassimizzato Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If
        ' Starts the time label updates and end-of-clip detection.
        Me.TimerPosizione.Start()
    End Sub

    'Chiude clip Video
    Private Sub ChiudiClipVideo()
        Try
            ' The state becomes Stopped first so TimerPosizione stops querying the graph, and it
            ' stays Init after the release until PlayMedia sets Running again.
            StatoCorrente = PlayState.Stopped
            My.Application.DoEvents()
            Call ChiudiInterfacce()
            My.Application.DoEvents()
            StatoCorrente = PlayState.Init
            My.Application.DoEvents()
        Catch ex As Exception
            MsgBox("Errore " & ex.Message, MsgBoxStyle.Critical, "Errore")
        End Try
    End Sub

    ''' <summary>
    ''' Detaches the video window from PictureBoxVideo and stops event notification before releasing
    ''' the graph; all of it is in one Try, so an exception at any step skips the remaining steps,
    ''' including the release.
    ''' </summary>
    Private Sub ChiudiInterfacce()
        Dim hr As Integer = 0

        Try
            hr = Me.videoWindow.put_Visible(OABool.False)
            DsError.ThrowExceptionForHR(hr)

            hr = videoWindow.put_Owner(IntPtr.Zero)
            DsError.ThrowExceptionForHR(hr)

            If Not (Me.mediaEventEx Is Nothing) Then
                hr = Me.mediaEventEx.SetNotifyWindow(IntPtr.Zero, 0, IntPtr.Zero)
                DsError.ThrowExceptionForHR(hr)
            End If

            Me.mediaEventEx = Nothing
            Me.mediaSeeking = Nothing
            Me.mediaPosition = Nothing
            Me.mediaControl = Nothing
            Me.basicAudio = Nothing
            Me.basicVideo = Nothing
            Me.videoWindow = Nothing
            Me.frameStep = Nothing

            ' One ReleaseComObject frees the graph that all the interface fields were cast from.
            Marshal.ReleaseComObject(Me.graphBuilder)
            Me.graphBuilder = Nothing

            GC.Collect()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the graph for NomeFileVideo, shows its video in PictureBoxVideo and starts it.
    ''' </summary>
    Private Sub PlayMedia()
        Dim hr As Integer = 0
        Try
            ' RenderFile builds the whole filter chain for the file; if it fails, the message box
            ' is shown and no interface field is set.
            Me.graphBuilder = CType(New FilterGraph, IGraphBuilder)
            hr = Me.graphBuilder.RenderFile(ModuloImpostazioni.NomeFileVideo, Nothing)
            DsError.ThrowExceptionForHR(hr)
            Me.mediaControl = CType(Me.graphBuilder, IMediaControl)
            Me.mediaEventEx = CType(Me.graphBuilder, IMediaEventEx)
            Me.mediaSeeking = CType(Me.graphBuilder, IMediaSeeking)
            Me.mediaPosition = CType(Me.graphBuilder, IMediaPosition)
            Me.videoWindow = CType(Me.graphBuilder, IVideoWindow)
            Me.basicVideo = CType(Me.graphBuilder, IBasicVideo)
            Me.basicAudio = CType(Me.graphBuilder, IBasicAudio)
            Me.frameStep = CType(Me.graphBuilder, IVideoFrameStep)
            ' The notify window and the owner are set before Run, so the video appears as a child
            ' of PictureBoxVideo instead of in its own top-level window.
            hr = Me.mediaEventEx.SetNotifyWindow(Me.Handle, WMGraphNotify, IntPtr.Zero)
            DsError.ThrowExceptionForHR(hr)
            hr = Me.videoWindow.put_Owner(PictureBoxVideo.Handle)
            DsError.ThrowExceptionForHR(hr)
            hr = Me.videoWindow.put_WindowStyle(WindowStyle.Child Or WindowStyle.ClipSiblings Or WindowStyle.ClipChildren)
            DsError.ThrowExceptionForHR(hr)
            ' The result is not checked: for a file with no video stream the call fails and the
            ' previous size (0 at start) remains.
            hr = Me.basicVideo.GetVideoSize(LarghezzaVideo, AltezzaVideo)
            ' Schedules the first fit of the video inside PictureBoxVideo once the size is known.
            Me.TimerDimensioneVideo.Start()
            hr = Me.mediaControl.Run()
            DsError.ThrowExceptionForHR(hr)
            StatoCorrente = PlayState.Running
            ButtonPlay.BackgroundImage = ImageList1.Images(0)
        Catch ex As Exception
            MsgBox("Errore " & ex.Message, MsgBoxStyle.Critical, "Errore")
        End Try
    End Sub

    ' ********************************************************************************
    ' *   GESTIONE DEI PULSANTI
    ' ********************************************************************************
    Private Sub ButtonChiudi_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonChiudi.MouseUp
        Me.Close()
    End Sub

    Private Sub ButtonRicomincia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonRicomincia.MouseUp
        Call AzioneRicomincia()
    End Sub

    Private Sub ButtonPlay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPlay.MouseUp
        Call AzionePlay()
    End Sub

    Private Sub ButtonAudio_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonAudio.MouseUp
        Call AzioneAudio()
    End Sub

    Private Sub HScrollBarAudio_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBarAudio.ValueChanged
        ' Skips changes made before the graph exists, such as the one during Load.
        If SettatoAudio = False Then Exit Sub
        My.Settings.VolumeAudioVideo = Me.HScrollBarAudio.Value
        Call AzioneVolumeAudio()

    End Sub

    Private Sub ButtonVideoFormatoOriginale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonVideoFormatoOriginale.MouseUp
        Call AzioneVideoDimensioneOriginale()
    End Sub

    Private Sub ButtonFullScreen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonFullScreen.MouseUp
        Call AzioneVideoFullScreen()
    End Sub

    Private Sub AzionePlay()
        ' Paused, Stopped and Init all resume by calling Run.
        If StatoCorrente = PlayState.Running Then
            mediaControl.Pause()
            StatoCorrente = PlayState.Paused
            ButtonPlay.BackgroundImage = ImageList1.Images(1)
        Else
            mediaControl.Run()
            StatoCorrente = PlayState.Running
            ButtonPlay.BackgroundImage = ImageList1.Images(0)

        End If
    End Sub

    Private Sub AzioneRicomincia()
        ' Restart rebuilds the graph from scratch instead of seeking to zero; PlayMedia already
        ' runs it, and the Run below keeps the state Running.
        Call ChiudiClipVideo()
        My.Application.DoEvents()
        PlayMedia()
        mediaControl.Run()
        StatoCorrente = PlayState.Running
        ButtonPlay.BackgroundImage = ImageList1.Images(0)
    End Sub

    Private Sub AzioneAudio()
        ' The toggled value lives in settings, so the mute choice carries over to the next time
        ' the form opens.
        My.Settings.VideoMuto = Not (My.Settings.VideoMuto)
        If My.Settings.VideoMuto = False Then
            ' Unmuting restores the slider level.
            Call AudioNonMuto()
        Else
            Call AudioMuto()
        End If
    End Sub

    Private Sub AudioMuto()
        Try
            Dim hr As Integer = 0
            hr = Me.basicAudio.put_Volume(VolumeSilence)
            DsError.ThrowExceptionForHR(hr)
            Me.ButtonAudio.BackgroundImage = Me.ImageList1.Images(3)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub AudioNonMuto()
        Dim hr As Integer = 0
        ' Restores the saved slider volume rather than full volume; errors here are not caught,
        ' unlike in AudioMuto.
        hr = Me.basicAudio.put_Volume(My.Settings.VolumeAudioVideo)
        DsError.ThrowExceptionForHR(hr)
        Me.ButtonAudio.BackgroundImage = Me.ImageList1.Images(2)
    End Sub

    Private Sub AzioneVolumeAudio()
        ' While muted, slider moves only update the saved volume, which AudioNonMuto applies on
        ' unmute.
        If My.Settings.VideoMuto = True Then Exit Sub
        Dim hr As Integer = 0
        Me.basicAudio.put_Volume(My.Settings.VolumeAudioVideo)
        DsError.ThrowExceptionForHR(hr)
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub AzioneVideoDimensioneOriginale()
        Dim hr As Integer = 0

        Try
            ' Reads the native size again; when the call returns this code the window is left
            ' unchanged.
            hr = Me.basicVideo.GetVideoSize(LarghezzaVideo, AltezzaVideo)
            If hr = &H80040215 Then Return
            ' The client area takes the native size, and the Resize this raises also restarts
            ' TimerDimensioneVideo; DoEvents lets the resize go through before the video is placed
            ' at 0,0.
            Me.ClientSize = New System.Drawing.Size(LarghezzaVideo, AltezzaVideo)
            Application.DoEvents()
            hr = Me.videoWindow.SetWindowPosition(0, 0, LarghezzaVideo, AltezzaVideo)
            My.Settings.VideoDimensioneOriginale = True
        Catch ex As Exception
            MsgBox("Errore " & ex.Message, MsgBoxStyle.Critical, "Errore")
        End Try
    End Sub

    Private Sub AzioneVideoFullScreen()
        Dim hr As Integer = 0
        Dim old As IntPtr = IntPtr.Zero

        Try
            hr = Me.videoWindow.get_MessageDrain(old)
            DsError.ThrowExceptionForHR(hr)

            ' While in full screen, the video window routes its mouse and keyboard messages to
            ' PictureBoxVideo.
            hr = Me.videoWindow.put_MessageDrain(PictureBoxVideo.Handle)
            DsError.ThrowExceptionForHR(hr)

            hr = Me.videoWindow.put_FullScreenMode(OABool.True)
            DsError.ThrowExceptionForHR(hr)
            ' Becomes True only when every call above succeeded; failures are swallowed.
            My.Settings.VideoFullScreen = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AzioneNoVideoFullScreen()
        Dim hr As Integer = 0

        ' Restore window
        hr = Me.videoWindow.put_FullScreenMode(OABool.False)
        DsError.ThrowExceptionForHR(hr)

        hr = Me.videoWindow.put_MessageDrain(IntPtr.Zero)
        DsError.ThrowExceptionForHR(hr)
    End Sub

    ' Gestione eventi timer per settare il video 
    Private Sub TimerDimensioneVideo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDimensioneVideo.Tick
        TimerDimensioneVideo.Stop()

        ' Records the maximized state, and the size and position only for a normal windowed form,
        ' so the next Load restores the last normal layout.
        If Me.WindowState = FormWindowState.Maximized Then
            My.Settings.FormVideoMassimizzato = True
        Else
            My.Settings.FormVideoMassimizzato = False
        End If

        If Not My.Settings.FormVideoMassimizzato And Not My.Settings.VideoFullScreen Then
            My.Settings.FormVideoDimensione = Me.ClientSize
            My.Settings.FormVideoPosizione = Me.Location
        End If

        Try
            Dim video_height As Integer = 0
            Dim Video_width As Integer = 0
            ' Keeps the aspect ratio: the side whose ratio to the box is larger fills the box, and
            ' the other is scaled and centred. For a 640x480 video in an 800x500 box, 0.8 < 0.96,
            ' so height is 500 and width is 500*640/480 = 666.67 → 667, with left offset
            ' (800-667)/2 = 66.5 → 66.
            If LarghezzaVideo / PictureBoxVideo.Width > AltezzaVideo / PictureBoxVideo.Height Then
                Video_width = PictureBoxVideo.Width
                video_height = (PictureBoxVideo.Width * AltezzaVideo) / LarghezzaVideo
            Else
                video_height = PictureBoxVideo.Height
                ' With no video size (both 0) this computes 0/0, the conversion of NaN to Integer
                ' throws, and the Catch leaves the video window where it was.
                Video_width = (PictureBoxVideo.Height * LarghezzaVideo) / AltezzaVideo
            End If
            videoWindow.SetWindowPosition((PictureBoxVideo.Width - Video_width) / 2, (PictureBoxVideo.Height - video_height) / 2, Video_width, video_height)
        Catch ex As Exception

        End Try

    End Sub


    Private Sub TimerPosizione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerPosizione.Tick

        Dim hrf As Integer

        Dim Lung, Att As String
        Dim duration, posizione As Double

        Try
            hrf = 0

            'Per i titoli sulla barra, in teoria non ci arriviamo mai
            If ModuloImpostazioni.NomeFileVideo = vbNullString Then
                Me.Text = "Nessun video"
                Exit Sub
            End If

            ' Only a Running graph is queried, which keeps this handler away from the graph before
            ' PlayMedia and during teardown.
            If StatoCorrente = PlayState.Stopped Or StatoCorrente = PlayState.Paused Or StatoCorrente = PlayState.Init Then Exit Sub


            hrf = Me.mediaPosition.get_Duration(duration)
            DsError.ThrowExceptionForHR(hrf)
            hrf = Me.mediaPosition.get_CurrentPosition(posizione)
            DsError.ThrowExceptionForHR(hrf)

            ' The position is rounded to whole seconds for TimeSpan, whose ToString gives
            ' hh:mm:ss, and Mid from character 4 drops the hours: 75.6 s → 76 → "00:01:16" →
            ' "01:16".
            Att = Mid(New TimeSpan(0, 0, posizione).ToString, 4)
            Lung = Mid(New TimeSpan(0, 0, duration).ToString, 4)

            Me.LabelPosizioneVideo.Text = Att & vbCrLf & Lung

            posizione = Nothing
            duration = Nothing

            ' The end is detected when elapsed and total show the same text, i.e. within the same
            ' rounded second. The timer is stopped first so this runs once; after a 2-second pause
            ' the form leaves full screen and closes.
            If Lung = Att Then
                TimerPosizione.Stop()
                System.Threading.Thread.Sleep(2000)
                If My.Settings.VideoFullScreen Then
                    AzioneNoVideoFullScreen()
                    My.Application.DoEvents()
                End If
                Me.Close()
            End If

        Catch ex As Exception
            ' Err.Description holds the message of the exception caught here.
            MsgBox("Errore " & Err.Description, MsgBoxStyle.Critical, "Errore")
        End Try

    End Sub

End Class
