''' <summary>
''' A Windows Forms front end for a controller with four servos, reached over a USB device through
''' the clsQS object. The Connect/Disconnect button runs ConnectUSB, which opens, resets and purges
''' the device step by step. Each step is logged as a status line with PASS or FAIL appended, and
''' only when all steps pass does it read back every servo, enable the controls and start input
''' polling. The servo radio buttons choose which servo the scrollbars and position buttons act on:
''' recall mode sends a stored position, and store mode writes the scrollbar's duty cycle into a
''' slot and reads the servo back. Two timers poll the port's input bits and, when a repeat interval
''' is set, toggle all servos between positions 0 and 1 while counting the cycles.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Delegate types taking one, two or three Object arguments; DelegateUpdateStatusListBox has
    ''' the two-argument shape, so it fits Invoker2.
    ''' </summary>
    Public Delegate Sub Invoker1(ByVal obj1 As Object)
    Public Delegate Sub Invoker2(ByVal obj1 As Object, ByVal obj2 As Object)
    Public Delegate Sub Invoker3(ByVal obj1 As Object, ByVal obj2 As Object, ByVal obj3 As Object)
    ''' <summary>
    ''' Set to True only at the end of frmMain_Load, so the radio CheckedChanged handlers ignore any
    ''' check changes raised before the form has finished loading.
    ''' </summary>
    Private blnReady As Boolean = False
    ''' <summary>
    ''' Default gradient pair that ChangeButtonColor restores for "OFF"; "ON" uses fixed green
    ''' values instead.
    ''' </summary>
    Private buttonGradientColor1 As Color = Color.White
    Private buttonGradientColor2 As Color = Color.LightGray
    ''' <summary>
    ''' Built while the form's fields initialise, before Load, with the form itself passed in; every
    ''' device call goes through it, and ConnectUSB reads its FT_Status after each USB step.
    ''' </summary>
    Private clsQS As New clsQuadServo(Me)
    ''' <summary>
    ''' Repeat-test statistics: numRepeatInterval resets the count and start time, and each tick
    ''' updates the count, last time and the duration between start and last.
    ''' </summary>
    Private repeatCount As Integer = 0
    Private repeatDuration As TimeSpan
    Private repeatLast As Date
    Private repeatStart As Date
    ''' <summary>
    ''' Acceleration and duty-cycle limits; in this form they are only formatted into the min and
    ''' max text boxes by ConfigureUI(1).
    ''' </summary>
    Private servoAccelerationMin As Double = 0.001
    Private servoAccelerationMax As Double = 0.249
    Private servoDutyCycleMin As Double = 0.001
    Private servoDutyCycleMax As Double = 0.249
    ''' <summary>
    ''' Position index used by CycleServoPositions; it flips between 0 and 1 on every call.
    ''' </summary>
    Private servoTestPosition As Integer = 0
    ''' <summary>
    ''' Index 0 to 3 of the servo last chosen; the scrollbar handlers, btnPosition0 and GetServoData
    ''' all overwrite it.
    ''' </summary>
    Public activeServoMarker As Integer = 0
    ''' <summary>
    ''' One acceleration per servo, indexed by servo number; this form only reads the array, so any
    ''' value other than the initial zeros must be written from outside the form.
    ''' </summary>
    Public servoStoredAccelerations As Double() = {0, 0, 0, 0}
    ''' <summary>
    ''' Each servo has eight duty-cycle slots, but this form reads only slots 0 to 3, one for each
    ''' position button. Like the accelerations, these arrays are never written here.
    ''' </summary>
    Public servo0StoredDutyCycles As Double() = {0, 0, 0, 0, 0, 0, 0, 0}
    Public servo1StoredDutyCycles As Double() = {0, 0, 0, 0, 0, 0, 0, 0}
    Public servo2StoredDutyCycles As Double() = {0, 0, 0, 0, 0, 0, 0, 0}
    Public servo3StoredDutyCycles As Double() = {0, 0, 0, 0, 0, 0, 0, 0}

    ''' <summary>
    ''' Converts its Object arguments with CInt and CStr before passing them on, so objData1 must
    ''' hold something convertible to an integer (0 adds a line, 1 appends a result).
    ''' </summary>
    Public Sub DelegateUpdateStatusListBox(ByVal objData1 As Object, ByVal objData2 As Object)
        UpdateStatusListBox(CInt(objData1), CStr(objData2))
    End Sub

    'Buttons
    Private Sub btnDeviceConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceConnection.Click
        Try
            ' The button's own text serves as the connection state: ConnectUSB sets it to
            ' "Disconnect" once the open succeeds and back to "Connect" once the close succeeds.
            ' Any other text does nothing.
            Select Case btnDeviceConnection.ButtonText
                Case "Connect"
                    ConnectUSB(1)
                Case "Disconnect"
                    ConnectUSB(0)
            End Select
            AvertControlFocus()
        Catch ex As Exception
            ' Like every handler here, it shows the exception with its stack trace in a message
            ' box rather than letting it reach the form.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnDodtInterlockLogicLow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodtInterlockLogicLow.Click
        Try
            ' Sends logic level 0 for the interlock; the High button sends 1.
            clsQS.SetDodtInterlock(0)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnDodtInterlockLogicHigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodtInterlockLogicHigh.Click
        Try
            clsQS.SetDodtInterlock(1)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnPosition0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosition0.Click
        Try
            ' Works out the chosen servo from the radio buttons. If none is checked,
            ' activeServoMarker keeps whatever value it last had.
            If rboServo0.Checked = True Then
                activeServoMarker = 0
            ElseIf rboServo1.Checked = True Then
                activeServoMarker = 1
            ElseIf rboServo2.Checked = True Then
                activeServoMarker = 2
            ElseIf rboServo3.Checked = True Then
                activeServoMarker = 3
            End If
            ' Recall mode moves the servo to stored position 0. Store mode saves the current
            ' scrollbar value as that position's duty cycle.
            If rboRecallPosition.Checked = True Then
                ' After the move, the scrollbar and its text box are set from slot 0 of the chosen
                ' servo's array, so the controls show the duty cycle that was recalled.
                clsQS.SetServoPosition(activeServoMarker, 0)
                If rboServo0.Checked = True Then
                    hsbServoDutyCycle.Value = servo0StoredDutyCycles(0)
                    txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(0))
                ElseIf rboServo1.Checked = True Then
                    hsbServoDutyCycle.Value = servo1StoredDutyCycles(0)
                    txtServoDutyCycle.Text = FormatLength(servo1StoredDutyCycles(0))
                ElseIf rboServo2.Checked = True Then
                    hsbServoDutyCycle.Value = servo2StoredDutyCycles(0)
                    txtServoDutyCycle.Text = FormatLength(servo2StoredDutyCycles(0))
                ElseIf rboServo3.Checked = True Then
                    hsbServoDutyCycle.Value = servo3StoredDutyCycles(0)
                    txtServoDutyCycle.Text = FormatLength(servo3StoredDutyCycles(0))
                End If
            ElseIf rboStorePosition.Checked = True Then
                ' Writes the raw scrollbar value into slot 0. GetServoData then asks the device
                ' for that servo's duty cycles and acceleration, and also sets activeServoMarker
                ' to the same servo.
                clsQS.SetServoPositionDutyCycle(activeServoMarker, 0, hsbServoDutyCycle.Value)
                If rboServo0.Checked = True Then
                    GetServoData(0)
                ElseIf rboServo1.Checked = True Then
                    GetServoData(1)
                ElseIf rboServo2.Checked = True Then
                    GetServoData(2)
                ElseIf rboServo3.Checked = True Then
                    GetServoData(3)
                End If
            End If
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnPosition1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosition1.Click
        Try
            ' Unlike btnPosition0, this uses a local marker, so activeServoMarker stays unchanged
            ' in recall mode and changes only through GetServoData in store mode.
            Dim servoMarker As Integer = 0
            If rboServo0.Checked = True Then
                servoMarker = 0
            ElseIf rboServo1.Checked = True Then
                servoMarker = 1
            ElseIf rboServo2.Checked = True Then
                servoMarker = 2
            ElseIf rboServo3.Checked = True Then
                servoMarker = 3
            End If
            If rboRecallPosition.Checked = True Then
                ' Same recall/store pattern as btnPosition0, applied to position and slot 1.
                clsQS.SetServoPosition(servoMarker, 1)
                If rboServo0.Checked = True Then
                    hsbServoDutyCycle.Value = servo0StoredDutyCycles(1)
                    txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(1))
                ElseIf rboServo1.Checked = True Then
                    hsbServoDutyCycle.Value = servo1StoredDutyCycles(1)
                    txtServoDutyCycle.Text = FormatLength(servo1StoredDutyCycles(1))
                ElseIf rboServo2.Checked = True Then
                    hsbServoDutyCycle.Value = servo2StoredDutyCycles(1)
                    txtServoDutyCycle.Text = FormatLength(servo2StoredDutyCycles(1))
                ElseIf rboServo3.Checked = True Then
                    hsbServoDutyCycle.Value = servo3StoredDutyCycles(1)
                    txtServoDutyCycle.Text = FormatLength(servo3StoredDutyCycles(1))
                End If
            ElseIf rboStorePosition.Checked = True Then
                clsQS.SetServoPositionDutyCycle(servoMarker, 1, hsbServoDutyCycle.Value)
                If rboServo0.Checked = True Then
                    GetServoData(0)
                ElseIf rboServo1.Checked = True Then
                    GetServoData(1)
                ElseIf rboServo2.Checked = True Then
                    GetServoData(2)
                ElseIf rboServo3.Checked = True Then
                    GetServoData(3)
                End If
            End If
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnPosition2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosition2.Click
        Try
            Dim servoMarker As Integer = 0
            If rboServo0.Checked = True Then
                servoMarker = 0
            ElseIf rboServo1.Checked = True Then
                servoMarker = 1
            ElseIf rboServo2.Checked = True Then
                servoMarker = 2
            ElseIf rboServo3.Checked = True Then
                servoMarker = 3
            End If
            If rboRecallPosition.Checked = True Then
                ' Same recall/store pattern, applied to position and slot 2.
                clsQS.SetServoPosition(servoMarker, 2)
                If rboServo0.Checked = True Then
                    hsbServoDutyCycle.Value = servo0StoredDutyCycles(2)
                    txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(2))
                ElseIf rboServo1.Checked = True Then
                    hsbServoDutyCycle.Value = servo1StoredDutyCycles(2)
                    txtServoDutyCycle.Text = FormatLength(servo1StoredDutyCycles(2))
                ElseIf rboServo2.Checked = True Then
                    hsbServoDutyCycle.Value = servo2StoredDutyCycles(2)
                    txtServoDutyCycle.Text = FormatLength(servo2StoredDutyCycles(2))
                ElseIf rboServo3.Checked = True Then
                    hsbServoDutyCycle.Value = servo3StoredDutyCycles(2)
                    txtServoDutyCycle.Text = FormatLength(servo3StoredDutyCycles(2))
                End If
            ElseIf rboStorePosition.Checked = True Then
                clsQS.SetServoPositionDutyCycle(servoMarker, 2, hsbServoDutyCycle.Value)
                If rboServo0.Checked = True Then
                    GetServoData(0)
                ElseIf rboServo1.Checked = True Then
                    GetServoData(1)
                ElseIf rboServo2.Checked = True Then
                    GetServoData(2)
                ElseIf rboServo3.Checked = True Then
                    GetServoData(3)
                End If
            End If
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub btnPosition3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPosition3.Click
        Try
            Dim servoMarker As Integer = 0
            If rboServo0.Checked = True Then
                servoMarker = 0
            ElseIf rboServo1.Checked = True Then
                servoMarker = 1
            ElseIf rboServo2.Checked = True Then
                servoMarker = 2
            ElseIf rboServo3.Checked = True Then
                servoMarker = 3
            End If

            If rboRecallPosition.Checked = True Then
                ' Same recall/store pattern, applied to position and slot 3.
                clsQS.SetServoPosition(servoMarker, 3)
                If rboServo0.Checked = True Then
                    hsbServoDutyCycle.Value = servo0StoredDutyCycles(3)
                    txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(3))
                ElseIf rboServo1.Checked = True Then
                    hsbServoDutyCycle.Value = servo1StoredDutyCycles(3)
                    txtServoDutyCycle.Text = FormatLength(servo1StoredDutyCycles(3))
                ElseIf rboServo2.Checked = True Then
                    hsbServoDutyCycle.Value = servo2StoredDutyCycles(3)
                    txtServoDutyCycle.Text = FormatLength(servo2StoredDutyCycles(3))
                ElseIf rboServo3.Checked = True Then
                    hsbServoDutyCycle.Value = servo3StoredDutyCycles(3)
                    txtServoDutyCycle.Text = FormatLength(servo3StoredDutyCycles(3))
                End If
            ElseIf rboStorePosition.Checked = True Then
                clsQS.SetServoPositionDutyCycle(servoMarker, 3, hsbServoDutyCycle.Value)
                If rboServo0.Checked = True Then
                    GetServoData(0)
                ElseIf rboServo1.Checked = True Then
                    GetServoData(1)
                ElseIf rboServo2.Checked = True Then
                    GetServoData(2)
                ElseIf rboServo3.Checked = True Then
                    GetServoData(3)
                End If
            End If
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub cboConnectionMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionMethod.SelectedIndexChanged
        Try
            ' Only gives up focus; ConnectUSB reads the chosen index when Connect is pressed.
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim assemblyInfo As New AssemblyInfo
            ' Uses the assembly title as the window caption.
            Me.Text = assemblyInfo.Title
            ' Selects the first connection method, which in ConnectUSB means opening the device at
            ' index 0.
            cboConnectionMethod.SelectedIndex = 0
            ' Set only after the combo box is initialised, so radio events raised up to this point
            ' are ignored.
            blnReady = True
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Fires once when a drag ends, so the device receives one duty-cycle command per drag, while
    ''' the Scroll handler only updates the text as the thumb moves.
    ''' </summary>
    Private Sub hsbServoDutyCycle_EndScroll() Handles hsbServoDutyCycle.EndScroll
        Try
            If rboServo0.Checked = True Then
                activeServoMarker = 0
            ElseIf rboServo1.Checked = True Then
                activeServoMarker = 1
            ElseIf rboServo2.Checked = True Then
                activeServoMarker = 2
            ElseIf rboServo3.Checked = True Then
                activeServoMarker = 3
            End If
            ' Sends the scrollbar's integer value unchanged to the chosen servo.
            clsQS.SetServoDutyCycle(activeServoMarker, hsbServoDutyCycle.Value)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub hsbServoDutyCycle_Scroll() Handles hsbServoDutyCycle.Scroll
        Try
            txtServoDutyCycle.Text = FormatLength(hsbServoDutyCycle.Value)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub hsbServoAcceleration_EndScroll() Handles hsbServoAcceleration.EndScroll
        Try
            If rboServo0.Checked = True Then
                activeServoMarker = 0
            ElseIf rboServo1.Checked = True Then
                activeServoMarker = 1
            ElseIf rboServo2.Checked = True Then
                activeServoMarker = 2
            ElseIf rboServo3.Checked = True Then
                activeServoMarker = 3
            End If
            ' Sets the acceleration and then reads it back from the device for the same servo.
            clsQS.SetServoAcceleration(activeServoMarker, hsbServoAcceleration.Value)
            clsQS.GetServoAcceleration(activeServoMarker)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub hsbServoAcceleration_Scroll() Handles hsbServoAcceleration.Scroll
        Try
            ' Only changes the display; nothing goes to the device until EndScroll.
            txtServoAcceleration.Text = FormatLength(hsbServoAcceleration.Value)
            AvertControlFocus()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub numRepeatInterval_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRepeatInterval.ValueChanged
        Try
            ' Zero only stops the timer, so the last run's count, start, last time and duration
            ' stay on screen.
            If numRepeatInterval.Value = 0 Then
                tmrRepeatInterval.Enabled = False
            Else
                ' A nonzero value starts a new run: counters are cleared and the start time is set
                ' to now.
                repeatCount = 0
                repeatStart = DateTime.Now
                txtRepeatCount.Text = repeatCount
                txtRepeatDuration.Text = ""
                txtRepeatLast.Text = ""
                txtRepeatStart.Text = repeatStart
                ' Turning the timer off before setting Interval and back on afterwards restarts
                ' the countdown. For example, a value of 500 gives a tick every 500 ms, and since
                ' each tick flips the position, a full 0→1→0 cycle takes two ticks, or 1 s.
                tmrRepeatInterval.Enabled = False
                tmrRepeatInterval.Interval = Convert.ToInt32(numRepeatInterval.Value)
                tmrRepeatInterval.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub rboRecallPosition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rboRecallPosition.CheckedChanged
        Try
            ' Reacts only once loading is done and only when recall becomes checked; in that case
            ' it enables the position 0 button.
            If blnReady = True AndAlso rboRecallPosition.Checked = True Then
                btnPosition0.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub rboServo0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboServo0.CheckedChanged
        Try
            ' Choosing a servo loads its position 0 duty cycle and its acceleration into the
            ' scrollbars and text boxes. Nothing is sent to the device.
            If blnReady = True AndAlso rboServo0.Checked = True Then
                hsbServoDutyCycle.Value = servo0StoredDutyCycles(0)
                txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(0))
                hsbServoAcceleration.Value = servoStoredAccelerations(0)
                txtServoAcceleration.Text = FormatLength(servoStoredAccelerations(0))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub rboServo1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboServo1.CheckedChanged
        Try
            ' Same as for servo 0, using servo 1's slot 0 and acceleration.
            If blnReady = True AndAlso rboServo1.Checked = True Then
                hsbServoDutyCycle.Value = servo1StoredDutyCycles(0)
                txtServoDutyCycle.Text = FormatLength(servo1StoredDutyCycles(0))
                hsbServoAcceleration.Value = servoStoredAccelerations(1)
                txtServoAcceleration.Text = FormatLength(servoStoredAccelerations(1))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub rboServo2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboServo2.CheckedChanged
        Try
            ' Same as for servo 0, using servo 2's slot 0 and acceleration.
            If blnReady = True AndAlso rboServo2.Checked = True Then
                hsbServoDutyCycle.Value = servo2StoredDutyCycles(0)
                txtServoDutyCycle.Text = FormatLength(servo2StoredDutyCycles(0))
                hsbServoAcceleration.Value = servoStoredAccelerations(2)
                txtServoAcceleration.Text = FormatLength(servoStoredAccelerations(2))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub rboServo3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rboServo3.CheckedChanged
        Try
            ' Same as for servo 0, using servo 3's slot 0 and acceleration.
            If blnReady = True AndAlso rboServo3.Checked = True Then
                hsbServoDutyCycle.Value = servo3StoredDutyCycles(0)
                txtServoDutyCycle.Text = FormatLength(servo3StoredDutyCycles(0))
                hsbServoAcceleration.Value = servoStoredAccelerations(3)
                txtServoAcceleration.Text = FormatLength(servoStoredAccelerations(3))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub tmrDigitalInputs_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDigitalInputs.Tick
        Try
            Dim buffBytes(7) As Byte
            buffBytes(0) = 0
            buffBytes(1) = 0
            buffBytes(2) = 0
            buffBytes(3) = 0
            buffBytes(4) = 0
            buffBytes(5) = 0
            buffBytes(6) = 0
            buffBytes(7) = 0
            ' The port state is a bit mask; only bit 0 (value 1) and bit 1 (value 2) are used.
            Dim buff As Integer = clsQS.GetPortState()
            ' Masking keeps each bit's own weight, so buffBytes(1) is 0 or 2, which is why it is
            ' compared with 2 below rather than with 1.
            buffBytes(0) = buff And 1
            buffBytes(1) = buff And 2
            Dim buffStates(1) As String
            ' A set bit is shown as "0" and a clear bit as "1". For example, a port state of 3
            ' shows J6 "0" and J5 "0" with the text "open / mirror out / aod-res", while 0 gives
            ' "closed / mirror in / galvo".
            If buffBytes(0) = 1 Then
                lblJ6State.Text = "0"
                buffStates(0) = "mirror out / aod-res"
            Else
                lblJ6State.Text = "1"
                buffStates(0) = "mirror in / galvo"
            End If
            If buffBytes(1) = 2 Then
                lblJ5State.Text = "0"
                buffStates(1) = "open"
            Else
                lblJ5State.Text = "1"
                buffStates(1) = "closed"
            End If
            ' The text lists bit 1's state first, then bit 0's.
            txtInputState.Text = buffStates(1) & " / " & buffStates(0)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub tmrRepeatInterval_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRepeatInterval.Tick
        Try
            'Change servo positions
            CycleServoPositions()
            'Update UI
            repeatCount += 1
            ' Each tick counts one position change, not a full back-and-forth.
            repeatLast = DateTime.Now
            txtRepeatCount.Text = repeatCount
            txtRepeatLast.Text = repeatLast
            ' Measured from the moment the interval was last set to a nonzero value. For example,
            ' a tick 90 s after that shows 90.
            repeatDuration = repeatLast - repeatStart
            txtRepeatDuration.Text = repeatDuration.TotalSeconds
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub txtCommand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCommand.KeyPress
        Try
            ' Only Enter (character 13) sends; every other key is left to the text box.
            If e.KeyChar = Chr(13) Then
                SendTextBoxCommand()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    'Functions
    Private Sub AvertControlFocus()
        Try
            ' Every handler calls this at the end of its work, putting the selection on lblStatus
            ' instead of the control that was just used.
            lblStatus.Select()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Private Sub ChangeButtonColor(ByVal strMode As String, ByRef btn As dragonGB.dragonGB)
        Try
            ' "ON" sets a fixed green gradient, "OFF" restores the default pair, and any other
            ' string leaves the button as it is.
            Select Case strMode
                Case Is = "ON"
                    btn.ButtonGradientColor1 = Color.FromArgb(255, 199, 255, 203)
                    btn.ButtonGradientColor2 = Color.FromArgb(255, 120, 206, 138)
                Case Is = "OFF"
                    btn.ButtonGradientColor1 = buttonGradientColor1
                    btn.ButtonGradientColor2 = buttonGradientColor2
            End Select
        Catch EX As Exception
            ' Adds the mode string to the message, so a failing call shows which case it was
            ' running.
            MsgBox(EX.Message & vbCrLf & EX.StackTrace & vbCrLf & "Case Is = " & strMode)
        End Try
    End Sub

    Private Sub ConfigureUI(ByVal mode As Integer)
        Try
            ' Mode 0 disables every connected-only control. Mode 1 resets the selections, fills
            ' the servo controls and enables them. Any other mode does nothing, and exceptions
            ' here are swallowed without a message.
            Select Case mode
                Case 0
                    lblCommand.Enabled = False
                    lblRepeatCount.Enabled = False
                    lblRepeatDuration.Enabled = False
                    lblRepeatInterval.Enabled = False
                    lblRepeatLast.Enabled = False
                    lblRepeatStart.Enabled = False
                    numRepeatInterval.Enabled = False
                    txtCommand.Enabled = False
                    grpServoSelect.Enabled = False
                    grpModeSelect.Enabled = False
                    grpServoControl.Enabled = False
                    grpStoredServoData.Enabled = False
                    grpDodtInterlock.Enabled = False
                    grpDigitalInputs.Enabled = False
                Case 1
                    ' blnReady is already True by the time of a connect, so this raises
                    ' rboServo0's handler if servo 0 was not checked already; that handler loads
                    ' the same values that the lines below set again.
                    rboServo0.Checked = True
                    rboRecallPosition.Checked = True
                    'Servo Control
                    txtServoDutyCycleMin.Text = FormatLength(servoDutyCycleMin)
                    txtServoDutyCycleMax.Text = FormatLength(servoDutyCycleMax)
                    ' Shows servo 0's position 0 duty cycle and acceleration, to match the radio
                    ' buttons selected just above.
                    hsbServoDutyCycle.Value = servo0StoredDutyCycles(0)
                    txtServoDutyCycle.Text = FormatLength(servo0StoredDutyCycles(0))
                    txtServoAccelerationMin.Text = FormatLength(servoAccelerationMin)
                    txtServoAccelerationMax.Text = FormatLength(servoAccelerationMax)
                    hsbServoAcceleration.Value = servoStoredAccelerations(0)
                    txtServoAcceleration.Text = FormatLength(servoStoredAccelerations(0))
                    'Enable Controls
                    lblCommand.Enabled = True
                    lblRepeatCount.Enabled = True
                    lblRepeatDuration.Enabled = True
                    lblRepeatInterval.Enabled = True
                    lblRepeatLast.Enabled = True
                    lblRepeatStart.Enabled = True
                    numRepeatInterval.Enabled = True
                    txtCommand.Enabled = True
                    grpServoSelect.Enabled = True
                    grpModeSelect.Enabled = True
                    grpServoControl.Enabled = True
                    grpStoredServoData.Enabled = True
                    grpDodtInterlock.Enabled = True
                    grpDigitalInputs.Enabled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function ConnectUSB(ByVal mode As Integer) As Integer
        Try
            ' Mode 0 disconnects and mode 1 connects. Each USB call is followed by a status line
            ' and a check of FT_Status, and the first failure appends FAIL and leaves the
            ' function, with the earlier steps still in effect.
            Select Case mode
                '<case: Disconnect>
                Case Is = 0
                    'Disable UI
                    tmrDigitalInputs.Enabled = False
                    ' Zero stops the repeat test too, as its interval box is disabled below.
                    numRepeatInterval.Value = 0
                    'close
                    clsQS.Close_USB_Device()
                    ' A mode 0 call adds the step's name as a new line. The mode 1 call that
                    ' follows appends PASS or FAIL to that same line.
                    UpdateStatusListBox(0, "Disconnect")
                    ' Zero in FT_Status is the only value treated as success. Any other value logs
                    ' FAIL and leaves the button text, the UI and the stopped timers as they are.
                    If clsQS.FT_Status = 0 Then
                        UpdateStatusListBox(1, "PASS")
                        btnDeviceConnection.ButtonText = "Connect"
                        ChangeButtonColor("OFF", btnDeviceConnection)
                    Else
                        UpdateStatusListBox(1, "FAIL")
                        ' A close failure keeps the button on "Disconnect" and the controls
                        ' enabled, with input polling and the repeat test already stopped.
                        Exit Function
                    End If
                    'Revert UI
                    ConfigureUI(0)
                '</case: Disconnect>
                '<case: Connect>
                Case Is = 1
                    'open
                    Select Case cboConnectionMethod.SelectedIndex
                        ' List indices 0 to 3 open the device whose index equals the selected
                        ' index. Indices 4 to 6 open by description, using the selected item's
                        ' text. Any other index opens nothing before the status check.
                        Case 0, 1, 2, 3
                            clsQS.Open_USB_Device_By_Index(cboConnectionMethod.SelectedIndex)
                        Case 4, 5, 6
                            clsQS.Open_USB_Device_By_Description(CStr(cboConnectionMethod.SelectedItem))
                    End Select
                    UpdateStatusListBox(0, "Connect")
                    If clsQS.FT_Status = 0 Then
                        UpdateStatusListBox(1, "PASS")
                        ' The button switches to "Disconnect" as soon as the open succeeds. If
                        ' reset or a purge then fails, the button shows "Disconnect" while the
                        ' controls stay disabled and polling stays off.
                        btnDeviceConnection.ButtonText = "Disconnect"
                        ChangeButtonColor("ON", btnDeviceConnection)
                    Else
                        UpdateStatusListBox(1, "FAIL")
                        Exit Function
                    End If
                    'reset
                    clsQS.Reset_USB_Device()
                    UpdateStatusListBox(0, "Reset")
                    If clsQS.FT_Status = 0 Then
                        UpdateStatusListBox(1, "PASS")
                    Else
                        UpdateStatusListBox(1, "FAIL")
                        Exit Function
                    End If
                    'purge
                    clsQS.Purge_USB_Device_In()
                    UpdateStatusListBox(0, "Input purge")
                    If clsQS.FT_Status = 0 Then
                        UpdateStatusListBox(1, "PASS")
                    Else
                        UpdateStatusListBox(1, "FAIL")
                        Exit Function
                    End If
                    clsQS.Purge_USB_Device_Out()
                    UpdateStatusListBox(0, "Output purge")
                    If clsQS.FT_Status = 0 Then
                        UpdateStatusListBox(1, "PASS")
                    Else
                        UpdateStatusListBox(1, "FAIL")
                        Exit Function
                    End If
                    'Get servo data
                    GetServoData(0)
                    GetServoData(1)
                    GetServoData(2)
                    GetServoData(3)
                    'Configure UI
                    ConfigureUI(1)
                    'Enable monitors
                    tmrDigitalInputs.Enabled = True
                '</case: Connect>
            End Select
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Function

    Private Sub CycleServoPositions()
        Try
            ' Flips between 0 and 1. The first call moves every servo to position 1, the next to
            ' position 0, and so on. Errors here are swallowed without a message.
            servoTestPosition = 1 - servoTestPosition
            Dim servoMarker As Integer
            For servoMarker = 0 To 3
                clsQS.SetServoPosition(servoMarker, servoTestPosition)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Function FormatLength(ByVal data As Double)
        Try
            ' Three decimal places, for example 0.1234 becomes "0.123" and 5 becomes "5.000". The
            ' text "0" is returned only if formatting throws.
            Return Format(data, "0.000")
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            Return "0"
        End Try
    End Function

    Private Sub GetServoData(ByVal servo As Integer)
        Try
            ' The marker is set before the reads, even for a value outside 0 to 3, which reads
            ' nothing. Errors are swallowed without a message.
            activeServoMarker = servo
            Select Case servo
                Case Is = 0
                    clsQS.GetServoPositionDutyCycle(0)
                    clsQS.GetServoAcceleration(0)
                Case Is = 1
                    clsQS.GetServoPositionDutyCycle(1)
                    clsQS.GetServoAcceleration(1)
                Case Is = 2
                    clsQS.GetServoPositionDutyCycle(2)
                    clsQS.GetServoAcceleration(2)
                Case Is = 3
                    clsQS.GetServoPositionDutyCycle(3)
                    clsQS.GetServoAcceleration(3)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SendTextBoxCommand()
        Try
            Dim buffRaw As String = txtCommand.Text
            ' A non-empty command is sent exactly as typed, with True as the second argument. The
            ' box is not cleared, so pressing Enter again resends it. An empty box only adds a
            ' status line.
            If buffRaw.Length > 0 Then
                clsQS.SendQS(buffRaw, True)
            Else
                UpdateStatusListBox(0, "cannot send null command")
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Public Sub UpdateStatusListBox(ByVal mode As Integer, ByVal strText As String)
        Try
            Select Case mode
                Case Is = 0
                    ' Adds a line and selects it, so that a following mode 1 call can find it
                    ' through SelectedItem.
                    lstStatus.Items.Add(strText)
                    lstStatus.SelectedIndex = lstStatus.Items.Count - 1
                Case Is = 1
                    ' Mode 1 reads the selected line but writes to the last line; these are the
                    ' same only while the last mode 0 line is still selected. If nothing is
                    ' selected, SelectedItem is Nothing and the exception ends up in the message
                    ' box.
                    Dim buffRaw As String = lstStatus.SelectedItem.ToString
                    ' Pads the step name with dots to 57 characters before the result. For
                    ' example, "Connect" (7 characters) gets 50 dots and then "PASS". A name of 57
                    ' characters or more is left unpadded and is not cut.
                    Dim desiredLength As Integer = 62 - 5
                    lstStatus.Items(lstStatus.Items.Count - 1) = buffRaw.PadRight(desiredLength, "."c) & strText
            End Select
            ' Forces an immediate repaint so each step's line shows while the connect sequence is
            ' still running.
            lstStatus.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Public Sub UpdateStoredServoFields(ByVal servo As Integer)
        Try
            ' Copies one servo's stored slots 0 to 3 and its acceleration into that servo's
            ' stored-data text boxes. A servo number outside 0 to 3 changes nothing, and errors
            ' are swallowed.
            Select Case servo
                Case Is = 0
                    txtServo0DutyCycle0.Text = FormatLength(servo0StoredDutyCycles(0))
                    txtServo0DutyCycle1.Text = FormatLength(servo0StoredDutyCycles(1))
                    txtServo0DutyCycle2.Text = FormatLength(servo0StoredDutyCycles(2))
                    txtServo0DutyCycle3.Text = FormatLength(servo0StoredDutyCycles(3))
                    txtServo0Acceleration.Text = FormatLength(servoStoredAccelerations(0))
                Case Is = 1
                    txtServo1DutyCycle0.Text = FormatLength(servo1StoredDutyCycles(0))
                    txtServo1DutyCycle1.Text = FormatLength(servo1StoredDutyCycles(1))
                    txtServo1DutyCycle2.Text = FormatLength(servo1StoredDutyCycles(2))
                    txtServo1DutyCycle3.Text = FormatLength(servo1StoredDutyCycles(3))
                    txtServo1Acceleration.Text = FormatLength(servoStoredAccelerations(1))
                Case Is = 2
                    txtServo2DutyCycle0.Text = FormatLength(servo2StoredDutyCycles(0))
                    txtServo2DutyCycle1.Text = FormatLength(servo2StoredDutyCycles(1))
                    txtServo2DutyCycle2.Text = FormatLength(servo2StoredDutyCycles(2))
                    txtServo2DutyCycle3.Text = FormatLength(servo2StoredDutyCycles(3))
                    txtServo2Acceleration.Text = FormatLength(servoStoredAccelerations(2))
                Case Is = 3
                    txtServo3DutyCycle0.Text = FormatLength(servo3StoredDutyCycles(0))
                    txtServo3DutyCycle1.Text = FormatLength(servo3StoredDutyCycles(1))
                    txtServo3DutyCycle2.Text = FormatLength(servo3StoredDutyCycles(2))
                    txtServo3DutyCycle3.Text = FormatLength(servo3StoredDutyCycles(3))
                    txtServo3Acceleration.Text = FormatLength(servoStoredAccelerations(3))
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
