' Plays a list of audio or video files in sequence through a DirectShow filter graph, optionally
' looping, and can route the sound to a chosen audio renderer device. Setting the playlist opens
' each file in turn, runs it briefly to read its length, and stores a filename and duration row in
' a DataTable. Play moves to the next row, rebuilds the graph through OpenMediaFile and
' SetMediaFile, and starts it. A one-second timer polls the position and calls Play again once the
' stored duration is reached, but only when looping is on. All interface fields come from the
' single graphBuilder object and are released together in CloseInterfaces, so opening a file first
' tears down any graph that is already open.
Imports System.Runtime.InteropServices
Imports DirectShowLib

Public Class cAdvanceMediaPlayer
    ''' <summary>
    ''' Window message number that SetNotifyWindow asks the graph to post for its events when the
    ''' file has a video stream.
    ''' </summary>
    Private Const WMGraphNotify As Integer = 13
    Enum PlayState As Integer
        Stopped
        Paused
        Running
        Init
    End Enum
    Enum MediaType As Integer
        Audio
        Video
    End Enum
    Private Delegate Sub MedCloseEventHandler()
    Private Event MedClose As MedCloseEventHandler
    Private isLoop As Boolean = False
    Private isAudioOnly As Boolean = False
    Private isFullScreen As Boolean = False

    Private graphBuilder As IFilterGraph2 = Nothing
    Private mediaControl As IMediaControl = Nothing
    Private mediaEventEx As IMediaEventEx = Nothing
    Private videoWindow As IVideoWindow = Nothing
    Private basicAudio As IBasicAudio = Nothing
    Private basicVideo As IBasicVideo = Nothing
    Private mediaSeeking As IMediaSeeking = Nothing
    Private mediaPosition As IMediaPosition = Nothing
    Private frameStep As IVideoFrameStep = Nothing
    Public currentState As PlayState = PlayState.Stopped
    Private currentPlaybackRate As Double = 1.0
    Private UseHand As IntPtr
    ' Hand Of Control ie: overlay, video window
    Private UseCtrl As Control
    ' The Control we want to place the overlay in.  Often the same control as our Hand.
    Private FsDrain As IntPtr = IntPtr.Zero
    ' Don't launch more than one copy of our FSViewer at a time.
    Private Media_Position As Double
    Private Media_Duration As Double
    Public AutoStart As Boolean
    Public IsReady As Boolean = True
    Private Timer1 As Timer
    ''' <summary>
    ''' Starts at -1 so the first Play increments it to row 0.
    ''' </summary>
    Private PlayIndex As Int16 = -1
    ''' <summary>
    ''' One row per playlist file, with a Filename column and a Duration column in seconds; the
    ''' constructor adds the columns.
    ''' </summary>
    Private dtPlayList As DataTable = New DataTable()

    Public Sub New()
        Timer1 = New Timer()
        Timer1.Interval = 1000
        AddHandler Timer1.Tick, AddressOf Timer1_Tick
        dtPlayList.Columns.Add(strFilename)
        dtPlayList.Columns.Add(strDuration)
    End Sub

    ''' <summary>
    ''' IMediaPosition reports the position in seconds. Example: the current row's duration is 180.5
    ''' and a tick reads 181, so Play opens the next row, wrapping from the last row back to the
    ''' first.
    ''' </summary>
    Private Sub Timer1_Tick()
        Dim hr As Integer
        If mediaPosition IsNot Nothing Then
            hr = mediaPosition.get_CurrentPosition(Media_Position)
            If isLoop AndAlso PlayIndex >= 0 Then
                If Media_Position >= Val(dtPlayList.Rows(PlayIndex)(strDuration)) Then
                    Play()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only clears state and releases the graph; it does not call mediaControl.Stop. isAudioOnly is
    ''' set to True before CloseInterfaces runs, so the video-window branch there does not run on
    ''' this path.
    ''' </summary>
    Public Sub CloseClip()
        Try
            Dim hr As Integer = 0
            ' Stop media playback
            currentState = PlayState.Stopped

            isAudioOnly = True
            isFullScreen = False

            ' Free DirectShow interfaces
            CloseInterfaces()

            currentState = PlayState.Init
        Catch ex As Exception
            MsgBox("Errpr " & ex.Message, 16, "Error")
            RaiseEvent MedClose()
        End Try
    End Sub
    Private Const strFilename As String = "Filename"
    Private Const strDuration As String = "Duration"
    Public Property prPlayListFiles As String()
        Get
            Return myPlaylistFiles
        End Get
        Set(value As String())
            ' IsReady stays False and the timer stays off while durations are measured, so a tick
            ' cannot start Play halfway through. Each file is opened and run by GetAudioDuration,
            ' which can take up to 10 seconds per file. An empty array leaves the table with no
            ' rows.
            IsReady = False
            myPlaylistFiles = value
            dtPlayList.Rows.Clear()
            Timer1.Enabled = False
            Dim i As Int16

            For i = 0 To myPlaylistFiles.Length - 1
                dtPlayList.Rows.Add()
                With dtPlayList.Rows(i)
                    .Item(strFilename) = myPlaylistFiles(i)
                    Dim duration As Single = Me.GetAudioDuration(.Item(strFilename))
                    .Item(strDuration) = duration
                End With
            Next
            IsReady = True
            Timer1.Enabled = True
        End Set
    End Property

    Private myPlaylistFiles As String()

    Public Property prIsLoop As Boolean
        Get
            Return isLoop
        End Get
        Set(value As Boolean)
            isLoop = value
        End Set
    End Property
    ''' <summary>
    ''' The default of 50 is applied when a graph is next opened, because SetVolume does nothing
    ''' while basicAudio is Nothing.
    ''' </summary>
    Private myVolume As Byte = 50
    Public Property prVolume As Byte
        Get
            Return myVolume
        End Get
        Set(value As Byte)
            myVolume = value
            SetVolume(myVolume)
        End Set
    End Property

    ''' <summary>
    ''' Maps 0..99 onto IBasicAudio volume, which is in hundredths of a decibel from -10000 (silent)
    ''' to 0 (full), on a log curve. Example: 99 gives log10(100)=2, then f=100 and i=0. 50 gives
    ''' log10(51)=1.708, then f=85.38 and i=-1462. 0 gives i=-10000. Values above 99 are clamped to
    ''' 99 so that i never becomes positive.
    ''' </summary>
    Private Sub SetVolume(ByVal Volume As Byte)
        If Volume > 99 Then Volume = 99
        ' set the audio
        Dim f As Single = Math.Log10(Volume + 1)
        'Fade sound (log)
        f *= 50
        'Fade sound (log)
        Dim i As Integer = (CSng(f) - 100) * 100
        Dim hr As Integer
        If basicAudio IsNot Nothing Then
            hr = basicAudio.put_Volume(i)
            DsError.ThrowExceptionForHR(hr)
        End If
    End Sub
    ''' <summary>
    ''' Advances PlayIndex cyclically, rebuilds the graph for that row, rewinds it to 0 and runs it.
    ''' With an empty playlist the row lookup throws, and the catch reports the error and raises
    ''' MedClose.
    ''' </summary>
    Public Sub Play()
        Try
            PlayIndex += 1
            If PlayIndex >= dtPlayList.Rows.Count Then PlayIndex = 0
            OpenMediaFile(dtPlayList.Rows(PlayIndex)(strFilename), myVolume)
            Dim hr As Integer = mediaPosition.put_CurrentPosition(0)
            DsError.ThrowExceptionForHR(hr)
            currentState = PlayState.Running
            hr = mediaControl.Run()
            DsError.ThrowExceptionForHR(hr)
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox("Error " & ex.Message, 16, "Error")
            RaiseEvent MedClose()
        End Try
    End Sub
    ''' <summary>
    ''' Sum of the stored row durations, in seconds.
    ''' </summary>
    Public ReadOnly Property prGetPlaylistDuration As Single
        Get
            Dim total As Single = 0
            For i As Int16 = 0 To dtPlayList.Rows.Count - 1
                total += dtPlayList.Rows(i).Item(strDuration)
            Next
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 for a missing file. Otherwise it builds and runs a graph for the file at volume 90
    ''' and polls get_Duration every 100 ms, pumping messages between polls. The loop ends when a
    ''' nonzero value appears, or after 10 seconds with a message box, which returns 0. An exception
    ''' during a poll only beeps and the loop continues. The graph is left stopped but still open
    ''' afterwards.
    ''' </summary>
    Public Function GetAudioDuration(ByVal FileName As String) As Single
        Dim hr = 0
        Dim startTime As Date = Now

        Dim dblDuration As Double = 0
        If Not IO.File.Exists(FileName) Then Return 0
        OpenMediaFile(FileName, 90)

        hr = mediaPosition.put_CurrentPosition(0)
        DsError.ThrowExceptionForHR(hr)
        hr = mediaControl.Run()
        DsError.ThrowExceptionForHR(hr)
        currentState = PlayState.Running
        Do While dblDuration = 0
            System.Threading.Thread.Sleep(100)
            My.Application.DoEvents()
            Try
                hr = mediaPosition.get_Duration(dblDuration)
            Catch ex As Exception
                Beep()
            End Try
            If (Now - startTime).TotalSeconds > 10 Then
                MsgBox("משך השיר לא זוהה")
                Exit Do
            End If
        Loop

        Me.MediaStop()

        Return CSng(dblDuration)

    End Function
    ''' <summary>
    ''' Friendly names of the audio renderers in DevArr, in the same order, so a name's position is
    ''' the value to give prDeviceIndex.
    ''' </summary>
    Public ReadOnly Property prGetDeviceNames As String()
        Get
            Dim arr(DevArr.Length - 1) As String
            For i As Int16 = 0 To arr.Length - 1
                arr(i) = DevArr(i).Name
            Next
            Return arr
        End Get
    End Property
    Public Property prDeviceIndex As Byte
        Get
            Return myDeviceIndex
        End Get
        Set(value As Byte)
            ' Acts only when the value changes. It stops playback, reopens the file on the new
            ' device, and resumes if playback was running. Play advances PlayIndex, so playback
            ' resumes at the start of the next row.
            If myDeviceIndex <> value Then
                Dim lastState As PlayState = currentState
                Me.MediaStop()
                myDeviceIndex = value
                Me.OpenMediaFile(myFilename, myVolume)
                If lastState = PlayState.Running Then
                    Me.Play()
                End If
            End If
        End Set
    End Property
    Private rot As DsROTEntry = Nothing

    ''' <summary>
    ''' Enumerated once when the instance is created; prDeviceIndex indexes into this array in
    ''' SetMediaFile.
    ''' </summary>
    Private DevArr() As DsDevice = DsDevice.GetDevicesOfCat(FilterCategory.AudioRendererCategory)
    ''' <summary>
    ''' Returns quietly for an empty name or a file that does not exist. Any open graph is closed
    ''' first, so the interface fields never mix two graphs.
    ''' </summary>
    Private Sub OpenMediaFile(ByVal Filename As String, ByVal Volume As Byte)
        If Filename = "" Then Return
        Dim fi As New IO.FileInfo(Filename)
        If Not fi.Exists Then Return
        If graphBuilder IsNot Nothing Then
            CloseClip()
        End If

        SetMediaFile(Filename, Volume)


    End Sub

    ''' <summary>
    ''' RenderFile builds the default graph for the file. ChangeSoundCard then re-routes the audio
    ''' before the render result is checked; that method handles its own exceptions. All interfaces
    ''' are cast from the same graph object. CheckType decides whether the video window is attached
    ''' to UseHand. The volume is applied last because it needs basicAudio.
    ''' </summary>
    Private Sub SetMediaFile(ByVal fName As String, ByVal Volume As Byte)
        Dim hr As Integer = 0
        If fName Is Nothing Then Return

        ' uh, should we even be here?
        If fName = "" Then Return

        Try
            ' Get DirectShow interfaces
            graphBuilder = DirectCast(New FilterGraph(), IFilterGraph2)

            ' Render the media file (builds the fg)
            hr = graphBuilder.RenderFile(fName, Nothing)
            ChangeSoundCard(DevArr(prDeviceIndex))

            DsError.ThrowExceptionForHR(hr)

            ' QueryInterface for DirectShow interfaces
            mediaControl = DirectCast(graphBuilder, IMediaControl)
            mediaEventEx = DirectCast(graphBuilder, IMediaEventEx)
            mediaSeeking = DirectCast(graphBuilder, IMediaSeeking)
            mediaPosition = DirectCast(graphBuilder, IMediaPosition)

            ' Query for video interfaces, which may not be relevant for audio files
            videoWindow = DirectCast(graphBuilder, IVideoWindow)
            basicAudio = DirectCast(DirectCast(graphBuilder, IBasicVideo), IBasicAudio)
            basicVideo = DirectCast(DirectCast(graphBuilder, IBasicAudio), IBasicVideo)

            ' Is this an audio-only file (no video component)?
            CheckType()

            ' Have the graph signal event via window callbacks for performance
            If Not isAudioOnly Then
                hr = mediaEventEx.SetNotifyWindow(UseHand, WMGraphNotify, IntPtr.Zero)
                DsError.ThrowExceptionForHR(hr)

                hr = videoWindow.put_Owner(UseHand)
                DsError.ThrowExceptionForHR(hr)

                hr = videoWindow.put_WindowStyle(WindowStyle.Overlapped)
                DsError.ThrowExceptionForHR(hr)

            End If

            ' Add our graph to the running object table, which will allow
            ' the GraphEdit application to "spy" on our graph
            rot = New DsROTEntry(graphBuilder)

            SetVolume(Volume)

        Catch ex As Exception
            MsgBox("Error " & ex.Message, 16, "Error")
            RaiseEvent MedClose()
        End Try
    End Sub
    Private myDeviceIndex As Byte = 0

    ''' <summary>
    ''' Treats the file as audio-only if either video interface is missing, or if get_Visible
    ''' returns a failing HRESULT, which happens when the graph has no video renderer.
    ''' </summary>
    Private Sub CheckType()
        Dim hr As Integer
        Dim hiddenfalse As OABool
        Dim ex As Exception
        Try
            hr = 0

            ' If there is no video stream, release the interfaces and 
            ' resize the form to be only as large as the control panel
            If basicVideo Is Nothing Or videoWindow Is Nothing Then
                isAudioOnly = True
            Else
                isAudioOnly = False
            End If

            hr = videoWindow.get_Visible(hiddenfalse)
            If hr < 0 Then
                ' This indicates there is no video stream
                isAudioOnly = True
            End If
        Catch ex
            MsgBox("Errpr " & ex.Message, 16, "Error")
            RaiseEvent MedClose()
        End Try
    End Sub
    Private myFilename As String = ""
    ''' <summary>
    ''' Finds the renderer that RenderFile added by looking up each audio renderer's friendly name
    ''' in the graph, and stops at the first match. It adds the chosen device as a filter from its
    ''' moniker and finds the input pin of each filter by name. It reads the upstream output pin
    ''' feeding the old renderer, removes the old renderer, and connects that output to the new one.
    ''' Any failure is swallowed, leaving the graph as it was rendered.
    ''' </summary>
    Private Sub ChangeSoundCard(ByVal DevObj As DsDevice)
        Dim hr As Integer = 0
        Try
            Dim AddedFilter As IBaseFilter = Nothing
            Dim AudioRenderer As IBaseFilter = Nothing
            Dim DestPin As IPin = Nothing
            Dim SrcPin As IPin = Nothing
            Dim arr() As DsDevice = DsDevice.GetDevicesOfCat(FilterCategory.AudioRendererCategory)
            Dim audio As DsDevice
            For Each audio In arr
                graphBuilder.FindFilterByName(audio.Name, AudioRenderer)

                If Not AudioRenderer Is Nothing Then
                    hr = graphBuilder.AddSourceFilterForMoniker(DevObj.Mon, Nothing, DevObj.Name, AddedFilter)
                    DsError.ThrowExceptionForHR(hr)

                    hr = AudioRenderer.FindPin("Audio Input pin (rendered)", DestPin)
                    DsError.ThrowExceptionForHR(hr)

                    hr = AddedFilter.FindPin("Audio Input pin (rendered)", SrcPin)
                    DsError.ThrowExceptionForHR(hr)
                    Dim pOutputPin As IPin = Nothing
                    ' Get Render's  input pin
                    hr = DestPin.ConnectedTo(pOutputPin)
                    DsError.ThrowExceptionForHR(hr)

                    hr = graphBuilder.RemoveFilter(AudioRenderer)
                    DsError.ThrowExceptionForHR(hr)

                    hr = graphBuilder.Connect(pOutputPin, SrcPin)
                    DsError.ThrowExceptionForHR(hr)
                    Exit For
                End If

            Next



        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Order matters here. The video window is hidden and released from its owner first, then
    ''' notifications are cleared, the running object table entry is revoked, the references are
    ''' dropped, and the graph is released once. GC.Collect then lets the remaining wrappers
    ''' finalize. All errors are swallowed.
    ''' </summary>
    Private Sub CloseInterfaces()
        Dim hr As Integer = 0
        Try
            ' If the Video Window is still around, put it back where we 
            ' got it from (some apps crash if you pull a window out from
            ' underneath them)
            If Not isAudioOnly Then
                hr = videoWindow.put_Visible(OABool.False)
                DsError.ThrowExceptionForHR(hr)

                hr = videoWindow.put_Owner(IntPtr.Zero)
                DsError.ThrowExceptionForHR(hr)

            End If

            If mediaEventEx IsNot Nothing Then
                hr = mediaEventEx.SetNotifyWindow(IntPtr.Zero, 0, IntPtr.Zero)
                DsError.ThrowExceptionForHR(hr)
            End If

            If rot IsNot Nothing Then
                rot.Dispose()
                rot = Nothing
            End If

            ' Relinquish ownership (IMPORTANT!) after hiding video window
            mediaEventEx = Nothing
            mediaSeeking = Nothing
            mediaPosition = Nothing
            mediaControl = Nothing
            basicAudio = Nothing
            basicVideo = Nothing
            videoWindow = Nothing
            frameStep = Nothing
            Try
                ' The other interface fields came from this same object by casting; they are set
                ' to Nothing before this single release.
                Marshal.ReleaseComObject(graphBuilder)
            Catch ex As Exception
                ex = ex
            End Try

            graphBuilder = Nothing
            GC.Collect()
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub
    ''' <summary>
    ''' The timer is disabled first so a tick cannot call Play and restart playback. The state
    ''' changes only when a graph is open.
    ''' </summary>
    Public Sub MediaStop()
        Timer1.Enabled = False
        If mediaControl IsNot Nothing Then
            mediaControl.Stop()
            currentState = PlayState.Stopped
        End If
    End Sub
End Class
