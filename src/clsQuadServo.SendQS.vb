Partial Public Class clsQuadServo
    ''' <summary>
    ''' How long SendQS waits for the board's reply line.
    ''' </summary>
    Private Const ReplyTimeoutMs As Integer = 500

    ''' <summary>
    ''' Sends one command with its closing carriage return and reads the board's one-line reply.
    ''' With blnLog the command goes into the status list and the reply becomes that line's
    ''' result. Replies to the queries that the form keeps ("Ir", "Si n" and "Ac n") are filed
    ''' in m_PortBits and the form's stored arrays.
    ''' </summary>
    Public Sub SendQS(ByVal command As String, ByVal blnLog As Boolean)
        If blnLog Then Log(0, command)
        CommandBuffer = System.Text.Encoding.ASCII.GetBytes(command & vbCr)
        Write_USB_Device(CommandBuffer)
        response = String.Empty
        Dim timer As Stopwatch = Stopwatch.StartNew()
        Do While FT_Status = 0 AndAlso Not response.EndsWith(vbCr) AndAlso timer.ElapsedMilliseconds < ReplyTimeoutMs
            intBytesInRxQueue = Get_USB_Device_RxQueue()
            If intBytesInRxQueue > 0 Then
                Dim rxBuffer(intBytesInRxQueue - 1) As Byte
                intBytesReceived = Read_USB_Device(rxBuffer, intBytesInRxQueue)
                response &= System.Text.Encoding.ASCII.GetString(rxBuffer, 0, intBytesReceived)
            Else
                Threading.Thread.Sleep(1)
            End If
        Loop
        response = response.TrimEnd(Chr(13))
        If blnLog Then Log(1, response)
        FileReply(command.Split(" "c))
    End Sub

    Private Sub Log(ByVal mode As Integer, ByVal text As String)
        clsFrmMain.Invoke(New frmMain.Invoker2(AddressOf clsFrmMain.DelegateUpdateStatusListBox), mode, text)
    End Sub

    ''' <summary>
    ''' Files the reply to "Ir" in m_PortBits. The replies to "Si n" and "Ac n" go into servo n's
    ''' stored duty cycles or acceleration in the form, which marks servo n active and shows it.
    ''' </summary>
    Private Sub FileReply(ByVal fields() As String)
        If fields.Length = 1 AndAlso fields(0) = Cmd.PortState Then
            m_PortBits = CInt(Val(response))
            Exit Sub
        End If
        Dim servo As Integer
        If fields.Length <> 2 OrElse Not Integer.TryParse(fields(1), servo) OrElse servo < 0 OrElse servo > 3 Then Exit Sub
        Select Case fields(0)
            Case Cmd.Acceleration
                clsFrmMain.servoStoredAccelerations(servo) = Val(response)
            Case Cmd.ServoPositionDutyCycle
                Dim servoStoredDutyCycles()() As Double = {clsFrmMain.servo0StoredDutyCycles, clsFrmMain.servo1StoredDutyCycles, clsFrmMain.servo2StoredDutyCycles, clsFrmMain.servo3StoredDutyCycles}
                Dim values() As String = response.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                For position As Integer = 0 To Math.Min(values.Length, servoStoredDutyCycles(servo).Length) - 1
                    servoStoredDutyCycles(servo)(position) = Val(values(position))
                Next
            Case Else
                Exit Sub
        End Select
        clsFrmMain.activeServoMarker = servo
        clsFrmMain.Invoke(New frmMain.Invoker1(AddressOf clsFrmMain.UpdateStoredServoFields), servo)
    End Sub
End Class
