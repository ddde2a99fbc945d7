' Builds short text commands for a four-servo controller and passes each one to SendQS. Each
' command is a two-letter code followed by space-separated arguments such as the servo index and a
' value. SetServoDutyCycle and SetServoPosition can also start a 1.5-second one-shot timer for the
' servo they moved. This happens only while the main form's chkDisableServoAfterMove box is
' checked. When that timer fires, it sends a position of 7 to the same servo. Every method catches
' its own exceptions and shows them in a message box, so callers never receive an exception.
Partial Public Class clsQuadServo
    Inherits FTDIUSBDevice
    Private clsFrmMain As frmMain
    Private intBytesInRxQueue As Integer = 0
    Private intBytesReceived As Integer = 0
    Private m_PortBits As Integer = 0
    Private response As String = String.Empty

    ''' <summary>
    ''' Four one-shot timers, one for each servo 0 to 3. Each is started only by DisableServo, and
    ''' on its tick it sends a position of 7 to its own servo.
    ''' </summary>
    Private WithEvents tmrDisableServo0 As New Timer
    Private WithEvents tmrDisableServo1 As New Timer
    Private WithEvents tmrDisableServo2 As New Timer
    Private WithEvents tmrDisableServo3 As New Timer

    ''' <summary>
    ''' Two-letter codes that begin every command string; any arguments follow, each after a single
    ''' space.
    ''' </summary>
    Private Structure Cmd
        Private Header As Integer
        Public Const Acceleration = "Ac"
        Public Const DodtInterlock = "Db"
        Public Const FirmwareVersion = "V?"
        Public Const PortState = "Ir"
        Public Const ServoDutyCycle = "Sr"
        Public Const ServoPosition = "Sb"
        Public Const ServoPositionDutyCycle = "Si"
    End Structure

    Public CommandBuffer() As Byte

    Private Sub tmrDisableServo0_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisableServo0.Tick
        Try
            ' The timer is cleared before the send, so each move leads to one switch-off command
            ' rather than a repeating one, even when the send fails.
            tmrDisableServo0.Enabled = False
            ' Builds "Sb 0 7" for servo 0; the other three tick handlers differ only in the servo
            ' index.
            Dim strCmd As String = Cmd.ServoPosition & " " & 0 & " " & 7
            SendQS(strCmd, True)
        Catch ex As Exception

            ' Exceptions are shown with their message and stack trace and then swallowed, the same
            ' pattern used by every method in this class.
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Private Sub tmrDisableServo1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisableServo1.Tick
        Try
            tmrDisableServo1.Enabled = False
            Dim strCmd As String = Cmd.ServoPosition & " " & 1 & " " & 7
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Private Sub tmrDisableServo2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisableServo2.Tick
        Try
            tmrDisableServo2.Enabled = False
            Dim strCmd As String = Cmd.ServoPosition & " " & 2 & " " & 7
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Private Sub tmrDisableServo3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisableServo3.Tick
        Try
            tmrDisableServo3.Enabled = False
            Dim strCmd As String = Cmd.ServoPosition & " " & 3 & " " & 7
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Setting Enabled to False before True restarts the countdown. Repeated moves therefore push
    ''' the switch-off back to 1.5 seconds after the latest move. A servo number outside 0 to 3
    ''' matches no case and starts no timer.
    ''' </summary>
    Private Sub DisableServo(ByVal servo As Integer)
        Try
            Select Case servo
                Case 0
                    tmrDisableServo0.Enabled = False
                    tmrDisableServo0.Enabled = True
                Case 1
                    tmrDisableServo1.Enabled = False
                    tmrDisableServo1.Enabled = True
                Case 2
                    tmrDisableServo2.Enabled = False
                    tmrDisableServo2.Enabled = True
                Case 3
                    tmrDisableServo3.Enabled = False
                    tmrDisableServo3.Enabled = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Private Function FormatLength(ByVal data As Double)
        Try
            ' Always writes three decimals with a decimal point, whatever the culture, so 1.5
            ' becomes "1.500" and 2 becomes "2.000". On failure the value is sent as "0".
            Return data.ToString("0.000", Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Sends "V?" only; this method neither reads nor returns any reply.
    ''' </summary>
    Public Sub GetFirmwareVersion()
        Try
            Dim strCmd As String = Cmd.FirmwareVersion
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the "Ir" query and returns m_PortBits as it stands when the send returns; no code in
    ''' this class changes that field from its initial 0.
    ''' </summary>
    Public Function GetPortState()
        Try
            Dim strCmd As String = Cmd.PortState
            SendQS(strCmd, True)
            Return m_PortBits
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            Return m_PortBits
        End Try
    End Function
    ''' <summary>
    ''' Sends only the code and servo, e.g. "Ac 1" with no value; SetServoAcceleration sends the
    ''' same code with a value appended.
    ''' </summary>
    Public Sub GetServoAcceleration(ByVal servo As Integer)
        Try
            Dim strCmd As String = Cmd.Acceleration & " " & servo
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Public Sub GetServoDutyCycle(ByVal servo As Integer)
        Try
            Dim strCmd As String = Cmd.ServoDutyCycle & " " & servo
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Public Sub GetServoPositionDutyCycle(ByVal servo As Integer)
        Try
            Dim strCmd As String = Cmd.ServoPositionDutyCycle & " " & servo
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' The timers only receive their interval here; none runs until DisableServo starts it.
    ''' </summary>
    Public Sub New(ByVal frm As frmMain)
        Try
            clsFrmMain = frm
            'Following sets the interval to 1.5 seconds, 1500 milliseconds
            Dim tmrInterval As Integer = 1500
            tmrDisableServo0.Interval = tmrInterval
            tmrDisableServo1.Interval = tmrInterval
            tmrDisableServo2.Interval = tmrInterval
            tmrDisableServo3.Interval = tmrInterval
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try

    End Sub
    ''' <summary>
    ''' The state is sent as a plain integer, so 1 gives "Db 1".
    ''' </summary>
    Public Sub SetDodtInterlock(ByVal interlockState As Integer)
        Try
            Dim strCmd As String = Cmd.DodtInterlock & " " & interlockState
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Public Sub SetServoAcceleration(ByVal servo As Integer, ByVal acceleration As Double)
        Try
            ' For example, servo 1 with acceleration 0.5 gives "Ac 1 0.500".
            Dim strCmd As String = Cmd.Acceleration & " " & servo & " " & FormatLength(acceleration)
            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Public Sub SetServoDutyCycle(ByVal servo As Integer, ByVal dutyCycle As Double)
        Try
            'The servos set position by changing the pulse width of the pulse with repitition rate (PRR) of 20 miliseconds
            'The current PRR is 20000 microseconds which equates to 50 pulses per second or 50 Hz. The servos typically
            'rotate 180 degress in 1000 microsend pulse
            Dim strCmd As String = Cmd.ServoDutyCycle & " " & servo & " " & FormatLength(dutyCycle)
            SendQS(strCmd, True)
            ' Reads the checkbox through the form's default instance rather than through the
            ' stored clsFrmMain. When it is checked, this servo's switch-off timer restarts after
            ' each send.
            If frmMain.chkDisableServoAfterMove.Checked Then
                DisableServo(servo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    Public Sub SetServoPosition(ByVal servo As Integer, ByVal position As Integer)
        Try
            Dim strCmd As String = Cmd.ServoPosition & " " & servo & " " & position
            SendQS(strCmd, True)
            ' Same switch-off rule as for duty cycle. The position is sent as a whole number, e.g.
            ' servo 2 at 90 gives "Sb 2 90".
            If frmMain.chkDisableServoAfterMove.Checked Then
                DisableServo(servo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' A duty cycle of -1, the default, means the field is left out. Servo 2 at position 100 gives
    ''' "Si 2 100", while passing 1.25 gives "Si 2 100 1.250". Unlike the other two setters, this
    ''' one never starts a switch-off timer.
    ''' </summary>
    Public Sub SetServoPositionDutyCycle(ByVal servo As Integer, ByVal position As Integer, Optional ByVal dutyCycle As Double = -1)
        Try
            Dim strCmd As String = String.Empty
            If dutyCycle = -1 Then
                strCmd = Cmd.ServoPositionDutyCycle & " " & servo & " " & position
            Else
                strCmd = Cmd.ServoPositionDutyCycle & " " & servo & " " & position & " " & FormatLength(dutyCycle)
            End If

            SendQS(strCmd, True)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + ex.StackTrace)
        End Try
    End Sub

End Class
