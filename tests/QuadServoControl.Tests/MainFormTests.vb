Imports System.Reflection
Imports System.Threading
Imports Quad_Servo_Control
Imports Xunit

''' <summary>
''' Each feature of the window, through the form's own handlers and controls, against the stand-in
''' board of stubs/FTD2XX_NET.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' Runs a test on a thread of its own with the form that the program starts, My.Forms.frmMain.
    ''' My.Forms keeps one form a thread, so each test has a new form and, through it, a new board.
    ''' </summary>
    Private Shared Sub OnMainForm(ByVal test As Action(Of frmMain))
        ' Exceptions thrown on the UI thread are kept here and rethrown on the test's own thread
        ' after Join. An exception left uncaught on the UI thread would not fail the test; it
        ' would end the process.
        Dim failure As Exception = Nothing
        Dim uiThread As New Thread(
            Sub()
                Dim form As frmMain = Nothing
                Try
                    ' The default instance comes from My.Forms, which keeps one form per thread.
                    ' This thread is new, so this is a new form with a new device stub behind it.
                    form = Quad_Servo_Control.My.Forms.frmMain
                    form.Show()
                    ' Pumps the messages that Show queued, so the form's Load work has run before
                    ' the test touches it.
                    Application.DoEvents()
                    test(form)
                Catch ex As Exception
                    failure = ex
                Finally
                    If form IsNot Nothing Then form.Close()
                End Try
            End Sub)
        ' Windows Forms controls need a single-threaded apartment, so the UI thread is made STA
        ' before it starts.
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        uiThread.Join()
        ' Rethrows the caught exception with its original stack trace, so xUnit reports the failed
        ' assertion as it was thrown.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' A status line: the command, dots to column 57 and the result.
    ''' </summary>
    Private Shared Function Line(ByVal command As String, ByVal result As String) As String
        ' For example "Connect" has 7 characters and gets 50 dots before "PASS". A command of 57
        ' characters or more gets no dots, because PadRight never shortens a string.
        Return command.PadRight(57, "."c) & result
    End Function

    Private Shared Function Log(ByVal form As frmMain) As List(Of String)
        Return form.lstStatus.Items.Cast(Of Object).Select(Function(item) item.ToString()).ToList()
    End Function

    Private Shared Sub Raise(ByVal control As Control, ByVal handler As String, ByVal e As EventArgs)
        ' Calls the protected On... method by reflection, with the overload picked by the
        ' argument's type. The handlers therefore run at once on this thread, and no real input or
        ' message pump is needed.
        control.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    Private Shared Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Presses the mouse on the bar at x, drags it to the same place and lets go.
    ''' </summary>
    Private Shared Sub Drag(ByVal bar As Control, ByVal x As Integer)
        ' Press, move and release all fall at the same x. DragTo runs on the press and again on
        ' the move, and the release raises EndScroll.
        Raise(bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 5, 0))
        Raise(bar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, 5, 0))
        Raise(bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, 5, 0))
    End Sub

    Private Shared Sub Send(ByVal form As frmMain, ByVal command As String)
        form.txtCommand.Text = command
        ' A KeyPress of Chr(13) stands for Enter, which the form's command box takes as "send".
        Raise(form.txtCommand, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    ''' <summary>
    ''' Lets the form's timers run until the condition holds or the time is up, and says which.
    ''' </summary>
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
        Dim timer As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If timer.ElapsedMilliseconds > milliseconds Then Return False
            ' Pumping messages here is what lets the form's timers tick, since they fire on this
            ' same thread. WaitFor(Function() False, n) is therefore used as an n-millisecond
            ' pause that keeps the form running.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    Private Shared Sub Connect(ByVal form As frmMain)
        Click(form.btnDeviceConnection)
        ' The button text turns to "Disconnect" only once the connection passed, so every test
        ' that connects fails here first if it did not.
        Assert.Equal("Disconnect", form.btnDeviceConnection.ButtonText)
    End Sub

    <Fact>
    Public Sub MainForm_LoadsWithTitleDeviceZeroAndDisabledGroups()
        OnMainForm(
            Sub(form)
                Assert.Equal("Quad Servo Control", form.Text)
                Assert.Equal("USB Device 0", form.cboConnectionMethod.Text)
                ' The command box is checked along with the group boxes. It too stays disabled
                ' until a connection is made.
                For Each group As Control In {form.grpServoSelect, form.grpModeSelect, form.grpServoControl, form.grpStoredServoData, form.grpDodtInterlock, form.grpDigitalInputs, form.txtCommand}
                    Assert.False(group.Enabled, group.Name)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Connect_ByIndex_LogsEachStepLoadsTheBoardsDataAndPollsInputs()
        OnMainForm(
            Sub(form)
                Connect(form)
                ' The four connect steps are logged first and in this order, before any query that
                ' connecting sends.
                Assert.Equal({Line("Connect", "PASS"), Line("Reset", "PASS"), Line("Input purge", "PASS"), Line("Output purge", "PASS")}, Log(form).Take(4))
                Assert.True(form.grpServoControl.Enabled)
                ' QUAD_SERVO_INPUTS is unset here, so the stub board reports inputs 0. A polled
                ' "Ir" line therefore shows "0".
                Assert.True(WaitFor(Function() Log(form).Contains(Line("Ir", "0")), 2500), "the inputs are polled")

                ' Only the queries "Si n" and "Ac n" fill the grid; connecting asks them again.
                Send(form, "Si 2 3 0.123")
                Send(form, "Ac 2 0.045")
                ' "Si 2 3 0.123" has four fields, and SendQS files only the two-field "Si n"
                ' reply. The board's store changes, but the grid keeps 0.000.
                Assert.Equal("0.000", form.txtServo2DutyCycle3.Text)
                ' This click disconnects, because the button reads "Disconnect". Connect then
                ' reconnects and queries the stored values again.
                Click(form.btnDeviceConnection)
                Connect(form)
                Assert.Equal("0.123", form.txtServo2DutyCycle3.Text)
                Assert.Equal("0.045", form.txtServo2Acceleration.Text)
            End Sub)
    End Sub

    <Theory>
    <InlineData(5, "PASS", "Disconnect")>
    <InlineData(1, "FAIL", "Connect")>
    Public Sub Connect_ByDescriptionPasses_AbsentDeviceFails(ByVal item As Integer, ByVal result As String, ByVal buttonText As String)
        OnMainForm(
            Sub(form)
                form.cboConnectionMethod.SelectedIndex = item
                Click(form.btnDeviceConnection)
                ' The first log line is the connect attempt. The combo box item decides whether
                ' the device is found.
                Assert.Equal(Line("Connect", result), Log(form)(0))
                Assert.Equal(buttonText, form.btnDeviceConnection.ButtonText)
                Assert.Equal(result = "PASS", form.grpServoControl.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Disconnect_ClosesDisablesAndStopsPolling()
        OnMainForm(
            Sub(form)
                Connect(form)
                Click(form.btnDeviceConnection)
                Assert.Equal(Line("Disconnect", "PASS"), Log(form).Last())
                Assert.Equal("Connect", form.btnDeviceConnection.ButtonText)
                Assert.False(form.grpServoControl.Enabled)
                Dim lines As Integer = Log(form).Count
                ' No new log line for 1.5 s means no more "Ir" polls, which would otherwise each
                ' add a line.
                Assert.False(WaitFor(Function() Log(form).Count > lines, 1500), "polling stopped")
            End Sub)
    End Sub

    <Fact>
    Public Sub DigitalInputs_FollowTheBoardsInputBits()
        OnMainForm(
            Sub(form)
                Try
                    ' The stub reads this variable on every "Ir", so changing it while connected
                    ' changes the next poll's answer.
                    Environment.SetEnvironmentVariable("QUAD_SERVO_INPUTS", "1")
                    Connect(form)
                    Assert.True(WaitFor(Function() form.txtInputState.Text = "closed / mirror out / aod-res", 2500))
                    Assert.Equal({"1", "0"}, {form.lblJ5State.Text, form.lblJ6State.Text})
                    Environment.SetEnvironmentVariable("QUAD_SERVO_INPUTS", "2")
                    Assert.True(WaitFor(Function() form.txtInputState.Text = "open / mirror in / galvo", 2500))
                    Assert.Equal({"0", "1"}, {form.lblJ5State.Text, form.lblJ6State.Text})
                Finally
                    ' The variable belongs to the whole process. Clearing it keeps later tests,
                    ' which expect "Ir" to give 0, unaffected.
                    Environment.SetEnvironmentVariable("QUAD_SERVO_INPUTS", Nothing)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ServoSelect_ShowsTheServosStoredPositionZeroAndAcceleration()
        OnMainForm(
            Sub(form)
                Connect(form)
                ' "Si 1 0 0.150" and "Ac 1 0.020" set the board. The bare queries that follow make
                ' SendQS file the replies in the form's stored arrays, which selecting servo 1
                ' then reads.
                For Each command As String In {"Si 1 0 0.150", "Si 1", "Ac 1 0.020", "Ac 1"}
                    Send(form, command)
                Next
                form.rboServo1.Checked = True
                ' The last argument is a precision of six decimal places, which absorbs
                ' floating-point error.
                Assert.Equal(0.15, form.hsbServoDutyCycle.Value, 6)
                Assert.Equal("0.150", form.txtServoDutyCycle.Text)
                Assert.Equal(0.02, form.hsbServoAcceleration.Value, 6)
                Assert.Equal("0.020", form.txtServoAcceleration.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DutyCycleBar_SendsOnReleaseAndSwitchesOffOnce_15sAfterTheLastMove()
        OnMainForm(
            Sub(form)
                Connect(form)
                Dim bar As Control = form.hsbServoDutyCycle
                Raise(bar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 70, 5, 0))
                Dim shown As String = form.txtServoDutyCycle.Text
                ' While the mouse is held, the text box follows the bar and nothing is sent yet.
                Assert.Equal(Format(form.hsbServoDutyCycle.Value, "0.000"), shown)
                Assert.InRange(form.hsbServoDutyCycle.Value, 0.1, 0.15)
                Assert.DoesNotContain(Log(form), Function(l) l.StartsWith("Sr"))
                Raise(bar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 70, 5, 0))
                ' The release sends "Sr 0" with the shown value, and the board echoes the new duty
                ' cycle as its reply.
                Assert.Equal(Line("Sr 0 " & shown, shown), Log(form).Last())

                ' A second move within 1.5 s pushes the switch-off back: one "Sb 0 7" follows it.
                Dim switchOff As String = Line("Sb 0 7", "0.000")
                ' The first release was about 1 s ago. If the switch-off counted from that release
                ' it would come about 0.5 s into the next wait and fail it. Counted from this
                ' second drag, it comes between 1 and 2.5 s after the drag.
                WaitFor(Function() False, 1000)
                Drag(bar, 30)
                Assert.False(WaitFor(Function() Log(form).Contains(switchOff), 1000))
                Assert.True(WaitFor(Function() Log(form).Contains(switchOff), 1500))
                ' A short extra wait gives a second, wrongly repeated switch-off the time to
                ' appear before the count is checked.
                WaitFor(Function() False, 300)
                Assert.Single(Log(form), switchOff)
            End Sub)
    End Sub

    <Fact>
    Public Sub AccelerationBar_SendsOnReleaseReadsItBackAndShowsItInTheGrid()
        OnMainForm(
            Sub(form)
                Connect(form)
                Drag(form.hsbServoAcceleration, 100)
                Dim shown As String = form.txtServoAcceleration.Text
                Assert.NotEqual("0.000", shown)
                ' The first "Ac 0" line is the query sent on connect, so it is skipped. The
                ' release then logs the set and the read-back, both answered with the shown value.
                Assert.Equal({Line("Ac 0 " & shown, shown), Line("Ac 0", shown)}, Log(form).Where(Function(l) l.StartsWith("Ac 0")).Skip(1))
                ' The read-back is a two-field "Ac n" query, so its reply reaches the grid.
                Assert.Equal(shown, form.txtServo0Acceleration.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Positions_StoreTheBarsValueAndRecallIt()
        OnMainForm(
            Sub(form)
                Connect(form)
                form.rboServo2.Checked = True
                form.rboStorePosition.Checked = True
                ' A Value set from code raises no Scroll, so nothing is sent here. The bar's value
                ' is read only when the position button is clicked.
                form.hsbServoDutyCycle.Value = 0.2
                Click(form.btnPosition3)
                ' A store is answered with all eight stored duty cycles of servo 2, where position
                ' 3 now holds 0.200.
                Assert.Contains(Line("Si 2 3 0.200", "0.000 0.000 0.000 0.200 0.000 0.000 0.000 0.000"), Log(form))
                Assert.Equal("0.200", form.txtServo2DutyCycle3.Text)
                form.hsbServoDutyCycle.Value = 0.1
                Click(form.btnPosition0)
                Assert.Equal("0.100", form.txtServo2DutyCycle0.Text)

                form.rboRecallPosition.Checked = True
                Click(form.btnPosition3)
                ' A recall loads the stored value into the servo, and the reply is that one duty
                ' cycle, which the bar and text box take on.
                Assert.Contains(Line("Sb 2 3", "0.200"), Log(form))
                Assert.Equal(0.2, form.hsbServoDutyCycle.Value, 6)
                Assert.Equal("0.200", form.txtServoDutyCycle.Text)

                ' Under a culture with a decimal comma the board still gets a decimal point.
                Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                form.rboStorePosition.Checked = True
                Click(form.btnPosition1)
                ' The bar still holds 0.200 from the recall, so position 1 becomes 0.200. Position
                ' 0 keeps the 0.100 stored earlier and position 3 keeps 0.200.
                Assert.Contains(Line("Si 2 1 0.200", "0.100 0.200 0.000 0.200 0.000 0.000 0.000 0.000"), Log(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub DodtInterlock_LogicLowAndHighSetTheOutput()
        OnMainForm(
            Sub(form)
                Connect(form)
                Click(form.btnDodtInterlockLogicLow)
                ' The board echoes the interlock level it was set to.
                Assert.Equal(Line("Db 0", "0"), Log(form).Last())
                Click(form.btnDodtInterlockLogicHigh)
                Assert.Equal(Line("Db 1", "1"), Log(form).Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub RepeatTest_TogglesAllServosBetweenPositionsZeroAndOne_ZeroStopsIt()
        OnMainForm(
            Sub(form)
                Connect(form)
                ' A nonzero interval starts the repeat test. It sends a recall of positions 1 and
                ' 0 to each servo in turn.
                form.numRepeatInterval.Value = 100
                Assert.True(WaitFor(Function() CInt(form.txtRepeatCount.Text) >= 2, 3000))
                Dim sent As List(Of String) = Log(form)
                For servo As Integer = 0 To 3
                    ' Nothing was stored in this test, so every recall answers 0.000.
                    Assert.Contains(Line("Sb " & servo & " 1", "0.000"), sent)
                    Assert.Contains(Line("Sb " & servo & " 0", "0.000"), sent)
                Next
                Assert.NotEqual("", form.txtRepeatStart.Text)
                Assert.NotEqual("", form.txtRepeatLast.Text)
                Assert.True(CDbl(form.txtRepeatDuration.Text) > 0)

                form.numRepeatInterval.Value = 0
                Dim count As String = form.txtRepeatCount.Text
                ' 400 ms is four intervals of 100 ms. An unchanged count shows that the test
                ' really stopped.
                WaitFor(Function() False, 400)
                Assert.Equal(count, form.txtRepeatCount.Text)

                ' Disconnecting stops it too.
                form.numRepeatInterval.Value = 100
                ' The repeat is restarted first, so this disconnect is what has to stop it.
                Click(form.btnDeviceConnection)
                count = form.txtRepeatCount.Text
                WaitFor(Function() False, 400)
                Assert.Equal(count, form.txtRepeatCount.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandBox_EnterSendsAndLogsTheReply_EmptyIsRefused()
        OnMainForm(
            Sub(form)
                Connect(form)
                Send(form, "V?")
                Assert.Equal(Line("V?", "Quad Servo stand-in 1.0"), Log(form).Last())
                ' A command as long as the result column gets no dots.
                Dim longCommand As String = "Zz " & New String("x"c, 60)
                Send(form, longCommand)
                ' "Zz " plus 60 x's is 63 characters, past column 57, so no dots come between it
                ' and the stub's "?" for an unknown command.
                Assert.Equal(longCommand & "?", Log(form).Last())
                Send(form, "")
                ' An empty command is not sent at all. Only this message is logged.
                Assert.Equal("cannot send null command", Log(form).Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub BoardQueries_FirmwareVersionAndDutyCycleRepliesAreLogged()
        OnMainForm(
            Sub(form)
                Connect(form)
                ' The form's clsQuadServo instance is private, so it is taken by reflection to
                ' call the board queries directly.
                Dim board As clsQuadServo = CType(GetType(frmMain).GetField("clsQS", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), clsQuadServo)
                board.GetFirmwareVersion()
                Assert.Equal(Line("V?", "Quad Servo stand-in 1.0"), Log(form).Last())
                Send(form, "Sr 1 0.060")
                board.GetServoDutyCycle(1)
                ' The query reads back the 0.060 that the previous command set on servo 1.
                Assert.Equal(Line("Sr 1", "0.060"), Log(form).Last())

                ' Once the device is closed a command gets no reply, and SendQS does not wait for one.
                Click(form.btnDeviceConnection)
                Dim timer As Stopwatch = Stopwatch.StartNew()
                board.GetFirmwareVersion()
                Assert.Equal(Line("V?", ""), Log(form).Last())
                ' 400 ms lies below SendQS's 500 ms reply timeout. The stub's failing status must
                ' therefore end the wait, not the timer.
                Assert.InRange(timer.ElapsedMilliseconds, 0, 400)
            End Sub)
    End Sub
End Class
