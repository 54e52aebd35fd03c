Imports System.Collections.Concurrent
Imports System.IO
Imports NAudio.Wave

''' <summary>
''' frmWiiDrums shown as the program shows it, with the Wiimote stand-in reading its reports from
''' Swing and the DirectSound stand-in's lines caught.
''' </summary>
Public Class DrumKit
    Implements IDisposable

    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared ReadOnly Samples As String = Path.Combine(Path.GetTempPath(), "MellaVioTests")
    Public Shared ReadOnly Pads As String() = {"closed", "open", "snare", "crash", "kick", "other", "loop1", "loop2"}

    Public ReadOnly Form As New frmWiiDrums
    Private ReadOnly feed As New InputFeed
    Private ReadOnly output As New StringWriter
    Private ReadOnly oldIn As TextReader = Console.In
    Private ReadOnly oldOut As TextWriter = Console.Out

    Public Sub New()
        Console.SetIn(feed)
        Console.SetOut(output)
        Form.Show()
        feed.Waiting.WaitOne(5000)
    End Sub

    ''' <summary>Gives the remote one report and returns the lines the sound stand-in wrote for it.</summary>
    Public Function Swing(ByVal report As String) As String
        output.GetStringBuilder().Clear()
        feed.Lines.Add(report)
        Assert.True(feed.Waiting.WaitOne(5000))
        Return output.ToString()
    End Function

    Public Sub PickPreset(ByVal name As String)
        Form.cmbPreset.SelectedItem = name
    End Sub

    ''' <summary>One second of silence for each pad.</summary>
    Public Shared Sub WriteSamples()
        Directory.CreateDirectory(Samples)
        For Each pad As String In Pads
            Using writer As New WaveFileWriter(Sample(pad), New WaveFormat(8000, 8, 1))
                writer.Write(New Byte(7999) {}, 0, 8000)
            End Using
        Next
    End Sub

    Public Shared Function Sample(ByVal pad As String) As String
        Return Path.Combine(Samples, pad & ".wav")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        feed.Lines.Add(Nothing)
        Form.Close()
        Console.SetIn(oldIn)
        Console.SetOut(oldOut)
    End Sub

    ''' <summary>Standard input whose lines are given one at a time; Waiting is set each time a line is asked for.</summary>
    Private Class InputFeed
        Inherits TextReader

        Public ReadOnly Lines As New BlockingCollection(Of String)
        Public ReadOnly Waiting As New Threading.AutoResetEvent(False)

        Public Overrides Function ReadLine() As String
            Waiting.Set()
            Return Lines.Take()
        End Function
    End Class
End Class
