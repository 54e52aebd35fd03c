Public Class SoundBankTests
    Implements IDisposable

    Private ReadOnly bank As New soundBank(New Form)
    Private ReadOnly output As New IO.StringWriter
    Private ReadOnly oldOut As IO.TextWriter = Console.Out
    Private ReadOnly a As String = DrumKit.Sample("closed")
    Private ReadOnly b As String = DrumKit.Sample("open")
    Private ReadOnly c As String = DrumKit.Sample("snare")

    Public Sub New()
        DrumKit.WriteSamples()
        Console.SetOut(output)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(oldOut)
    End Sub

    Private Function Lines() As String
        Dim text As String = output.ToString()
        output.GetStringBuilder().Clear()
        Return text
    End Function

    <Fact>
    Public Sub IndexesFollowAddAndRemove()
        ' Adding an empty name is refused with -1, and asking for index -1 gives an empty name.
        Assert.Equal({0, 1, 2, -1}, {bank.addSound(a), bank.addSound(b), bank.addSound(c), bank.addSound("")})
        Assert.Equal("", bank.getFilename(-1))

        ' Removing a sound by index or by name shifts the later sounds down one place.
        bank.removeSound(0)
        Assert.Equal({b, c}, {bank.getFilename(0), bank.getFilename(1)})
        bank.removeSound(b)
        Assert.Equal(1, bank.size)
        Assert.Equal(c, bank.getFilename(0))
    End Sub

    <Fact>
    Public Sub StartAndStopByIndexAndByName()
        bank.addSound(a)
        bank.addSound(b)
        bank.addSound(c)

        bank.startSound(0)
        bank.startSound(b)
        bank.startSound("missing.wav")
        Dim started As String = Lines()
        Assert.Contains("play " & a, started)
        Assert.Contains("play " & b, started)
        Assert.DoesNotContain("missing", started)

        bank.setPosition(0, 0.5)
        bank.setPosition(1, 0.5)
        bank.stopSound(0)
        bank.stopSound(b)
        Dim stopped As String = Lines()
        Assert.Contains("stop " & a, stopped)
        Assert.Contains("stop " & b, stopped)
        ' After a stop, the test expects both cursors back at 0, though each was set halfway.
        Assert.Equal({0, 0}, {bank.getPosition(0), bank.getPosition(1)})

        bank.startSound(0)
        bank.startSound(2, True)
        bank.stopAll()
        Dim all As String = Lines()
        Assert.Contains("stop " & a, all)
        Assert.Contains("stop " & c, all)
        bank.startSound(2, False)
        Assert.Contains("(loop: True", Lines())
    End Sub

    <Fact>
    Public Sub PositionVolumeAndPanReachTheBuffer()
        bank.addSound(a)
        ' A quarter of an 8000-byte sample (one second at 8000 bytes per second) is 2000.
        bank.setPosition(0, 0.25)
        Assert.Equal(2000, bank.getPosition(0))

        bank.setVol(0, 0.5)
        bank.setPan(0, 0.75)
        bank.startSound(0)
        ' The test expects a volume of 0.5 and a pan of 0.75 to reach the buffer as -1500 and
        ' 5000.
        Assert.Contains("volume: -1500, pan: 5000", Lines())
    End Sub

    <Fact>
    Public Sub SoundThatFailedToLoadIsSkippedByStartAndStop()
        Dim bad As String = IO.Path.Combine(DrumKit.Samples, "bad.wav")
        IO.File.WriteAllText(bad, "not a wave")
        bank.addSound(a)
        Dim closeMessage As New Timer With {.Interval = 100, .Enabled = True}
        ' Closes any modal window every 100 ms, so that one opened while the unreadable file loads
        ' cannot hold up the test.
        AddHandler closeMessage.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
        ' The failed load still takes index 1, and sound 0 must still play and stop around it.
        Assert.Equal(1, bank.addSound(bad))
        closeMessage.Dispose()

        bank.startSound(1)
        bank.startSound(0)
        bank.stopSound(1)
        bank.stopSound(0)
        Dim played As String = Lines()
        Assert.Contains("play " & a, played)
        Assert.Contains("stop " & a, played)
    End Sub
End Class
