Imports System.Reflection

Public Class FormTests
    Implements IDisposable

    ''' <summary>The preset "Kit" assigns a sample to each pad.</summary>
    Public Sub New()
        ' Before each test, fresh silent samples are written, and so is a Kit preset file: three
        ' numbers, then each pad's sample path in Pads order, each field ending in a caret.
        DrumKit.WriteSamples()
        IO.File.WriteAllText(IO.Path.Combine(DrumKit.Folder, "Kit.dorvelin"),
                             "-0.5^-0.5^0.5^" & String.Join("^", DrumKit.Pads.Select(AddressOf DrumKit.Sample)) & "^")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes every preset, including one a test saved, so that the next test again sees only
        ' Kit, as the start-up test expects.
        For Each preset As String In IO.Directory.GetFiles(DrumKit.Folder, "*.dorvelin")
            IO.File.Delete(preset)
        Next
    End Sub

    <Fact>
    Public Sub StartListsTheOutputDeviceAndThePresets()
        Using kit As New DrumKit
            Assert.Equal(New Object() {"Default output"}, kit.Form.cmbOutput.Items.Cast(Of Object).ToArray())
            Assert.Equal(0, kit.Form.cmbOutput.SelectedIndex)
            Assert.Equal(New Object() {"Kit"}, kit.Form.cmbPreset.Items.Cast(Of Object).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SwingsPlayThePadsByTheirRules()
        Using kit As New DrumKit
            kit.PickPreset("Kit")
            ' With A held, a swing to negative X plays the open sample; the same swing without A
            ' plays the closed one.
            Assert.Contains("play " & DrumKit.Sample("open"), kit.Swing("-1.0 0.0 0.0 A"))
            Dim closedHit As String = kit.Swing("-1.0 0.0 0.0")
            ' IndexOf gives -1 when the stop line is missing, which fails the lower bound of 0, so
            ' the open sample must be stopped before the closed one plays.
            Assert.InRange(closedHit.IndexOf("stop " & DrumKit.Sample("open")), 0, closedHit.IndexOf("play " & DrumKit.Sample("closed")))
            Assert.Contains("play " & DrumKit.Sample("kick"), kit.Swing("0.0 -1.0 0.0"))
            Assert.Contains("play " & DrumKit.Sample("other"), kit.Swing("0.0 -1.0 0.0 A"))
            Assert.Contains("play " & DrumKit.Sample("snare"), kit.Swing("0.0 0.0 1.0"))
            Assert.Contains("play " & DrumKit.Sample("crash"), kit.Swing("0.0 0.0 1.0 B"))
            Assert.Contains("play " & DrumKit.Sample("loop1"), kit.Swing("0.0 0.0 0.0 1"))
            Assert.Contains("play " & DrumKit.Sample("loop2"), kit.Swing("0.0 0.0 0.0 2"))
            ' No reading gets past the preset's 0.5 magnitudes (-0.4 is above -0.5), so nothing
            ' plays and Swing returns no lines.
            Assert.Equal("", kit.Swing("-0.4 -0.4 0.4"))
        End Using
    End Sub

    <Fact>
    Public Sub ThresholdsFollowTheTrackbars()
        Using kit As New DrumKit
            Assert.Equal({(-5.0).ToString, (-5.0).ToString, (5.0).ToString},
                         {kit.Form.lblMinXThresh.Text, kit.Form.lblMinYThresh.Text, kit.Form.lblMaxZThresh.Text})
            kit.PickPreset("Kit")
            ' A trackbar value of -25 shows as -2.5, a tenth of it; a -2.0 swing stays above that
            ' threshold and plays nothing, while -3.0 goes past it.
            kit.Form.tbMinX.Value = -25
            Assert.Equal((-2.5).ToString, kit.Form.lblMinXThresh.Text)
            Assert.Equal("", kit.Swing("-2.0 0.0 0.0"))
            Assert.Contains("play " & DrumKit.Sample("closed"), kit.Swing("-3.0 0.0 0.0"))
        End Using
    End Sub

    <Fact>
    Public Sub SavedPresetIsListedByNameAndRestoresTheKit()
        Using kit As New DrumKit
            kit.PickPreset("Kit")
            kit.Form.tbMinX.Value = -10
            ' tbMinX changes through Value alone and the other two through Scroll, and all three
            ' must come back from the saved preset.
            Scroll(kit.Form.tbMinY, -20)
            Scroll(kit.Form.tbMaxZ, 30)
            kit.Form.cmbPreset.Text = "Rock"
            kit.Form.btnSavePreset.PerformClick()
            Assert.Contains("Rock", kit.Form.cmbPreset.Items.Cast(Of String))
        End Using
        ' A second kit builds a new form, so Rock can only come from what the first one saved.
        Using kit As New DrumKit
            kit.PickPreset("Rock")
            Assert.Equal({-10, -20, 30}, {kit.Form.tbMinX.Value, kit.Form.tbMinY.Value, kit.Form.tbMaxZ.Value})
            Assert.Equal({(-1.0).ToString, (-2.0).ToString, (3.0).ToString},
                         {kit.Form.lblMinXThresh.Text, kit.Form.lblMinYThresh.Text, kit.Form.lblMaxZThresh.Text})
            ' Each reading passes its restored threshold (-1.5 is below -1, -2.5 below -2, 3.5
            ' above 3), so one report plays three pads and both loops.
            Dim hit As String = kit.Swing("-1.5 -2.5 3.5 1 2")
            For Each pad As String In {"closed", "kick", "snare", "loop1", "loop2"}
                Assert.Contains("play " & DrumKit.Sample(pad), hit)
            Next
        End Using
    End Sub

    ''' <summary>Moves a trackbar as a user does, raising Scroll, which setting Value alone does not.</summary>
    Private Shared Sub Scroll(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        ' OnScroll is protected, so it is reached through reflection.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
    End Sub
End Class
