' Stand-in for the WiimoteLib device library: there is no Wii Remote here, so whoever types at
' the program is the device. Once Connect is called, each line of standard input is one report,
' "X Y Z" with a decimal point, then the buttons held among A B 1 2, e.g. "0.0 0.0 6.0 B".
Imports System.Globalization

Public Class Wiimote

    Public Enum InputReport
        ButtonsAccel
    End Enum

    Public Event OnWiimoteChanged(ByVal sender As Object, ByVal args As WiimoteChangedEventArgs)

    Public Sub Connect()
        Dim input As IO.TextReader = Console.In
        Dim reader As New Threading.Thread(Sub() ReadReports(input))
        reader.IsBackground = True
        reader.Start()
    End Sub

    Public Sub SetReportType(ByVal type As InputReport, ByVal continuous As Boolean)
    End Sub

    Public Sub SetLEDs(ByVal led1 As Boolean, ByVal led2 As Boolean, ByVal led3 As Boolean, ByVal led4 As Boolean)
    End Sub

    Private Sub ReadReports(ByVal input As IO.TextReader)
        Dim line As String = input.ReadLine()
        Do While line IsNot Nothing
            Dim parts As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim state As New WiimoteState
            ' A line without three readings is no report.
            If parts.Length >= 3 AndAlso Single.TryParse(parts(0), NumberStyles.Float, CultureInfo.InvariantCulture, state.AccelState.X) _
                AndAlso Single.TryParse(parts(1), NumberStyles.Float, CultureInfo.InvariantCulture, state.AccelState.Y) _
                AndAlso Single.TryParse(parts(2), NumberStyles.Float, CultureInfo.InvariantCulture, state.AccelState.Z) Then
                For i As Integer = 3 To parts.Length - 1
                    Select Case parts(i).ToUpperInvariant()
                        Case "A" : state.ButtonState.A = True
                        Case "B" : state.ButtonState.B = True
                        Case "1" : state.ButtonState.One = True
                        Case "2" : state.ButtonState.Two = True
                    End Select
                Next
                RaiseEvent OnWiimoteChanged(Me, New WiimoteChangedEventArgs With {.WiimoteState = state})
            End If
            line = input.ReadLine()
        Loop
    End Sub
End Class

Public Class WiimoteChangedEventArgs
    Inherits EventArgs

    Public WiimoteState As WiimoteState
End Class

Public Class WiimoteState
    Public ButtonState As ButtonState
    Public AccelState As AccelState
End Class

Public Structure ButtonState
    Public A, B, One, Two As Boolean
End Structure

Public Structure AccelState
    Public X, Y, Z As Single
End Structure
