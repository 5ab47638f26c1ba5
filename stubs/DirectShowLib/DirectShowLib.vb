' Stand-in for DirectShowLib, the .NET wrapper of Windows DirectShow, which does not exist off
' Windows. It holds only the types and members that 002_ObneDex/src/cAdvanceMediaPlayer.vb uses,
' written from those calls. Plain .NET classes and interfaces, no COM: a FilterGraph lists one
' audio output device and "plays" a file by keeping its state and position (the position runs
' with real time while the graph runs). It knows a file's duration where the format gives it
' (a WAV header: data size / byte rate), otherwise 0. No sound is played.

' HRESULT returns: 0 is success, negative is failure (DsError.ThrowExceptionForHR throws on those).

Public Interface IFilterGraph2
    Function RenderFile(ByVal file As String, ByVal playList As String) As Integer
    Function FindFilterByName(ByVal name As String, ByRef filter As IBaseFilter) As Integer
    Function AddSourceFilterForMoniker(ByVal moniker As ComTypes.IMoniker, ByVal bindContext As ComTypes.IBindCtx, ByVal name As String, ByRef filter As IBaseFilter) As Integer
    Function RemoveFilter(ByVal filter As IBaseFilter) As Integer
    Function Connect(ByVal pinOut As IPin, ByVal pinIn As IPin) As Integer
End Interface

Public Interface IMediaControl
    Function Run() As Integer
    Function [Stop]() As Integer
End Interface

Public Interface IMediaEventEx
    Function SetNotifyWindow(ByVal hwnd As IntPtr, ByVal msg As Integer, ByVal instanceData As IntPtr) As Integer
End Interface

Public Interface IMediaSeeking
End Interface

' Times in seconds.
Public Interface IMediaPosition
    Function get_Duration(ByRef length As Double) As Integer
    Function get_CurrentPosition(ByRef time As Double) As Integer
    Function put_CurrentPosition(ByVal time As Double) As Integer
End Interface

Public Interface IVideoWindow
    Function put_Owner(ByVal owner As IntPtr) As Integer
    Function put_WindowStyle(ByVal style As WindowStyle) As Integer
    Function get_Visible(ByRef visible As OABool) As Integer
    Function put_Visible(ByVal visible As OABool) As Integer
End Interface

' Volume in hundredths of a decibel, -10000 (silent) to 0 (full).
Public Interface IBasicAudio
    Function put_Volume(ByVal volume As Integer) As Integer
End Interface

Public Interface IBasicVideo
End Interface

Public Interface IVideoFrameStep
End Interface

Public Interface IBaseFilter
    Function FindPin(ByVal id As String, ByRef pin As IPin) As Integer
End Interface

Public Interface IPin
    Function ConnectedTo(ByRef pin As IPin) As Integer
End Interface

Public Enum WindowStyle As Integer
    Overlapped = 0
End Enum

Public Enum OABool As Integer
    [False] = 0
End Enum

