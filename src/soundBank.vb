Imports Microsoft.DirectX.DirectSound


Public Class soundBank

    'this class is for organizing one or more sounds into a single list
    'each sound can then be accessed by it's index in the list

    Private Class sound

        Private mySound As SecondaryBuffer
        Private myDescriptor As BufferDescription
        Public isLoaded As Boolean = False
        Public isLoop As Boolean
        Public Stutter As Boolean
        Private actualVolume As Double
        Public filename As String

        Public Sub New(ByVal f As String, ByVal d As Device, Optional ByVal numBytes As Integer = 3000)

            filename = f

            'create a buffer description that should enable all needed sound buffer capabilities for this project
            myDescriptor = New BufferDescription()
            myDescriptor.ControlPan = True
            myDescriptor.ControlVolume = True
            myDescriptor.ControlFrequency = True
            myDescriptor.ControlEffects = False
            isLoop = False

            Stutter = False

            Try
                mySound = New SecondaryBuffer(filename, myDescriptor, d)
                isLoaded = True

            Catch ex As Exception
                ' Errors are shown in a dialog instead of thrown, so the constructor always
                ' returns.
                isLoaded = False
                MsgBox(ex.ToString, vbCritical, "Error While Buffering Sound")
            End Try

        End Sub

        Public ReadOnly Property size() As Integer
            Get
                Return myDescriptor.BufferBytes
            End Get
        End Property


        Public ReadOnly Property playing() As Boolean
            Get
                Return isLoaded AndAlso mySound.Status.Playing
            End Get
        End Property

        Public Sub play()
            If Not isLoop Then
                mySound.Play(0, BufferPlayFlags.Default)
            Else
                mySound.Play(0, BufferPlayFlags.Looping)
            End If
        End Sub

        Public Sub reset()
            If isLoaded Then mySound.SetCurrentPosition(0)
        End Sub

        Public Sub stopPlayback()
            ' Errors from Stop are ignored so stopAll can go on to the remaining sounds.
            Try
                mySound.Stop()
            Catch ex As Exception

            End Try

        End Sub

        'pans between left and right speakers
        Public Sub setPan(ByVal percent As Double)
            'percent should be a value between 0 and 1
            'min value (fully left) is -10000
            'max value (fully right) is 10000
            mySound.Pan = ((10000.0 * percent) * 2) - 10000
        End Sub

        'percent should be a value between 0 and 1 (based on the original volume configured when this compressed sound file was saved)
        Public Sub setVol(ByVal percent As Double)
            'min value for volume is -10000 (aka silent)
            'max value for volume is 0 (aka the original volume)
            mySound.Volume = -1 * (3000.0 * (1 - percent))
        End Sub

        ''' <summary>
        ''' Returns the raw DirectSound attenuation in hundredths of a decibel, not the percent
        ''' given to setVol; setVol(0.5) reads back as -1500.
        ''' </summary>
        Public Function getVol() As Double
            Return mySound.Volume
        End Function

        'move to a different position in the track
        'percent should be a value between 0 and 1 indicating how far to jump (0=start of track, 1=last byte of track)
        Public Sub setPosition(ByVal percent As Double)
            mySound.SetCurrentPosition(percent * myDescriptor.BufferBytes)
        End Sub

        'this provides the number of bytes into the track that the buffer is currently playing
        Public Function getPosition() As Integer
            Return mySound.PlayPosition
        End Function

    End Class

    Private myOutputDevice As Device
    Private sounds As List(Of sound)
    Private isPlaying As Boolean


    Public Sub New(ByRef parentForm As Form)
        myOutputDevice = New Device()
        myOutputDevice.SetCooperativeLevel(parentForm, CooperativeLevel.Priority)
        sounds = New List(Of sound)
    End Sub

    Public ReadOnly Property size() As Integer
        Get
            Return sounds.Count
        End Get
    End Property

    'returns the index number of the newly added sound, or returns -1 if no sound was added
    Public Function addSound(ByVal filename As String) As Integer
        Dim nxt As sound
        ' A Nothing filename throws here rather than returning -1.
        If filename.Length > 0 Then
            nxt = New sound(filename, myOutputDevice)
            sounds.Add(nxt)
            ' A sound whose file failed to load is still added and still gets an index, with
            ' isLoaded False, so later indexes keep matching the order of addSound calls.
            Return sounds.Count - 1
        Else
            Return -1
        End If
    End Function

    'removes a sound from the bank
    Public Sub removeSound(ByVal filename As String)
        For Each s As sound In sounds
            If s.filename = filename Then
                ' Exit right after Remove, because going on with the For Each after changing the
                ' list would throw.
                sounds.Remove(s)
                Exit Sub
            End If
        Next
    End Sub
    Public Sub removeSound(ByVal index As Integer)
        If index < sounds.Count And index >= 0 Then
            ' Later sounds shift down one place, so indexes held by callers past this point now
            ' name a different sound.
            sounds.RemoveAt(index)
        End If
    End Sub

    Public Sub startSound(ByVal filename As String, Optional ByVal asLoop As Boolean = False)
        For Each s As sound In sounds
            If s.filename = filename And s.isLoaded Then
                If asLoop Then
                    ' asLoop False never clears an earlier loop setting, so a sound started once
                    ' as a loop keeps looping on later starts.
                    s.isLoop = True
                End If
                s.play()
                Exit For
            End If
        Next
        ' Set even when no loaded sound matched the filename.
        isPlaying = True
    End Sub
    Public Sub startSound(ByVal index As Integer, Optional ByVal asLoop As Boolean = False)
        If index >= 0 And index < sounds.Count AndAlso sounds(index).isLoaded Then
            If asLoop Then
                sounds(index).isLoop = True
            End If
            sounds(index).play()
            isPlaying = True
        End If
    End Sub

    Public Sub stopSound(ByVal filename As String)
        For Each s As sound In sounds
            If s.filename = filename Then
                s.stopPlayback()
                ' Stop alone keeps the play position, and play starts from the current position,
                ' so rewinding here makes the next start begin at the top.
                s.reset()
                Exit For
            End If
        Next

        ' isPlaying is cleared only when no sound in the bank still reports playing.
        Dim hasPlaying As Boolean = False
        For Each s As sound In sounds
            If s.playing Then
                hasPlaying = True
                Exit For
            End If
        Next
        If Not hasPlaying Then
            isPlaying = False
        End If
    End Sub
    Public Sub stopSound(ByVal index As Integer)
        If index >= 0 And index < sounds.Count Then
            sounds(index).stopPlayback()
            sounds(index).reset()

            Dim hasPlaying As Boolean = False
            For Each s As sound In sounds
                If s.playing Then
                    hasPlaying = True
                    Exit For
                End If
            Next
            If Not hasPlaying Then
                isPlaying = False
            End If
        End If
    End Sub
    'stops all sounds playing in this soundbank
    Public Sub stopAll()
        For Each s As sound In sounds
            s.stopPlayback()
            s.reset()
        Next
        isPlaying = False 'assume nothing is playing in this entire list because all were just stopped
    End Sub

    Public Sub setPan(ByVal soundNum As Integer, ByVal percent As Double)
        ' No range check here; an index outside the list throws from the List indexer.
        sounds(soundNum).setPan(percent)
    End Sub
    Public Sub setVol(ByVal soundNum As Integer, ByVal percent As Double)
        sounds(soundNum).setVol(percent)
    End Sub
    Public Sub setPosition(ByVal soundNum As Integer, ByVal percent As Double)
        sounds(soundNum).setPosition(percent)
    End Sub
    Public Function getPosition(ByVal soundnum As Integer) As Integer
        Return sounds(soundnum).getPosition
    End Function
    Public Function getFilename(ByVal soundnum As Integer) As String
        ' Only negative indexes give an empty string; an index past the end still throws.
        If soundnum > -1 Then
            Return sounds(soundnum).filename
        Else
            Return ""
        End If
    End Function


    Public Function getDeviceList() As List(Of String)
        Dim allAudio As New DevicesCollection
        Dim devices As New List(Of String)

        For Each device As DeviceInformation In allAudio
            devices.Add(device.Description)
        Next

        Return devices
    End Function

    Public Sub setOutputDevice(ByVal deviceDescription As String, ByRef parentForm As Form)
        Dim allAudio As New DevicesCollection

        For Each device As DeviceInformation In allAudio
            ' The first device with a matching description is used; with no match the current
            ' device is kept.
            If device.Description = deviceDescription Then
                ' Buffers already loaded stay on the device they were created with. Only sounds
                ' added after this call play on the new device.
                myOutputDevice = New Device(device.DriverGuid)
                myOutputDevice.SetCooperativeLevel(parentForm, CooperativeLevel.Priority)
                Exit Sub
            End If
        Next
    End Sub

End Class
