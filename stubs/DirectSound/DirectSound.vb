' Stand-in for Managed DirectSound: there is no sound card here. A buffer reads its WAV file and
' keeps the play cursor that a real one would; in place of sound it writes a line to standard
' output when it starts playing and when a playing buffer is stopped.
Imports NAudio.Wave

Public Enum CooperativeLevel
    Priority
End Enum

Public Enum BufferPlayFlags
    [Default]
    Looping
End Enum

Public Structure DeviceInformation
    Public Description As String
    Public DriverGuid As Guid
End Structure

''' <summary>The output devices of this machine: one, its default output.</summary>
Public Class DevicesCollection
    Inherits List(Of DeviceInformation)

    Public Sub New()
        Add(New DeviceInformation With {.Description = "Default output", .DriverGuid = Guid.Empty})
    End Sub
End Class

Public Class Device
    Friend Description As String

    Public Sub New()
        Me.New(Guid.Empty)
    End Sub

    Public Sub New(ByVal driverGuid As Guid)
        Description = New DevicesCollection().Find(Function(d) d.DriverGuid = driverGuid).Description
    End Sub

    Public Sub SetCooperativeLevel(ByVal owner As Control, ByVal level As CooperativeLevel)
    End Sub
End Class

Public Class BufferDescription
    Public ControlPan, ControlVolume, ControlFrequency, ControlEffects As Boolean
    Public BufferBytes As Integer
End Class

Public Structure BufferStatus
    Public Playing As Boolean
End Structure

Public Class SecondaryBuffer
    Private ReadOnly fileName As String
    Private ReadOnly deviceName As String
    Private ReadOnly length As Integer
    Private ReadOnly bytesPerSecond As Integer
    Private ReadOnly clock As New Diagnostics.Stopwatch
    Private position As Integer
    Private running As Boolean
    Private looping As Boolean

    Public Pan As Integer
    Public Volume As Integer

    Public Sub New(ByVal fileName As String, ByVal description As BufferDescription, ByVal device As Device)
        Using reader As New WaveFileReader(fileName)
            length = CInt(reader.Length)
            bytesPerSecond = reader.WaveFormat.AverageBytesPerSecond
        End Using
        description.BufferBytes = length
        Me.fileName = fileName
        deviceName = device.Description
    End Sub

    ''' <summary>The cursor advances from where it stood at the file's byte rate while playing.</summary>
    Public ReadOnly Property PlayPosition() As Integer
        Get
            If Not running Then Return position
            Dim pos As Long = position + CLng(clock.Elapsed.TotalSeconds * bytesPerSecond)
            If pos < length Then Return CInt(pos)
            If looping Then Return CInt(pos Mod length)
            ' Played to the end without looping: stopped, and back at the top.
            running = False
            position = 0
            Return 0
        End Get
    End Property

    Public ReadOnly Property Status() As BufferStatus
        Get
            ' Reading the cursor stops a buffer that has played to its end.
            Dim cursor As Integer = PlayPosition
            Return New BufferStatus With {.Playing = running}
        End Get
    End Property

    Public Sub Play(ByVal priority As Integer, ByVal flags As BufferPlayFlags)
        If Status.Playing Then Return
        looping = (flags = BufferPlayFlags.Looping)
        running = True
        clock.Restart()
        Console.WriteLine("DirectSound: play " & fileName & " on " & deviceName & " (loop: " & looping & ", volume: " & Volume & ", pan: " & Pan & ")")
    End Sub

    Public Sub [Stop]()
        If Not Status.Playing Then Return
        position = PlayPosition
        running = False
        Console.WriteLine("DirectSound: stop " & fileName & " on " & deviceName)
    End Sub

    Public Sub SetCurrentPosition(ByVal newPosition As Integer)
        position = newPosition
        clock.Restart()
    End Sub
End Class
