<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lstStatus = New System.Windows.Forms.ListBox
        Me.lblStatus = New dragonGL.dragonGL
        Me.btnDeviceConnection = New dragonGB.dragonGB
        Me.hsbServoDutyCycle = New dragonHSB.dragonHSB
        Me.lblServoDutyCycle = New dragonGL.dragonGL
        Me.txtServoDutyCycle = New System.Windows.Forms.TextBox
        Me.txtServoAcceleration = New System.Windows.Forms.TextBox
        Me.lblServoAcceleration = New dragonGL.dragonGL
        Me.hsbServoAcceleration = New dragonHSB.dragonHSB
        Me.rboServo0 = New System.Windows.Forms.RadioButton
        Me.rboServo1 = New System.Windows.Forms.RadioButton
        Me.rboServo2 = New System.Windows.Forms.RadioButton
        Me.grpServoSelect = New System.Windows.Forms.GroupBox
        Me.rboServo3 = New System.Windows.Forms.RadioButton
        Me.grpModeSelect = New System.Windows.Forms.GroupBox
        Me.btnPosition2 = New dragonGB.dragonGB
        Me.btnPosition3 = New dragonGB.dragonGB
        Me.rboRecallPosition = New System.Windows.Forms.RadioButton
        Me.btnPosition1 = New dragonGB.dragonGB
        Me.btnPosition0 = New dragonGB.dragonGB
        Me.rboStorePosition = New System.Windows.Forms.RadioButton
        Me.chkDisableServoAfterMove = New System.Windows.Forms.CheckBox
        Me.grpServoControl = New System.Windows.Forms.GroupBox
        Me.lblServoAccelerationMax = New dragonGL.dragonGL
        Me.lblServoDutyCycleMax = New dragonGL.dragonGL
        Me.lblServoAccelerationMin = New dragonGL.dragonGL
        Me.lblServoDutyCycleMin = New dragonGL.dragonGL
        Me.txtServoAccelerationMin = New System.Windows.Forms.TextBox
        Me.txtServoDutyCycleMin = New System.Windows.Forms.TextBox
        Me.txtServoAccelerationMax = New System.Windows.Forms.TextBox
        Me.txtServoDutyCycleMax = New System.Windows.Forms.TextBox
        Me.grpDodtInterlock = New System.Windows.Forms.GroupBox
        Me.btnDodtInterlockLogicHigh = New dragonGB.dragonGB
        Me.btnDodtInterlockLogicLow = New dragonGB.dragonGB
        Me.grpDigitalInputs = New System.Windows.Forms.GroupBox
        Me.txtInputState = New System.Windows.Forms.TextBox
        Me.lblJ6State = New System.Windows.Forms.Label
        Me.lblJ6 = New System.Windows.Forms.Label
        Me.lblJ5State = New System.Windows.Forms.Label
        Me.lblJ5 = New System.Windows.Forms.Label
        Me.grpStoredServoData = New System.Windows.Forms.GroupBox
        Me.txtServo3Acceleration = New System.Windows.Forms.TextBox
        Me.txtServo2Acceleration = New System.Windows.Forms.TextBox
        Me.txtServo1Acceleration = New System.Windows.Forms.TextBox
        Me.txtServo0Acceleration = New System.Windows.Forms.TextBox
        Me.txtServo3DutyCycle3 = New System.Windows.Forms.TextBox
        Me.txtServo2DutyCycle3 = New System.Windows.Forms.TextBox
        Me.txtServo1DutyCycle3 = New System.Windows.Forms.TextBox
        Me.txtServo0DutyCycle3 = New System.Windows.Forms.TextBox
        Me.txtServo3DutyCycle2 = New System.Windows.Forms.TextBox
        Me.txtServo2DutyCycle2 = New System.Windows.Forms.TextBox
        Me.txtServo1DutyCycle2 = New System.Windows.Forms.TextBox
        Me.txtServo0DutyCycle2 = New System.Windows.Forms.TextBox
        Me.txtServo3DutyCycle1 = New System.Windows.Forms.TextBox
        Me.txtServo2DutyCycle1 = New System.Windows.Forms.TextBox
        Me.txtServo1DutyCycle1 = New System.Windows.Forms.TextBox
        Me.txtServo0DutyCycle1 = New System.Windows.Forms.TextBox
        Me.txtServo3DutyCycle0 = New System.Windows.Forms.TextBox
        Me.txtServo2DutyCycle0 = New System.Windows.Forms.TextBox
        Me.txtServo1DutyCycle0 = New System.Windows.Forms.TextBox
        Me.lblServo3 = New dragonGL.dragonGL
        Me.lblServo2 = New dragonGL.dragonGL
        Me.lblServo1 = New dragonGL.dragonGL
        Me.lblAcceleration = New dragonGL.dragonGL
        Me.lblPosition3 = New dragonGL.dragonGL
        Me.lblPosition2 = New dragonGL.dragonGL
        Me.lblPosition1 = New dragonGL.dragonGL
        Me.lblPosition0 = New dragonGL.dragonGL
        Me.lblServo0 = New dragonGL.dragonGL
        Me.txtServo0DutyCycle0 = New System.Windows.Forms.TextBox
        Me.cboConnectionMethod = New System.Windows.Forms.ComboBox
        Me.tmrDigitalInputs = New System.Windows.Forms.Timer(Me.components)
        Me.rtbNotes = New System.Windows.Forms.RichTextBox
        Me.txtRepeatLast = New System.Windows.Forms.TextBox
        Me.lblRepeatLast = New dragonGL.dragonGL
        Me.txtRepeatDuration = New System.Windows.Forms.TextBox
        Me.lblRepeatDuration = New dragonGL.dragonGL
        Me.txtRepeatStart = New System.Windows.Forms.TextBox
        Me.txtRepeatCount = New System.Windows.Forms.TextBox
        Me.lblRepeatStart = New dragonGL.dragonGL
        Me.lblRepeatCount = New dragonGL.dragonGL
        Me.lblRepeatInterval = New dragonGL.dragonGL
        Me.numRepeatInterval = New System.Windows.Forms.NumericUpDown
        Me.lblCommand = New dragonGL.dragonGL
        Me.txtCommand = New System.Windows.Forms.TextBox
        Me.tmrRepeatInterval = New System.Windows.Forms.Timer(Me.components)
        Me.grpServoSelect.SuspendLayout()
        Me.grpModeSelect.SuspendLayout()
        Me.grpServoControl.SuspendLayout()
        Me.grpDodtInterlock.SuspendLayout()
        Me.grpDigitalInputs.SuspendLayout()
        Me.grpStoredServoData.SuspendLayout()
        CType(Me.numRepeatInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstStatus
        '
        Me.lstStatus.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(4, 28)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(454, 102)
        Me.lstStatus.TabIndex = 275
        '
        'lblStatus
        '
        Me.lblStatus.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblStatus.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblStatus.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblStatus.LabelText = "Status"
        Me.lblStatus.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Location = New System.Drawing.Point(4, 3)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(454, 24)
        Me.lblStatus.TabIndex = 276
        '
        'btnDeviceConnection
        '
        Me.btnDeviceConnection.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDeviceConnection.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnDeviceConnection.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnDeviceConnection.ButtonImage = Nothing
        Me.btnDeviceConnection.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeviceConnection.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnDeviceConnection.ButtonStateLock = False
        Me.btnDeviceConnection.ButtonText = "Connect"
        Me.btnDeviceConnection.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeviceConnection.Location = New System.Drawing.Point(4, 135)
        Me.btnDeviceConnection.Name = "btnDeviceConnection"
        Me.btnDeviceConnection.Size = New System.Drawing.Size(135, 24)
        Me.btnDeviceConnection.TabIndex = 362
        '
        'hsbServoDutyCycle
        '
        Me.hsbServoDutyCycle.CursorPosition = 0
        Me.hsbServoDutyCycle.CursorValue = 0
        Me.hsbServoDutyCycle.LargeChange = 0.01
        Me.hsbServoDutyCycle.Location = New System.Drawing.Point(52, 40)
        Me.hsbServoDutyCycle.Maximum = 0.249
        Me.hsbServoDutyCycle.Minimum = 0
        Me.hsbServoDutyCycle.Name = "hsbServoDutyCycle"
        Me.hsbServoDutyCycle.Size = New System.Drawing.Size(140, 20)
        Me.hsbServoDutyCycle.SmallChange = 0.001
        Me.hsbServoDutyCycle.TabIndex = 363
        Me.hsbServoDutyCycle.Value = 0
        '
        'lblServoDutyCycle
        '
        Me.lblServoDutyCycle.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoDutyCycle.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoDutyCycle.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoDutyCycle.LabelText = "Servo Position"
        Me.lblServoDutyCycle.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoDutyCycle.Location = New System.Drawing.Point(52, 19)
        Me.lblServoDutyCycle.Name = "lblServoDutyCycle"
        Me.lblServoDutyCycle.Size = New System.Drawing.Size(186, 20)
        Me.lblServoDutyCycle.TabIndex = 364
        '
        'txtServoDutyCycle
        '
        Me.txtServoDutyCycle.Location = New System.Drawing.Point(198, 40)
        Me.txtServoDutyCycle.Name = "txtServoDutyCycle"
        Me.txtServoDutyCycle.ReadOnly = True
        Me.txtServoDutyCycle.Size = New System.Drawing.Size(40, 20)
        Me.txtServoDutyCycle.TabIndex = 387
        Me.txtServoDutyCycle.Text = "0.000"
        '
        'txtServoAcceleration
        '
        Me.txtServoAcceleration.Location = New System.Drawing.Point(198, 87)
        Me.txtServoAcceleration.Name = "txtServoAcceleration"
        Me.txtServoAcceleration.ReadOnly = True
        Me.txtServoAcceleration.Size = New System.Drawing.Size(40, 20)
        Me.txtServoAcceleration.TabIndex = 395
        Me.txtServoAcceleration.Text = "0.000"
        '
        'lblServoAcceleration
        '
        Me.lblServoAcceleration.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoAcceleration.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoAcceleration.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoAcceleration.LabelText = "Servo Acceleration"
        Me.lblServoAcceleration.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoAcceleration.Location = New System.Drawing.Point(52, 66)
        Me.lblServoAcceleration.Name = "lblServoAcceleration"
        Me.lblServoAcceleration.Size = New System.Drawing.Size(189, 20)
        Me.lblServoAcceleration.TabIndex = 394
        '
        'hsbServoAcceleration
        '
        Me.hsbServoAcceleration.CursorPosition = 0
        Me.hsbServoAcceleration.CursorValue = 0
        Me.hsbServoAcceleration.LargeChange = 0.01
        Me.hsbServoAcceleration.Location = New System.Drawing.Point(52, 87)
        Me.hsbServoAcceleration.Maximum = 0.249
        Me.hsbServoAcceleration.Minimum = 0.001
        Me.hsbServoAcceleration.Name = "hsbServoAcceleration"
        Me.hsbServoAcceleration.Size = New System.Drawing.Size(140, 20)
        Me.hsbServoAcceleration.SmallChange = 0.001
        Me.hsbServoAcceleration.TabIndex = 393
        Me.hsbServoAcceleration.Value = 0.001
        '
        'rboServo0
        '
        Me.rboServo0.AutoSize = True
        Me.rboServo0.Checked = True
        Me.rboServo0.Location = New System.Drawing.Point(10, 19)
        Me.rboServo0.Name = "rboServo0"
        Me.rboServo0.Size = New System.Drawing.Size(62, 17)
        Me.rboServo0.TabIndex = 396
        Me.rboServo0.TabStop = True
        Me.rboServo0.Text = "Servo 0"
        Me.rboServo0.UseVisualStyleBackColor = True
        '
        'rboServo1
        '
        Me.rboServo1.AutoSize = True
        Me.rboServo1.Location = New System.Drawing.Point(10, 42)
        Me.rboServo1.Name = "rboServo1"
        Me.rboServo1.Size = New System.Drawing.Size(62, 17)
        Me.rboServo1.TabIndex = 397
        Me.rboServo1.Text = "Servo 1"
        Me.rboServo1.UseVisualStyleBackColor = True
        '
        'rboServo2
        '
        Me.rboServo2.AutoSize = True
        Me.rboServo2.Location = New System.Drawing.Point(10, 65)
        Me.rboServo2.Name = "rboServo2"
        Me.rboServo2.Size = New System.Drawing.Size(62, 17)
        Me.rboServo2.TabIndex = 398
        Me.rboServo2.Text = "Servo 2"
        Me.rboServo2.UseVisualStyleBackColor = True
        '
        'grpServoSelect
        '
        Me.grpServoSelect.Controls.Add(Me.rboServo3)
        Me.grpServoSelect.Controls.Add(Me.rboServo0)
        Me.grpServoSelect.Controls.Add(Me.rboServo2)
        Me.grpServoSelect.Controls.Add(Me.rboServo1)
        Me.grpServoSelect.Enabled = False
        Me.grpServoSelect.Location = New System.Drawing.Point(4, 186)
        Me.grpServoSelect.Name = "grpServoSelect"
        Me.grpServoSelect.Size = New System.Drawing.Size(85, 125)
        Me.grpServoSelect.TabIndex = 399
        Me.grpServoSelect.TabStop = False
        Me.grpServoSelect.Text = "Servo Select"
        '
        'rboServo3
        '
        Me.rboServo3.AutoSize = True
        Me.rboServo3.Location = New System.Drawing.Point(10, 88)
        Me.rboServo3.Name = "rboServo3"
        Me.rboServo3.Size = New System.Drawing.Size(62, 17)
        Me.rboServo3.TabIndex = 399
        Me.rboServo3.Text = "Servo 3"
        Me.rboServo3.UseVisualStyleBackColor = True
        '
        'grpModeSelect
        '
        Me.grpModeSelect.Controls.Add(Me.btnPosition2)
        Me.grpModeSelect.Controls.Add(Me.btnPosition3)
        Me.grpModeSelect.Controls.Add(Me.rboRecallPosition)
        Me.grpModeSelect.Controls.Add(Me.btnPosition1)
        Me.grpModeSelect.Controls.Add(Me.btnPosition0)
        Me.grpModeSelect.Controls.Add(Me.rboStorePosition)
        Me.grpModeSelect.Controls.Add(Me.chkDisableServoAfterMove)
        Me.grpModeSelect.Enabled = False
        Me.grpModeSelect.Location = New System.Drawing.Point(95, 186)
        Me.grpModeSelect.Name = "grpModeSelect"
        Me.grpModeSelect.Size = New System.Drawing.Size(201, 125)
        Me.grpModeSelect.TabIndex = 400
        Me.grpModeSelect.TabStop = False
        Me.grpModeSelect.Text = "Mode Select"
        '
        'btnPosition2
        '
        Me.btnPosition2.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPosition2.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnPosition2.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnPosition2.ButtonImage = Nothing
        Me.btnPosition2.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition2.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnPosition2.ButtonStateLock = False
        Me.btnPosition2.ButtonText = "Position 2"
        Me.btnPosition2.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition2.Location = New System.Drawing.Point(135, 67)
        Me.btnPosition2.Name = "btnPosition2"
        Me.btnPosition2.Size = New System.Drawing.Size(60, 24)
        Me.btnPosition2.TabIndex = 401
        '
        'btnPosition3
        '
        Me.btnPosition3.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPosition3.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnPosition3.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnPosition3.ButtonImage = Nothing
        Me.btnPosition3.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition3.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnPosition3.ButtonStateLock = False
        Me.btnPosition3.ButtonText = "Position 3"
        Me.btnPosition3.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition3.Location = New System.Drawing.Point(135, 95)
        Me.btnPosition3.Name = "btnPosition3"
        Me.btnPosition3.Size = New System.Drawing.Size(60, 24)
        Me.btnPosition3.TabIndex = 400
        '
        'rboRecallPosition
        '
        Me.rboRecallPosition.AutoSize = True
        Me.rboRecallPosition.Checked = True
        Me.rboRecallPosition.Location = New System.Drawing.Point(10, 42)
        Me.rboRecallPosition.Name = "rboRecallPosition"
        Me.rboRecallPosition.Size = New System.Drawing.Size(95, 17)
        Me.rboRecallPosition.TabIndex = 397
        Me.rboRecallPosition.TabStop = True
        Me.rboRecallPosition.Text = "Recall Position"
        Me.rboRecallPosition.UseVisualStyleBackColor = True
        '
        'btnPosition1
        '
        Me.btnPosition1.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPosition1.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnPosition1.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnPosition1.ButtonImage = Nothing
        Me.btnPosition1.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition1.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnPosition1.ButtonStateLock = False
        Me.btnPosition1.ButtonText = "Position 1"
        Me.btnPosition1.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition1.Location = New System.Drawing.Point(135, 39)
        Me.btnPosition1.Name = "btnPosition1"
        Me.btnPosition1.Size = New System.Drawing.Size(60, 24)
        Me.btnPosition1.TabIndex = 399
        '
        'btnPosition0
        '
        Me.btnPosition0.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPosition0.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnPosition0.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnPosition0.ButtonImage = Nothing
        Me.btnPosition0.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition0.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnPosition0.ButtonStateLock = False
        Me.btnPosition0.ButtonText = "Position 0"
        Me.btnPosition0.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPosition0.Location = New System.Drawing.Point(135, 11)
        Me.btnPosition0.Name = "btnPosition0"
        Me.btnPosition0.Size = New System.Drawing.Size(60, 24)
        Me.btnPosition0.TabIndex = 398
        '
        'rboStorePosition
        '
        Me.rboStorePosition.AutoSize = True
        Me.rboStorePosition.Location = New System.Drawing.Point(10, 19)
        Me.rboStorePosition.Name = "rboStorePosition"
        Me.rboStorePosition.Size = New System.Drawing.Size(90, 17)
        Me.rboStorePosition.TabIndex = 396
        Me.rboStorePosition.Text = "Store Position"
        Me.rboStorePosition.UseVisualStyleBackColor = True
        '
        'chkDisableServoAfterMove
        '
        Me.chkDisableServoAfterMove.AutoSize = True
        Me.chkDisableServoAfterMove.Checked = True
        Me.chkDisableServoAfterMove.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisableServoAfterMove.Location = New System.Drawing.Point(10, 66)
        Me.chkDisableServoAfterMove.Name = "chkDisableServoAfterMove"
        Me.chkDisableServoAfterMove.Size = New System.Drawing.Size(116, 17)
        Me.chkDisableServoAfterMove.TabIndex = 404
        Me.chkDisableServoAfterMove.Text = "Disable After Move"
        Me.chkDisableServoAfterMove.UseVisualStyleBackColor = True
        '
        'grpServoControl
        '
        Me.grpServoControl.Controls.Add(Me.lblServoAccelerationMax)
        Me.grpServoControl.Controls.Add(Me.lblServoDutyCycleMax)
        Me.grpServoControl.Controls.Add(Me.lblServoAccelerationMin)
        Me.grpServoControl.Controls.Add(Me.lblServoDutyCycleMin)
        Me.grpServoControl.Controls.Add(Me.txtServoAccelerationMin)
        Me.grpServoControl.Controls.Add(Me.txtServoDutyCycleMin)
        Me.grpServoControl.Controls.Add(Me.txtServoAccelerationMax)
        Me.grpServoControl.Controls.Add(Me.txtServoDutyCycleMax)
        Me.grpServoControl.Controls.Add(Me.lblServoDutyCycle)
        Me.grpServoControl.Controls.Add(Me.hsbServoDutyCycle)
        Me.grpServoControl.Controls.Add(Me.txtServoDutyCycle)
        Me.grpServoControl.Controls.Add(Me.hsbServoAcceleration)
        Me.grpServoControl.Controls.Add(Me.txtServoAcceleration)
        Me.grpServoControl.Controls.Add(Me.lblServoAcceleration)
        Me.grpServoControl.Enabled = False
        Me.grpServoControl.Location = New System.Drawing.Point(4, 317)
        Me.grpServoControl.Name = "grpServoControl"
        Me.grpServoControl.Size = New System.Drawing.Size(292, 115)
        Me.grpServoControl.TabIndex = 401
        Me.grpServoControl.TabStop = False
        Me.grpServoControl.Text = "Servo Control"
        '
        'lblServoAccelerationMax
        '
        Me.lblServoAccelerationMax.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoAccelerationMax.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoAccelerationMax.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoAccelerationMax.LabelText = "Max"
        Me.lblServoAccelerationMax.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoAccelerationMax.Location = New System.Drawing.Point(244, 66)
        Me.lblServoAccelerationMax.Name = "lblServoAccelerationMax"
        Me.lblServoAccelerationMax.Size = New System.Drawing.Size(40, 20)
        Me.lblServoAccelerationMax.TabIndex = 403
        '
        'lblServoDutyCycleMax
        '
        Me.lblServoDutyCycleMax.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoDutyCycleMax.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoDutyCycleMax.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoDutyCycleMax.LabelText = "Max"
        Me.lblServoDutyCycleMax.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoDutyCycleMax.Location = New System.Drawing.Point(244, 19)
        Me.lblServoDutyCycleMax.Name = "lblServoDutyCycleMax"
        Me.lblServoDutyCycleMax.Size = New System.Drawing.Size(40, 20)
        Me.lblServoDutyCycleMax.TabIndex = 402
        '
        'lblServoAccelerationMin
        '
        Me.lblServoAccelerationMin.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoAccelerationMin.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoAccelerationMin.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoAccelerationMin.LabelText = "Min"
        Me.lblServoAccelerationMin.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoAccelerationMin.Location = New System.Drawing.Point(6, 66)
        Me.lblServoAccelerationMin.Name = "lblServoAccelerationMin"
        Me.lblServoAccelerationMin.Size = New System.Drawing.Size(40, 20)
        Me.lblServoAccelerationMin.TabIndex = 401
        '
        'lblServoDutyCycleMin
        '
        Me.lblServoDutyCycleMin.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServoDutyCycleMin.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServoDutyCycleMin.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServoDutyCycleMin.LabelText = "Min"
        Me.lblServoDutyCycleMin.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServoDutyCycleMin.Location = New System.Drawing.Point(6, 19)
        Me.lblServoDutyCycleMin.Name = "lblServoDutyCycleMin"
        Me.lblServoDutyCycleMin.Size = New System.Drawing.Size(40, 20)
        Me.lblServoDutyCycleMin.TabIndex = 400
        '
        'txtServoAccelerationMin
        '
        Me.txtServoAccelerationMin.Location = New System.Drawing.Point(6, 87)
        Me.txtServoAccelerationMin.Name = "txtServoAccelerationMin"
        Me.txtServoAccelerationMin.ReadOnly = True
        Me.txtServoAccelerationMin.Size = New System.Drawing.Size(40, 20)
        Me.txtServoAccelerationMin.TabIndex = 399
        Me.txtServoAccelerationMin.Text = "0.000"
        '
        'txtServoDutyCycleMin
        '
        Me.txtServoDutyCycleMin.Location = New System.Drawing.Point(6, 40)
        Me.txtServoDutyCycleMin.Name = "txtServoDutyCycleMin"
        Me.txtServoDutyCycleMin.ReadOnly = True
        Me.txtServoDutyCycleMin.Size = New System.Drawing.Size(40, 20)
        Me.txtServoDutyCycleMin.TabIndex = 398
        Me.txtServoDutyCycleMin.Text = "0.000"
        '
        'txtServoAccelerationMax
        '
        Me.txtServoAccelerationMax.Location = New System.Drawing.Point(244, 87)
        Me.txtServoAccelerationMax.Name = "txtServoAccelerationMax"
        Me.txtServoAccelerationMax.ReadOnly = True
        Me.txtServoAccelerationMax.Size = New System.Drawing.Size(40, 20)
        Me.txtServoAccelerationMax.TabIndex = 397
        Me.txtServoAccelerationMax.Text = "0.000"
        '
        'txtServoDutyCycleMax
        '
        Me.txtServoDutyCycleMax.Location = New System.Drawing.Point(244, 40)
        Me.txtServoDutyCycleMax.Name = "txtServoDutyCycleMax"
        Me.txtServoDutyCycleMax.ReadOnly = True
        Me.txtServoDutyCycleMax.Size = New System.Drawing.Size(40, 20)
        Me.txtServoDutyCycleMax.TabIndex = 396
        Me.txtServoDutyCycleMax.Text = "0.000"
        '
        'grpDodtInterlock
        '
        Me.grpDodtInterlock.Controls.Add(Me.btnDodtInterlockLogicHigh)
        Me.grpDodtInterlock.Controls.Add(Me.btnDodtInterlockLogicLow)
        Me.grpDodtInterlock.Enabled = False
        Me.grpDodtInterlock.Location = New System.Drawing.Point(4, 593)
        Me.grpDodtInterlock.Name = "grpDodtInterlock"
        Me.grpDodtInterlock.Size = New System.Drawing.Size(226, 76)
        Me.grpDodtInterlock.TabIndex = 402
        Me.grpDodtInterlock.TabStop = False
        Me.grpDodtInterlock.Text = "Dodt Interlock (J8)"
        '
        'btnDodtInterlockLogicHigh
        '
        Me.btnDodtInterlockLogicHigh.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDodtInterlockLogicHigh.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnDodtInterlockLogicHigh.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnDodtInterlockLogicHigh.ButtonImage = Nothing
        Me.btnDodtInterlockLogicHigh.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDodtInterlockLogicHigh.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnDodtInterlockLogicHigh.ButtonStateLock = False
        Me.btnDodtInterlockLogicHigh.ButtonText = "Logic High (Lamphouse Disable)"
        Me.btnDodtInterlockLogicHigh.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDodtInterlockLogicHigh.Location = New System.Drawing.Point(19, 46)
        Me.btnDodtInterlockLogicHigh.Name = "btnDodtInterlockLogicHigh"
        Me.btnDodtInterlockLogicHigh.Size = New System.Drawing.Size(186, 24)
        Me.btnDodtInterlockLogicHigh.TabIndex = 403
        '
        'btnDodtInterlockLogicLow
        '
        Me.btnDodtInterlockLogicLow.ButtonFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDodtInterlockLogicLow.ButtonGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.btnDodtInterlockLogicLow.ButtonGradientColor2 = System.Drawing.Color.LightGray
        Me.btnDodtInterlockLogicLow.ButtonImage = Nothing
        Me.btnDodtInterlockLogicLow.ButtonImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDodtInterlockLogicLow.ButtonState = dragonGB.dragonGB.States.Off
        Me.btnDodtInterlockLogicLow.ButtonStateLock = False
        Me.btnDodtInterlockLogicLow.ButtonText = "Logic Low (Lamphouse Enable)"
        Me.btnDodtInterlockLogicLow.ButtonTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDodtInterlockLogicLow.Location = New System.Drawing.Point(19, 17)
        Me.btnDodtInterlockLogicLow.Name = "btnDodtInterlockLogicLow"
        Me.btnDodtInterlockLogicLow.Size = New System.Drawing.Size(186, 24)
        Me.btnDodtInterlockLogicLow.TabIndex = 402
        '
        'grpDigitalInputs
        '
        Me.grpDigitalInputs.Controls.Add(Me.txtInputState)
        Me.grpDigitalInputs.Controls.Add(Me.lblJ6State)
        Me.grpDigitalInputs.Controls.Add(Me.lblJ6)
        Me.grpDigitalInputs.Controls.Add(Me.lblJ5State)
        Me.grpDigitalInputs.Controls.Add(Me.lblJ5)
        Me.grpDigitalInputs.Enabled = False
        Me.grpDigitalInputs.Location = New System.Drawing.Point(236, 593)
        Me.grpDigitalInputs.Name = "grpDigitalInputs"
        Me.grpDigitalInputs.Size = New System.Drawing.Size(222, 76)
        Me.grpDigitalInputs.TabIndex = 403
        Me.grpDigitalInputs.TabStop = False
        Me.grpDigitalInputs.Text = "Digital Inputs"
        '
        'txtInputState
        '
        Me.txtInputState.Location = New System.Drawing.Point(6, 50)
        Me.txtInputState.Name = "txtInputState"
        Me.txtInputState.ReadOnly = True
        Me.txtInputState.Size = New System.Drawing.Size(210, 20)
        Me.txtInputState.TabIndex = 430
        Me.txtInputState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblJ6State
        '
        Me.lblJ6State.AutoSize = True
        Me.lblJ6State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ6State.Location = New System.Drawing.Point(167, 32)
        Me.lblJ6State.Name = "lblJ6State"
        Me.lblJ6State.Size = New System.Drawing.Size(13, 13)
        Me.lblJ6State.TabIndex = 5
        Me.lblJ6State.Text = "0"
        '
        'lblJ6
        '
        Me.lblJ6.AutoSize = True
        Me.lblJ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ6.Location = New System.Drawing.Point(19, 32)
        Me.lblJ6.Name = "lblJ6"
        Me.lblJ6.Size = New System.Drawing.Size(151, 13)
        Me.lblJ6.TabIndex = 4
        Me.lblJ6.Text = "Dodt mirror / mode switch (J6):"
        '
        'lblJ5State
        '
        Me.lblJ5State.AutoSize = True
        Me.lblJ5State.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ5State.Location = New System.Drawing.Point(138, 17)
        Me.lblJ5State.Name = "lblJ5State"
        Me.lblJ5State.Size = New System.Drawing.Size(13, 13)
        Me.lblJ5State.TabIndex = 3
        Me.lblJ5State.Text = "0"
        '
        'lblJ5
        '
        Me.lblJ5.AutoSize = True
        Me.lblJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ5.Location = New System.Drawing.Point(19, 17)
        Me.lblJ5.Name = "lblJ5"
        Me.lblJ5.Size = New System.Drawing.Size(122, 13)
        Me.lblJ5.TabIndex = 2
        Me.lblJ5.Text = "Scanhead interlock (J5):"
        '
        'grpStoredServoData
        '
        Me.grpStoredServoData.Controls.Add(Me.txtServo3Acceleration)
        Me.grpStoredServoData.Controls.Add(Me.txtServo2Acceleration)
        Me.grpStoredServoData.Controls.Add(Me.txtServo1Acceleration)
        Me.grpStoredServoData.Controls.Add(Me.txtServo0Acceleration)
        Me.grpStoredServoData.Controls.Add(Me.txtServo3DutyCycle3)
        Me.grpStoredServoData.Controls.Add(Me.txtServo2DutyCycle3)
        Me.grpStoredServoData.Controls.Add(Me.txtServo1DutyCycle3)
        Me.grpStoredServoData.Controls.Add(Me.txtServo0DutyCycle3)
        Me.grpStoredServoData.Controls.Add(Me.txtServo3DutyCycle2)
        Me.grpStoredServoData.Controls.Add(Me.txtServo2DutyCycle2)
        Me.grpStoredServoData.Controls.Add(Me.txtServo1DutyCycle2)
        Me.grpStoredServoData.Controls.Add(Me.txtServo0DutyCycle2)
        Me.grpStoredServoData.Controls.Add(Me.txtServo3DutyCycle1)
        Me.grpStoredServoData.Controls.Add(Me.txtServo2DutyCycle1)
        Me.grpStoredServoData.Controls.Add(Me.txtServo1DutyCycle1)
        Me.grpStoredServoData.Controls.Add(Me.txtServo0DutyCycle1)
        Me.grpStoredServoData.Controls.Add(Me.txtServo3DutyCycle0)
        Me.grpStoredServoData.Controls.Add(Me.txtServo2DutyCycle0)
        Me.grpStoredServoData.Controls.Add(Me.txtServo1DutyCycle0)
        Me.grpStoredServoData.Controls.Add(Me.lblServo3)
        Me.grpStoredServoData.Controls.Add(Me.lblServo2)
        Me.grpStoredServoData.Controls.Add(Me.lblServo1)
        Me.grpStoredServoData.Controls.Add(Me.lblAcceleration)
        Me.grpStoredServoData.Controls.Add(Me.lblPosition3)
        Me.grpStoredServoData.Controls.Add(Me.lblPosition2)
        Me.grpStoredServoData.Controls.Add(Me.lblPosition1)
        Me.grpStoredServoData.Controls.Add(Me.lblPosition0)
        Me.grpStoredServoData.Controls.Add(Me.lblServo0)
        Me.grpStoredServoData.Controls.Add(Me.txtServo0DutyCycle0)
        Me.grpStoredServoData.Enabled = False
        Me.grpStoredServoData.Location = New System.Drawing.Point(4, 438)
        Me.grpStoredServoData.Name = "grpStoredServoData"
        Me.grpStoredServoData.Size = New System.Drawing.Size(454, 149)
        Me.grpStoredServoData.TabIndex = 404
        Me.grpStoredServoData.TabStop = False
        Me.grpStoredServoData.Text = "Stored Servo Data"
        '
        'txtServo3Acceleration
        '
        Me.txtServo3Acceleration.Location = New System.Drawing.Point(364, 121)
        Me.txtServo3Acceleration.Name = "txtServo3Acceleration"
        Me.txtServo3Acceleration.ReadOnly = True
        Me.txtServo3Acceleration.Size = New System.Drawing.Size(70, 20)
        Me.txtServo3Acceleration.TabIndex = 429
        Me.txtServo3Acceleration.Text = "0.000"
        Me.txtServo3Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo2Acceleration
        '
        Me.txtServo2Acceleration.Location = New System.Drawing.Point(364, 97)
        Me.txtServo2Acceleration.Name = "txtServo2Acceleration"
        Me.txtServo2Acceleration.ReadOnly = True
        Me.txtServo2Acceleration.Size = New System.Drawing.Size(70, 20)
        Me.txtServo2Acceleration.TabIndex = 428
        Me.txtServo2Acceleration.Text = "0.000"
        Me.txtServo2Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo1Acceleration
        '
        Me.txtServo1Acceleration.Location = New System.Drawing.Point(364, 71)
        Me.txtServo1Acceleration.Name = "txtServo1Acceleration"
        Me.txtServo1Acceleration.ReadOnly = True
        Me.txtServo1Acceleration.Size = New System.Drawing.Size(70, 20)
        Me.txtServo1Acceleration.TabIndex = 427
        Me.txtServo1Acceleration.Text = "0.000"
        Me.txtServo1Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo0Acceleration
        '
        Me.txtServo0Acceleration.Location = New System.Drawing.Point(364, 45)
        Me.txtServo0Acceleration.Name = "txtServo0Acceleration"
        Me.txtServo0Acceleration.ReadOnly = True
        Me.txtServo0Acceleration.Size = New System.Drawing.Size(70, 20)
        Me.txtServo0Acceleration.TabIndex = 426
        Me.txtServo0Acceleration.Text = "0.000"
        Me.txtServo0Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo3DutyCycle3
        '
        Me.txtServo3DutyCycle3.Location = New System.Drawing.Point(298, 121)
        Me.txtServo3DutyCycle3.Name = "txtServo3DutyCycle3"
        Me.txtServo3DutyCycle3.ReadOnly = True
        Me.txtServo3DutyCycle3.Size = New System.Drawing.Size(60, 20)
        Me.txtServo3DutyCycle3.TabIndex = 425
        Me.txtServo3DutyCycle3.Text = "0.000"
        Me.txtServo3DutyCycle3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo2DutyCycle3
        '
        Me.txtServo2DutyCycle3.Location = New System.Drawing.Point(298, 97)
        Me.txtServo2DutyCycle3.Name = "txtServo2DutyCycle3"
        Me.txtServo2DutyCycle3.ReadOnly = True
        Me.txtServo2DutyCycle3.Size = New System.Drawing.Size(60, 20)
        Me.txtServo2DutyCycle3.TabIndex = 424
        Me.txtServo2DutyCycle3.Text = "0.000"
        Me.txtServo2DutyCycle3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo1DutyCycle3
        '
        Me.txtServo1DutyCycle3.Location = New System.Drawing.Point(298, 71)
        Me.txtServo1DutyCycle3.Name = "txtServo1DutyCycle3"
        Me.txtServo1DutyCycle3.ReadOnly = True
        Me.txtServo1DutyCycle3.Size = New System.Drawing.Size(60, 20)
        Me.txtServo1DutyCycle3.TabIndex = 423
        Me.txtServo1DutyCycle3.Text = "0.000"
        Me.txtServo1DutyCycle3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo0DutyCycle3
        '
        Me.txtServo0DutyCycle3.Location = New System.Drawing.Point(298, 45)
        Me.txtServo0DutyCycle3.Name = "txtServo0DutyCycle3"
        Me.txtServo0DutyCycle3.ReadOnly = True
        Me.txtServo0DutyCycle3.Size = New System.Drawing.Size(60, 20)
        Me.txtServo0DutyCycle3.TabIndex = 422
        Me.txtServo0DutyCycle3.Text = "0.000"
        Me.txtServo0DutyCycle3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo3DutyCycle2
        '
        Me.txtServo3DutyCycle2.Location = New System.Drawing.Point(232, 121)
        Me.txtServo3DutyCycle2.Name = "txtServo3DutyCycle2"
        Me.txtServo3DutyCycle2.ReadOnly = True
        Me.txtServo3DutyCycle2.Size = New System.Drawing.Size(60, 20)
        Me.txtServo3DutyCycle2.TabIndex = 421
        Me.txtServo3DutyCycle2.Text = "0.000"
        Me.txtServo3DutyCycle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo2DutyCycle2
        '
        Me.txtServo2DutyCycle2.Location = New System.Drawing.Point(232, 97)
        Me.txtServo2DutyCycle2.Name = "txtServo2DutyCycle2"
        Me.txtServo2DutyCycle2.ReadOnly = True
        Me.txtServo2DutyCycle2.Size = New System.Drawing.Size(60, 20)
        Me.txtServo2DutyCycle2.TabIndex = 420
        Me.txtServo2DutyCycle2.Text = "0.000"
        Me.txtServo2DutyCycle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo1DutyCycle2
        '
        Me.txtServo1DutyCycle2.Location = New System.Drawing.Point(232, 71)
        Me.txtServo1DutyCycle2.Name = "txtServo1DutyCycle2"
        Me.txtServo1DutyCycle2.ReadOnly = True
        Me.txtServo1DutyCycle2.Size = New System.Drawing.Size(60, 20)
        Me.txtServo1DutyCycle2.TabIndex = 419
        Me.txtServo1DutyCycle2.Text = "0.000"
        Me.txtServo1DutyCycle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo0DutyCycle2
        '
        Me.txtServo0DutyCycle2.Location = New System.Drawing.Point(232, 45)
        Me.txtServo0DutyCycle2.Name = "txtServo0DutyCycle2"
        Me.txtServo0DutyCycle2.ReadOnly = True
        Me.txtServo0DutyCycle2.Size = New System.Drawing.Size(60, 20)
        Me.txtServo0DutyCycle2.TabIndex = 418
        Me.txtServo0DutyCycle2.Text = "0.000"
        Me.txtServo0DutyCycle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo3DutyCycle1
        '
        Me.txtServo3DutyCycle1.Location = New System.Drawing.Point(166, 121)
        Me.txtServo3DutyCycle1.Name = "txtServo3DutyCycle1"
        Me.txtServo3DutyCycle1.ReadOnly = True
        Me.txtServo3DutyCycle1.Size = New System.Drawing.Size(60, 20)
        Me.txtServo3DutyCycle1.TabIndex = 417
        Me.txtServo3DutyCycle1.Text = "0.000"
        Me.txtServo3DutyCycle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo2DutyCycle1
        '
        Me.txtServo2DutyCycle1.Location = New System.Drawing.Point(166, 97)
        Me.txtServo2DutyCycle1.Name = "txtServo2DutyCycle1"
        Me.txtServo2DutyCycle1.ReadOnly = True
        Me.txtServo2DutyCycle1.Size = New System.Drawing.Size(60, 20)
        Me.txtServo2DutyCycle1.TabIndex = 416
        Me.txtServo2DutyCycle1.Text = "0.000"
        Me.txtServo2DutyCycle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo1DutyCycle1
        '
        Me.txtServo1DutyCycle1.Location = New System.Drawing.Point(166, 71)
        Me.txtServo1DutyCycle1.Name = "txtServo1DutyCycle1"
        Me.txtServo1DutyCycle1.ReadOnly = True
        Me.txtServo1DutyCycle1.Size = New System.Drawing.Size(60, 20)
        Me.txtServo1DutyCycle1.TabIndex = 415
        Me.txtServo1DutyCycle1.Text = "0.000"
        Me.txtServo1DutyCycle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo0DutyCycle1
        '
        Me.txtServo0DutyCycle1.Location = New System.Drawing.Point(166, 45)
        Me.txtServo0DutyCycle1.Name = "txtServo0DutyCycle1"
        Me.txtServo0DutyCycle1.ReadOnly = True
        Me.txtServo0DutyCycle1.Size = New System.Drawing.Size(60, 20)
        Me.txtServo0DutyCycle1.TabIndex = 414
        Me.txtServo0DutyCycle1.Text = "0.000"
        Me.txtServo0DutyCycle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo3DutyCycle0
        '
        Me.txtServo3DutyCycle0.Location = New System.Drawing.Point(100, 121)
        Me.txtServo3DutyCycle0.Name = "txtServo3DutyCycle0"
        Me.txtServo3DutyCycle0.ReadOnly = True
        Me.txtServo3DutyCycle0.Size = New System.Drawing.Size(60, 20)
        Me.txtServo3DutyCycle0.TabIndex = 413
        Me.txtServo3DutyCycle0.Text = "0.000"
        Me.txtServo3DutyCycle0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo2DutyCycle0
        '
        Me.txtServo2DutyCycle0.Location = New System.Drawing.Point(100, 97)
        Me.txtServo2DutyCycle0.Name = "txtServo2DutyCycle0"
        Me.txtServo2DutyCycle0.ReadOnly = True
        Me.txtServo2DutyCycle0.Size = New System.Drawing.Size(60, 20)
        Me.txtServo2DutyCycle0.TabIndex = 412
        Me.txtServo2DutyCycle0.Text = "0.000"
        Me.txtServo2DutyCycle0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtServo1DutyCycle0
        '
        Me.txtServo1DutyCycle0.Location = New System.Drawing.Point(100, 71)
        Me.txtServo1DutyCycle0.Name = "txtServo1DutyCycle0"
        Me.txtServo1DutyCycle0.ReadOnly = True
        Me.txtServo1DutyCycle0.Size = New System.Drawing.Size(60, 20)
        Me.txtServo1DutyCycle0.TabIndex = 411
        Me.txtServo1DutyCycle0.Text = "0.000"
        Me.txtServo1DutyCycle0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblServo3
        '
        Me.lblServo3.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServo3.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServo3.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServo3.LabelText = "Servo 3"
        Me.lblServo3.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServo3.Location = New System.Drawing.Point(6, 123)
        Me.lblServo3.Name = "lblServo3"
        Me.lblServo3.Size = New System.Drawing.Size(88, 20)
        Me.lblServo3.TabIndex = 410
        '
        'lblServo2
        '
        Me.lblServo2.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServo2.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServo2.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServo2.LabelText = "Servo 2"
        Me.lblServo2.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServo2.Location = New System.Drawing.Point(6, 97)
        Me.lblServo2.Name = "lblServo2"
        Me.lblServo2.Size = New System.Drawing.Size(88, 20)
        Me.lblServo2.TabIndex = 409
        '
        'lblServo1
        '
        Me.lblServo1.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServo1.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServo1.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServo1.LabelText = "Servo 1"
        Me.lblServo1.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServo1.Location = New System.Drawing.Point(6, 71)
        Me.lblServo1.Name = "lblServo1"
        Me.lblServo1.Size = New System.Drawing.Size(88, 20)
        Me.lblServo1.TabIndex = 408
        '
        'lblAcceleration
        '
        Me.lblAcceleration.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAcceleration.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblAcceleration.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblAcceleration.LabelText = "Acceleration"
        Me.lblAcceleration.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAcceleration.Location = New System.Drawing.Point(364, 19)
        Me.lblAcceleration.Name = "lblAcceleration"
        Me.lblAcceleration.Size = New System.Drawing.Size(70, 20)
        Me.lblAcceleration.TabIndex = 407
        '
        'lblPosition3
        '
        Me.lblPosition3.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPosition3.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblPosition3.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblPosition3.LabelText = "Position 3"
        Me.lblPosition3.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPosition3.Location = New System.Drawing.Point(298, 19)
        Me.lblPosition3.Name = "lblPosition3"
        Me.lblPosition3.Size = New System.Drawing.Size(60, 20)
        Me.lblPosition3.TabIndex = 406
        '
        'lblPosition2
        '
        Me.lblPosition2.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPosition2.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblPosition2.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblPosition2.LabelText = "Position 2"
        Me.lblPosition2.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPosition2.Location = New System.Drawing.Point(232, 19)
        Me.lblPosition2.Name = "lblPosition2"
        Me.lblPosition2.Size = New System.Drawing.Size(60, 20)
        Me.lblPosition2.TabIndex = 405
        '
        'lblPosition1
        '
        Me.lblPosition1.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPosition1.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblPosition1.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblPosition1.LabelText = "Position 1"
        Me.lblPosition1.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPosition1.Location = New System.Drawing.Point(166, 19)
        Me.lblPosition1.Name = "lblPosition1"
        Me.lblPosition1.Size = New System.Drawing.Size(60, 20)
        Me.lblPosition1.TabIndex = 404
        '
        'lblPosition0
        '
        Me.lblPosition0.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPosition0.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblPosition0.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblPosition0.LabelText = "Position 0"
        Me.lblPosition0.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPosition0.Location = New System.Drawing.Point(100, 19)
        Me.lblPosition0.Name = "lblPosition0"
        Me.lblPosition0.Size = New System.Drawing.Size(60, 20)
        Me.lblPosition0.TabIndex = 403
        '
        'lblServo0
        '
        Me.lblServo0.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblServo0.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblServo0.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblServo0.LabelText = "Servo 0"
        Me.lblServo0.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblServo0.Location = New System.Drawing.Point(6, 45)
        Me.lblServo0.Name = "lblServo0"
        Me.lblServo0.Size = New System.Drawing.Size(88, 20)
        Me.lblServo0.TabIndex = 402
        '
        'txtServo0DutyCycle0
        '
        Me.txtServo0DutyCycle0.Location = New System.Drawing.Point(100, 45)
        Me.txtServo0DutyCycle0.Name = "txtServo0DutyCycle0"
        Me.txtServo0DutyCycle0.ReadOnly = True
        Me.txtServo0DutyCycle0.Size = New System.Drawing.Size(60, 20)
        Me.txtServo0DutyCycle0.TabIndex = 401
        Me.txtServo0DutyCycle0.Text = "0.000"
        Me.txtServo0DutyCycle0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboConnectionMethod
        '
        Me.cboConnectionMethod.FormattingEnabled = True
        Me.cboConnectionMethod.Items.AddRange(New Object() {"USB Device 0", "USB Device 1", "USB Device 2", "USB Device 3", "DLP-2232PB B", "QUAD_SERVO_0 B", "DODT_DETECTOR_0 B"})
        Me.cboConnectionMethod.Location = New System.Drawing.Point(4, 159)
        Me.cboConnectionMethod.Name = "cboConnectionMethod"
        Me.cboConnectionMethod.Size = New System.Drawing.Size(135, 21)
        Me.cboConnectionMethod.TabIndex = 595
        '
        'tmrDigitalInputs
        '
        Me.tmrDigitalInputs.Interval = 1000
        '
        'rtbNotes
        '
        Me.rtbNotes.Location = New System.Drawing.Point(4, 675)
        Me.rtbNotes.Name = "rtbNotes"
        Me.rtbNotes.ReadOnly = True
        Me.rtbNotes.Size = New System.Drawing.Size(454, 205)
        Me.rtbNotes.TabIndex = 596
        Me.rtbNotes.Text = resources.GetString("rtbNotes.Text")
        '
        'txtRepeatLast
        '
        Me.txtRepeatLast.Location = New System.Drawing.Point(302, 362)
        Me.txtRepeatLast.Name = "txtRepeatLast"
        Me.txtRepeatLast.ReadOnly = True
        Me.txtRepeatLast.Size = New System.Drawing.Size(156, 20)
        Me.txtRepeatLast.TabIndex = 638
        Me.txtRepeatLast.Text = "0"
        '
        'lblRepeatLast
        '
        Me.lblRepeatLast.Enabled = False
        Me.lblRepeatLast.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepeatLast.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblRepeatLast.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblRepeatLast.LabelText = "Last"
        Me.lblRepeatLast.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRepeatLast.Location = New System.Drawing.Point(302, 338)
        Me.lblRepeatLast.Name = "lblRepeatLast"
        Me.lblRepeatLast.Size = New System.Drawing.Size(156, 23)
        Me.lblRepeatLast.TabIndex = 637
        '
        'txtRepeatDuration
        '
        Me.txtRepeatDuration.Location = New System.Drawing.Point(302, 411)
        Me.txtRepeatDuration.Name = "txtRepeatDuration"
        Me.txtRepeatDuration.ReadOnly = True
        Me.txtRepeatDuration.Size = New System.Drawing.Size(156, 20)
        Me.txtRepeatDuration.TabIndex = 636
        Me.txtRepeatDuration.Text = "0"
        '
        'lblRepeatDuration
        '
        Me.lblRepeatDuration.Enabled = False
        Me.lblRepeatDuration.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepeatDuration.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblRepeatDuration.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblRepeatDuration.LabelText = "Duration [s]"
        Me.lblRepeatDuration.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRepeatDuration.Location = New System.Drawing.Point(302, 387)
        Me.lblRepeatDuration.Name = "lblRepeatDuration"
        Me.lblRepeatDuration.Size = New System.Drawing.Size(156, 23)
        Me.lblRepeatDuration.TabIndex = 635
        '
        'txtRepeatStart
        '
        Me.txtRepeatStart.Location = New System.Drawing.Point(302, 313)
        Me.txtRepeatStart.Name = "txtRepeatStart"
        Me.txtRepeatStart.ReadOnly = True
        Me.txtRepeatStart.Size = New System.Drawing.Size(156, 20)
        Me.txtRepeatStart.TabIndex = 634
        Me.txtRepeatStart.Text = "0"
        '
        'txtRepeatCount
        '
        Me.txtRepeatCount.Location = New System.Drawing.Point(302, 264)
        Me.txtRepeatCount.Name = "txtRepeatCount"
        Me.txtRepeatCount.ReadOnly = True
        Me.txtRepeatCount.Size = New System.Drawing.Size(156, 20)
        Me.txtRepeatCount.TabIndex = 633
        Me.txtRepeatCount.Text = "0"
        '
        'lblRepeatStart
        '
        Me.lblRepeatStart.Enabled = False
        Me.lblRepeatStart.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepeatStart.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblRepeatStart.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblRepeatStart.LabelText = "Start"
        Me.lblRepeatStart.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRepeatStart.Location = New System.Drawing.Point(302, 289)
        Me.lblRepeatStart.Name = "lblRepeatStart"
        Me.lblRepeatStart.Size = New System.Drawing.Size(156, 23)
        Me.lblRepeatStart.TabIndex = 632
        '
        'lblRepeatCount
        '
        Me.lblRepeatCount.Enabled = False
        Me.lblRepeatCount.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepeatCount.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblRepeatCount.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblRepeatCount.LabelText = "Count"
        Me.lblRepeatCount.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRepeatCount.Location = New System.Drawing.Point(302, 240)
        Me.lblRepeatCount.Name = "lblRepeatCount"
        Me.lblRepeatCount.Size = New System.Drawing.Size(156, 23)
        Me.lblRepeatCount.TabIndex = 631
        '
        'lblRepeatInterval
        '
        Me.lblRepeatInterval.Enabled = False
        Me.lblRepeatInterval.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRepeatInterval.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblRepeatInterval.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblRepeatInterval.LabelText = "Repeat Interval [ms] (0 = off)"
        Me.lblRepeatInterval.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRepeatInterval.Location = New System.Drawing.Point(302, 191)
        Me.lblRepeatInterval.Name = "lblRepeatInterval"
        Me.lblRepeatInterval.Size = New System.Drawing.Size(156, 23)
        Me.lblRepeatInterval.TabIndex = 630
        '
        'numRepeatInterval
        '
        Me.numRepeatInterval.Enabled = False
        Me.numRepeatInterval.Location = New System.Drawing.Point(302, 215)
        Me.numRepeatInterval.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.numRepeatInterval.Name = "numRepeatInterval"
        Me.numRepeatInterval.Size = New System.Drawing.Size(156, 20)
        Me.numRepeatInterval.TabIndex = 629
        '
        'lblCommand
        '
        Me.lblCommand.Enabled = False
        Me.lblCommand.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCommand.LabelGradientColor1 = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.lblCommand.LabelGradientColor2 = System.Drawing.Color.White
        Me.lblCommand.LabelText = "Command (enter to send)"
        Me.lblCommand.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCommand.Location = New System.Drawing.Point(145, 136)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(313, 23)
        Me.lblCommand.TabIndex = 628
        '
        'txtCommand
        '
        Me.txtCommand.Enabled = False
        Me.txtCommand.Location = New System.Drawing.Point(145, 160)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(313, 20)
        Me.txtCommand.TabIndex = 627
        Me.txtCommand.Text = "V?"
        '
        'tmrRepeatInterval
        '
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 884)
        Me.Controls.Add(Me.txtRepeatLast)
        Me.Controls.Add(Me.lblRepeatLast)
        Me.Controls.Add(Me.txtRepeatDuration)
        Me.Controls.Add(Me.lblRepeatDuration)
        Me.Controls.Add(Me.txtRepeatStart)
        Me.Controls.Add(Me.txtRepeatCount)
        Me.Controls.Add(Me.lblRepeatStart)
        Me.Controls.Add(Me.lblRepeatCount)
        Me.Controls.Add(Me.lblRepeatInterval)
        Me.Controls.Add(Me.numRepeatInterval)
        Me.Controls.Add(Me.lblCommand)
        Me.Controls.Add(Me.txtCommand)
        Me.Controls.Add(Me.rtbNotes)
        Me.Controls.Add(Me.cboConnectionMethod)
        Me.Controls.Add(Me.grpStoredServoData)
        Me.Controls.Add(Me.grpDigitalInputs)
        Me.Controls.Add(Me.grpDodtInterlock)
        Me.Controls.Add(Me.grpServoSelect)
        Me.Controls.Add(Me.grpServoControl)
        Me.Controls.Add(Me.grpModeSelect)
        Me.Controls.Add(Me.btnDeviceConnection)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lstStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.grpServoSelect.ResumeLayout(False)
        Me.grpServoSelect.PerformLayout()
        Me.grpModeSelect.ResumeLayout(False)
        Me.grpModeSelect.PerformLayout()
        Me.grpServoControl.ResumeLayout(False)
        Me.grpServoControl.PerformLayout()
        Me.grpDodtInterlock.ResumeLayout(False)
        Me.grpDigitalInputs.ResumeLayout(False)
        Me.grpDigitalInputs.PerformLayout()
        Me.grpStoredServoData.ResumeLayout(False)
        Me.grpStoredServoData.PerformLayout()
        CType(Me.numRepeatInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
    Friend WithEvents lblStatus As dragonGL.dragonGL
    Friend WithEvents btnDeviceConnection As dragonGB.dragonGB
    Friend WithEvents hsbServoDutyCycle As dragonHSB.dragonHSB
    Friend WithEvents lblServoDutyCycle As dragonGL.dragonGL
    Friend WithEvents txtServoDutyCycle As System.Windows.Forms.TextBox
    Friend WithEvents txtServoAcceleration As System.Windows.Forms.TextBox
    Friend WithEvents lblServoAcceleration As dragonGL.dragonGL
    Friend WithEvents hsbServoAcceleration As dragonHSB.dragonHSB
    Friend WithEvents rboServo0 As System.Windows.Forms.RadioButton
    Friend WithEvents rboServo1 As System.Windows.Forms.RadioButton
    Friend WithEvents rboServo2 As System.Windows.Forms.RadioButton
    Friend WithEvents grpServoSelect As System.Windows.Forms.GroupBox
    Friend WithEvents rboServo3 As System.Windows.Forms.RadioButton
    Friend WithEvents grpModeSelect As System.Windows.Forms.GroupBox
    Friend WithEvents rboStorePosition As System.Windows.Forms.RadioButton
    Friend WithEvents rboRecallPosition As System.Windows.Forms.RadioButton
    Friend WithEvents btnPosition2 As dragonGB.dragonGB
    Friend WithEvents btnPosition3 As dragonGB.dragonGB
    Friend WithEvents btnPosition1 As dragonGB.dragonGB
    Friend WithEvents btnPosition0 As dragonGB.dragonGB
    Friend WithEvents grpServoControl As System.Windows.Forms.GroupBox
    Friend WithEvents grpDodtInterlock As System.Windows.Forms.GroupBox
    Friend WithEvents grpDigitalInputs As System.Windows.Forms.GroupBox
    Friend WithEvents lblServoAccelerationMax As dragonGL.dragonGL
    Friend WithEvents lblServoDutyCycleMax As dragonGL.dragonGL
    Friend WithEvents lblServoAccelerationMin As dragonGL.dragonGL
    Friend WithEvents lblServoDutyCycleMin As dragonGL.dragonGL
    Friend WithEvents txtServoAccelerationMin As System.Windows.Forms.TextBox
    Friend WithEvents txtServoDutyCycleMin As System.Windows.Forms.TextBox
    Friend WithEvents txtServoAccelerationMax As System.Windows.Forms.TextBox
    Friend WithEvents txtServoDutyCycleMax As System.Windows.Forms.TextBox
    Friend WithEvents grpStoredServoData As System.Windows.Forms.GroupBox
    Friend WithEvents lblServo0 As dragonGL.dragonGL
    Friend WithEvents txtServo0DutyCycle0 As System.Windows.Forms.TextBox
    Friend WithEvents lblAcceleration As dragonGL.dragonGL
    Friend WithEvents lblPosition3 As dragonGL.dragonGL
    Friend WithEvents lblPosition2 As dragonGL.dragonGL
    Friend WithEvents lblPosition1 As dragonGL.dragonGL
    Friend WithEvents lblPosition0 As dragonGL.dragonGL
    Friend WithEvents lblServo3 As dragonGL.dragonGL
    Friend WithEvents lblServo2 As dragonGL.dragonGL
    Friend WithEvents lblServo1 As dragonGL.dragonGL
    Friend WithEvents txtServo3Acceleration As System.Windows.Forms.TextBox
    Friend WithEvents txtServo2Acceleration As System.Windows.Forms.TextBox
    Friend WithEvents txtServo1Acceleration As System.Windows.Forms.TextBox
    Friend WithEvents txtServo0Acceleration As System.Windows.Forms.TextBox
    Friend WithEvents txtServo3DutyCycle3 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo2DutyCycle3 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo1DutyCycle3 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo0DutyCycle3 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo3DutyCycle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo2DutyCycle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo1DutyCycle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo0DutyCycle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo3DutyCycle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo2DutyCycle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo1DutyCycle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo0DutyCycle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo3DutyCycle0 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo2DutyCycle0 As System.Windows.Forms.TextBox
    Friend WithEvents txtServo1DutyCycle0 As System.Windows.Forms.TextBox
    Friend WithEvents cboConnectionMethod As System.Windows.Forms.ComboBox
    Friend WithEvents btnDodtInterlockLogicHigh As dragonGB.dragonGB
    Friend WithEvents btnDodtInterlockLogicLow As dragonGB.dragonGB
    Friend WithEvents lblJ6State As System.Windows.Forms.Label
    Friend WithEvents lblJ6 As System.Windows.Forms.Label
    Friend WithEvents lblJ5State As System.Windows.Forms.Label
    Friend WithEvents lblJ5 As System.Windows.Forms.Label
    Friend WithEvents tmrDigitalInputs As System.Windows.Forms.Timer
    Friend WithEvents chkDisableServoAfterMove As System.Windows.Forms.CheckBox
    Friend WithEvents rtbNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents txtRepeatLast As System.Windows.Forms.TextBox
    Friend WithEvents lblRepeatLast As dragonGL.dragonGL
    Friend WithEvents txtRepeatDuration As System.Windows.Forms.TextBox
    Friend WithEvents lblRepeatDuration As dragonGL.dragonGL
    Friend WithEvents txtRepeatStart As System.Windows.Forms.TextBox
    Friend WithEvents txtRepeatCount As System.Windows.Forms.TextBox
    Friend WithEvents lblRepeatStart As dragonGL.dragonGL
    Friend WithEvents lblRepeatCount As dragonGL.dragonGL
    Friend WithEvents lblRepeatInterval As dragonGL.dragonGL
    Friend WithEvents numRepeatInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCommand As dragonGL.dragonGL
    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents tmrRepeatInterval As System.Windows.Forms.Timer
    Friend WithEvents txtInputState As System.Windows.Forms.TextBox

End Class
