' Turns a Wiimote into a drum kit: the form connects to the controller, receives its
' button-and-accelerometer reports, and plays sounds held in a soundBank when an axis crosses a
' threshold or a button is pressed. Each drum or loop slot is an integer handle returned by
' bank.addSound, filled from a per-slot file dialog or from a preset. Presets are caret-separated
' text files with the .dorvelin extension in the application folder, so SavePreset and LoadPreset
' must agree on field order. Form1_Load has to run first because it creates the bank that the
' sound handlers rely on.
Imports WiimoteLib

Public Class frmWiiDrums

#Region "Vars"

    Private WithEvents wm As Wiimote
    Private Const ARRAYSIZE As Integer = 1

    Private x As Double
    Private y As Double
    Private z As Double

    'Delegate declaration 
    Public Delegate Sub SetTextCallback(ByRef lbl As Label, ByVal newText As String)

    ''' <summary>
    ''' Trigger thresholds compared against raw accelerometer readings; each is its trackbar value
    ''' divided by 10.
    ''' </summary>
    Private xMinThresh As Double
    Private yMinThresh As Double
    Private zMaxThresh As Double

    Private bank As soundBank

    ''' <summary>
    ''' Handles returned by bank.addSound for each drum; Form1_Load sets them to -1 until a sound is
    ''' chosen or a preset is loaded.
    ''' </summary>
    Private closedHatFile As Integer
    Private openHatFile As Integer
    Private kickFile As Integer
    Private otherFile As Integer
    Private crashFile As Integer
    Private snareFile As Integer

    Private loop1File As Integer
    Private loop2File As Integer

