Imports System.Globalization

' Stand-in for the quad servo board on the far side of the FTDI chip. It keeps servos 0 to 3 (eight
' stored duty cycles each at positions 0 to 7, the present duty cycle and the acceleration, all
' starting at 0) and the DODT interlock output, and answers each command line with one reply line,
' numbers as 0.000 and "?" for anything it does not know. Its two input bits come from the
' environment setting QUAD_SERVO_INPUTS (bit 0 is J6, bit 1 is J5; default 0).
Friend Class QuadServoBoard
    Private Const FirmwareVersion As String = "Quad Servo stand-in 1.0"
    Private Const Unknown As String = "?"

    Private storedDutyCycles(3, 7) As Double
    Private dutyCycles(3) As Double
    Private accelerations(3) As Double
    Private interlock As Integer = 0

    Public Function Answer(ByVal command As String) As String
        Dim fields() As String = command.Split(" "c)
        Select Case fields(0) & " " & fields.Length
            Case "V? 1"
                Return FirmwareVersion
            Case "Ir 1"
                Dim inputs As Integer = 0
                Integer.TryParse(Environment.GetEnvironmentVariable("QUAD_SERVO_INPUTS"), inputs)
                Return CStr(inputs And 3)
            Case "Db 2"
                If fields(1) <> "0" AndAlso fields(1) <> "1" Then Return Unknown
                interlock = CInt(fields(1))
                Return CStr(interlock)
        End Select

        Dim servo As Integer = -1, position As Integer = -1, value As Double
        If fields.Length < 2 OrElse Not Integer.TryParse(fields(1), servo) OrElse servo < 0 OrElse servo > 3 Then Return Unknown
        If fields.Length > 2 AndAlso (fields(0) = "Sb" OrElse fields(0) = "Si") Then
            If Not Integer.TryParse(fields(2), position) OrElse position < 0 OrElse position > 7 Then Return Unknown
        End If
        Dim last As String = fields(fields.Length - 1)
        Dim lastIsNumber As Boolean = Double.TryParse(last, NumberStyles.Float, CultureInfo.InvariantCulture, value)

        Select Case fields(0) & " " & fields.Length
            Case "Ac 2", "Ac 3", "Sr 2", "Sr 3"
                Dim values() As Double = If(fields(0) = "Ac", accelerations, dutyCycles)
                If fields.Length = 3 Then
                    If Not lastIsNumber Then Return Unknown
                    values(servo) = value
                End If
                Return Number(values(servo))
            Case "Sb 3"
                dutyCycles(servo) = storedDutyCycles(servo, position)
                Return Number(dutyCycles(servo))
            Case "Si 2"
            Case "Si 3"
                storedDutyCycles(servo, position) = dutyCycles(servo)
            Case "Si 4"
                If Not lastIsNumber Then Return Unknown
                storedDutyCycles(servo, position) = value
            Case Else
                Return Unknown
        End Select
        Dim stored(7) As String
        For p As Integer = 0 To 7
            stored(p) = Number(storedDutyCycles(servo, p))
        Next
        Return String.Join(" ", stored)
    End Function

    Private Function Number(ByVal value As Double) As String
        Return value.ToString("0.000", CultureInfo.InvariantCulture)
    End Function
End Class