Public Class FilterGraph
    Implements IFilterGraph2, IMediaControl, IMediaEventEx, IMediaSeeking, IMediaPosition, IVideoWindow, IBasicAudio, IBasicVideo

    Private Const S_OK As Integer = 0
    Private Const E_NOTIMPL As Integer = &H80004001
    Private Const E_NOINTERFACE As Integer = &H80004002
    Private Const VFW_E_NOT_FOUND As Integer = &H80040216

    Private myDuration As Double = 0
    Private myStartPosition As Double = 0
    Private myRunning As Boolean = False
    Private myClock As New Stopwatch

    Public Function RenderFile(ByVal file As String, ByVal playList As String) As Integer Implements IFilterGraph2.RenderFile
        myDuration = WavDuration(file)
        Return S_OK
    End Function

    ''' <summary>
    ''' Seconds of sound in a RIFF/WAVE file: the "data" chunk's size over the byte rate of the
    ''' "fmt " chunk (4 bytes at offset 8 of its body). 0 for any other file.
    ''' </summary>
    Private Shared Function WavDuration(ByVal file As String) As Double
        Using fs As IO.FileStream = IO.File.OpenRead(file)
            Dim r As New IO.BinaryReader(fs)
            Dim head() As Byte = r.ReadBytes(12)
            If head.Length < 12 OrElse Text.Encoding.ASCII.GetString(head, 0, 4) <> "RIFF" OrElse Text.Encoding.ASCII.GetString(head, 8, 4) <> "WAVE" Then Return 0
            Dim byteRate As Integer = 0
            Do While fs.Position + 8 <= fs.Length
                Dim id As String = Text.Encoding.ASCII.GetString(r.ReadBytes(4))
                Dim size As Long = r.ReadUInt32()
                Dim body As Long = fs.Position
                If id = "fmt " AndAlso size >= 12 Then
                    fs.Position = body + 8
                    byteRate = r.ReadInt32()
                ElseIf id = "data" Then
                    ' A cut-off file holds less than its header says.
                    If byteRate <= 0 Then Return 0
                    Return Math.Min(size, fs.Length - body) / byteRate
                End If
                ' Chunks start on even offsets.
                fs.Position = body + size + (size And 1)
            Loop
        End Using
        Return 0
    End Function

    ' The graph holds no filters, so the caller's swap of the audio renderer never happens.
    Public Function FindFilterByName(ByVal name As String, ByRef filter As IBaseFilter) As Integer Implements IFilterGraph2.FindFilterByName
        filter = Nothing
        Return VFW_E_NOT_FOUND
    End Function

    Public Function AddSourceFilterForMoniker(ByVal moniker As ComTypes.IMoniker, ByVal bindContext As ComTypes.IBindCtx, ByVal name As String, ByRef filter As IBaseFilter) As Integer Implements IFilterGraph2.AddSourceFilterForMoniker
        filter = Nothing
        Return E_NOTIMPL
    End Function

    Public Function RemoveFilter(ByVal filter As IBaseFilter) As Integer Implements IFilterGraph2.RemoveFilter
        Return E_NOTIMPL
    End Function

    Public Function Connect(ByVal pinOut As IPin, ByVal pinIn As IPin) As Integer Implements IFilterGraph2.Connect
        Return E_NOTIMPL
    End Function

    Public Function Run() As Integer Implements IMediaControl.Run
        If Not myRunning Then
            myClock.Restart()
            myRunning = True
        End If
        Return S_OK
    End Function

    ' Stopping keeps the position reached.
    Public Function [Stop]() As Integer Implements IMediaControl.Stop
        myStartPosition = Position()
        myRunning = False
        Return S_OK
    End Function

    Public Function SetNotifyWindow(ByVal hwnd As IntPtr, ByVal msg As Integer, ByVal instanceData As IntPtr) As Integer Implements IMediaEventEx.SetNotifyWindow
        Return S_OK
    End Function

    Public Function get_Duration(ByRef length As Double) As Integer Implements IMediaPosition.get_Duration
        length = myDuration
        Return S_OK
    End Function

    Public Function get_CurrentPosition(ByRef time As Double) As Integer Implements IMediaPosition.get_CurrentPosition
        time = Position()
        Return S_OK
    End Function

    Public Function put_CurrentPosition(ByVal time As Double) As Integer Implements IMediaPosition.put_CurrentPosition
        myStartPosition = time
        myClock.Restart()
        Return S_OK
    End Function

    ''' <summary>
    ''' The set position plus the time run since; it stays at the end of a file of known length.
    ''' </summary>
    Private Function Position() As Double
        Dim p As Double = myStartPosition
        If myRunning Then p += myClock.Elapsed.TotalSeconds
        If myDuration > 0 AndAlso p > myDuration Then p = myDuration
        Return p
    End Function

    ' There is no video stream: every video-window call fails, which tells the caller the file is
    ' audio only.
    Public Function put_Owner(ByVal owner As IntPtr) As Integer Implements IVideoWindow.put_Owner
        Return E_NOINTERFACE
    End Function

    Public Function put_WindowStyle(ByVal style As WindowStyle) As Integer Implements IVideoWindow.put_WindowStyle
        Return E_NOINTERFACE
    End Function

    Public Function get_Visible(ByRef visible As OABool) As Integer Implements IVideoWindow.get_Visible
        visible = OABool.False
        Return E_NOINTERFACE
    End Function

    Public Function put_Visible(ByVal visible As OABool) As Integer Implements IVideoWindow.put_Visible
        Return E_NOINTERFACE
    End Function

    ' No sound is played, so the volume has nothing to act on.
    Public Function put_Volume(ByVal volume As Integer) As Integer Implements IBasicAudio.put_Volume
        Return S_OK
    End Function
End Class

Public NotInheritable Class FilterCategory
    ' A stand-in value: only the category's identity matters here.
    Public Shared ReadOnly AudioRendererCategory As New Guid("a57cbf73-6ae2-4f3c-88b0-b57a7809e78d")
End Class

Public Class DsDevice
    Public ReadOnly Name As String
    Public ReadOnly Mon As ComTypes.IMoniker

    Private Sub New(ByVal deviceName As String)
        Name = deviceName
    End Sub

    ''' <summary>
    ''' One audio output device; no devices of any other category.
    ''' </summary>
    Public Shared Function GetDevicesOfCat(ByVal category As Guid) As DsDevice()
        If category = FilterCategory.AudioRendererCategory Then Return {New DsDevice("Default audio device")}
        Return New DsDevice() {}
    End Function
End Class

Public NotInheritable Class DsError
    ' Throws the matching exception for a failed HRESULT; does nothing for success.
    Public Shared Sub ThrowExceptionForHR(ByVal hr As Integer)
        Marshal.ThrowExceptionForHR(hr)
    End Sub
End Class

' There is no running object table here: the entry only has to be made and disposed.
Public Class DsROTEntry
    Implements IDisposable

    Public Sub New(ByVal graph As IFilterGraph2)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