#End Region

    Private Sub frmWiiDrums_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The bank must exist before SelectedIndex is set below, because that raises
        ' cmbOutput_SelectedIndexChanged, which calls bank.setOutputDevice.
        bank = New soundBank(Me)

        Dim dList As New List(Of String)
        dList = bank.getDeviceList

        cmbOutput.Items.Clear()

        For Each d As String In dList
            cmbOutput.Items.Add(d)
        Next

        ' If getDeviceList returns no devices, index 0 does not exist and this assignment throws
        ' ArgumentOutOfRangeException.
        cmbOutput.SelectedIndex = 0

        ' Creates a new wii device
        wm = New Wiimote
        wm.Connect()

        ' Requests reports that carry both buttons and accelerometer data, with the continuous
        ' flag set, so wm_OnWiimoteChanged keeps firing even while readings stay the same.
        wm.SetReportType(Wiimote.InputReport.ButtonsAccel, True)
        wm.SetLEDs(False, False, False, False)

        LoadPresets()

        x = 0
        y = 0
        z = 0

        ' Converts trackbar steps to threshold units, e.g. a tbMinX value of 5 gives 0.5.
        xMinThresh = tbMinX.Value / 10
        zMaxThresh = tbMaxZ.Value / 10
        yMinThresh = tbMinY.Value / 10
        lblMinXThresh.Text = xMinThresh.ToString
        lblMinYThresh.Text = yMinThresh.ToString
        lblMaxZThresh.Text = zMaxThresh.ToString

        closedHatFile = -1
        openHatFile = -1
        kickFile = -1
        otherFile = -1
        crashFile = -1
        snareFile = -1

        loop1File = -1
        loop2File = -1
    End Sub

    Private Sub LoadPresets()
        Dim Filenames As String() = System.IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
        Dim shortname As String

        cmbPreset.Items.Clear()

        For Each Filename As String In Filenames
            ' Keeps any path containing ".dorvelin" after its first character, not only names
            ' ending with it.
            If Filename.IndexOf(".dorvelin") > 0 Then
                ' Keeps the file name without folder and extension, so "...\Rock.dorvelin" is
                ' listed as "Rock".
                shortname = System.IO.Path.GetFileNameWithoutExtension(Filename)

                cmbPreset.Items.Add(shortname)
            End If
        Next
    End Sub

    Private Sub SavePreset()
        Dim saveStr As String

        saveStr = ""

        ' Builds the preset as three thresholds then eight sound paths, each followed by "^", e.g.
        ' "0.5^0.3^1.2^kick.wav^...^", so the string ends with a caret.
        saveStr = saveStr & xMinThresh & "^" & yMinThresh & "^" & zMaxThresh & "^"
        saveStr = saveStr + bank.getFilename(closedHatFile) & "^"
        saveStr = saveStr + bank.getFilename(openHatFile) & "^"
        saveStr = saveStr + bank.getFilename(snareFile) & "^"
        saveStr = saveStr + bank.getFilename(crashFile) & "^"
        saveStr = saveStr + bank.getFilename(kickFile) & "^"
        saveStr = saveStr + bank.getFilename(otherFile) & "^"
        saveStr = saveStr + bank.getFilename(loop1File) & "^"
        saveStr = saveStr + bank.getFilename(loop2File) & "^"

        ' The string is built even without a name, but only written when the preset box holds
        ' text, which becomes the file name.
        If cmbPreset.Text.Length > 0 Then

            SaveTextToFile(saveStr, AppDomain.CurrentDomain.BaseDirectory & cmbPreset.Text & ".dorvelin")
        Else
            MsgBox("You need to enter a preset name in the drop down.")
        End If
    End Sub

    Private Sub LoadPreset()
        Dim presetStr As String
        Dim bits() As String

        If cmbPreset.Text.Length = 0 Then Exit Sub

        presetStr = GetFileContents(AppDomain.CurrentDomain.BaseDirectory & cmbPreset.Text & ".dorvelin")

        If presetStr.Length > 0 Then
            bits = presetStr.Split("^"c)

            ' Eleven fields each followed by "^" split into 12 pieces, the last one empty; a file
            ' with any other count is ignored without a message.
            If bits.Length = 12 Then
                xMinThresh = CDbl(bits(0))
                ' Scales back to trackbar steps, e.g. 0.5 becomes 5; setting Value raises
                ' tbMinX_ValueChanged, which recomputes the same threshold.
                tbMinX.Value = CInt(xMinThresh * 10)
                lblMinXThresh.Text = xMinThresh.ToString

                yMinThresh = CDbl(bits(1))
                ' The Y and Z trackbars are handled through Scroll, which fires only on user
                ' movement, so their thresholds and labels are set here directly.
                tbMinY.Value = CInt(yMinThresh * 10)
                lblMinYThresh.Text = yMinThresh.ToString

                zMaxThresh = CDbl(bits(2))
                tbMaxZ.Value = CInt(zMaxThresh * 10)
                lblMaxZThresh.Text = zMaxThresh.ToString

                ' Each stored path is passed to addSound again, and the new handles replace
                ' whatever the slots held before.
                closedHatFile = bank.addSound(bits(3))
                openHatFile = bank.addSound(bits(4))
                snareFile = bank.addSound(bits(5))
                crashFile = bank.addSound(bits(6))
                kickFile = bank.addSound(bits(7))
                otherFile = bank.addSound(bits(8))

                loop1File = bank.addSound(bits(9))
                loop2File = bank.addSound(bits(10))
            End If
        End If
    End Sub

    Public Function GetFileContents(ByVal FullPath As String) As String
        Try
            Dim strContents As String
            Dim objReader As System.IO.StreamReader

            ' Reads the whole preset in one string for LoadPreset to split.
            objReader = New System.IO.StreamReader(FullPath)

            strContents = objReader.ReadToEnd()

            objReader.Close()

            Return strContents
        Catch Ex As Exception
            MsgBox("Error reading file " & FullPath)
            ' On any failure the user sees a message and an empty string comes back, which
            ' LoadPreset's length check treats as nothing to load.
            Return ""
        End Try
    End Function

    Public Sub SaveTextToFile(ByVal strData As String, ByVal FullPath As String)
        Try
            Dim objWriter As System.IO.StreamWriter
            ' StreamWriter with a path replaces any existing file, so saving under an existing
            ' preset name overwrites it.
            objWriter = New System.IO.StreamWriter(FullPath)
            objWriter.Write(strData)
            objWriter.Close()
        Catch Ex As Exception
            MsgBox("Error writing to " & FullPath)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every report; the checks keep no memory of earlier reports, so a sound is started
    ''' again on each report while its condition still holds.
    ''' </summary>
    Private Sub wm_OnWiimoteChanged(ByVal sender As Object, ByVal args As WiimoteLib.WiimoteChangedEventArgs) Handles wm.OnWiimoteChanged
        Dim ws As WiimoteState = args.WiimoteState

        If ws.ButtonState.One Then
            bank.startSound(loop1File, False)
        End If

        If ws.ButtonState.Two Then
            bank.startSound(loop2File, False)
        End If

        ' Readings are copied into the fields before the threshold tests below use them.
        x = ws.AccelState.X
        y = ws.AccelState.Y
        z = ws.AccelState.Z

        ' A low X reading is the hi-hat stroke; holding A picks the open hat instead of the closed
        ' one.
        If x < xMinThresh Then
            If ws.ButtonState.A Then
                'open hat
                bank.startSound(openHatFile, False)
            Else
                'closed hat
                bank.stopSound(openHatFile)
                ' The open hat is stopped before the closed hat plays, so a closed stroke cuts off
                ' a ringing open hat.
                bank.startSound(closedHatFile, False)
            End If
        End If

        ' A low Y reading plays the kick, or the other sound when A is held.
        If y < yMinThresh Then
            If ws.ButtonState.A Then
                bank.startSound(otherFile, False)
            Else
                bank.startSound(kickFile, False)
            End If
        End If

        ' Z is tested against a maximum, not a minimum: a high reading plays the snare, or the
        ' crash when B is held.
        If z > zMaxThresh Then
            If ws.ButtonState.B Then
                bank.startSound(crashFile, False)
            Else
                bank.startSound(snareFile, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' X uses ValueChanged, so it also reacts to values set in code, such as from LoadPreset.
    ''' </summary>
    Private Sub tbMinX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMinX.ValueChanged
        xMinThresh = tbMinX.Value / 10
        lblMinXThresh.Text = CStr(xMinThresh)
    End Sub


    ''' <summary>
    ''' Scroll fires only when the user moves the slider, unlike the ValueChanged handler used for
    ''' X.
    ''' </summary>
    Private Sub tbMinY_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMinY.Scroll
        yMinThresh = tbMinY.Value / 10
        lblMinYThresh.Text = CStr(yMinThresh)
    End Sub

    Private Sub tbMaxZ_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMaxZ.Scroll
        zMaxThresh = tbMaxZ.Value / 10
        lblMaxZThresh.Text = CStr(zMaxThresh)
    End Sub

    Private Sub btnClosedHat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosedHat.Click
        Dim ofd As New OpenFileDialog
        ' Limits the dialog to .wav files; the chosen path is shown on the button as the slot's
        ' label.
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            closedHatFile = bank.addSound(ofd.FileName)
            btnClosedHat.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnOpenHat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenHat.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            openHatFile = bank.addSound(ofd.FileName)
            btnOpenHat.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnKick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKick.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            kickFile = bank.addSound(ofd.FileName)
            btnKick.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnSnare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnare.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            snareFile = bank.addSound(ofd.FileName)
            btnSnare.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnCrash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrash.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            crashFile = bank.addSound(ofd.FileName)
            btnCrash.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOther.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            otherFile = bank.addSound(ofd.FileName)
            btnOther.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnLoop1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoop1.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            loop1File = bank.addSound(ofd.FileName)
            btnLoop1.Text = ofd.FileName
        End If
    End Sub

    Private Sub btnLoop2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoop2.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = ".wav files|*.wav;"

        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            loop2File = bank.addSound(ofd.FileName)
            btnLoop2.Text = ofd.FileName
        End If
    End Sub

    Private Sub cmbOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOutput.SelectedIndexChanged
        ' Passes the chosen device name and the form to the bank whenever the selection changes,
        ' including the initial selection set in Form1_Load.
        bank.setOutputDevice(cmbOutput.Text, Me)
    End Sub

    Private Sub btnSavePreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePreset.Click
        SavePreset()
        ' Lists the preset files again so a newly saved preset appears in the drop down.
        LoadPresets()
    End Sub

    Private Sub cmbPreset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPreset.SelectedIndexChanged
        ' Choosing a preset loads it at once, using the drop down's text as the file name.
        LoadPreset()
    End Sub
End Class
