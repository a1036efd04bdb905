' A user control that shows a positioner's location, pan and tilt angles, offsets, limit arcs,
' status LEDs, RF level and MER, and lets the user change mode, step the angles and turn the
' offset knobs. The host pushes readings in through SetPanel, which also reads the Mode and DSP
' variables from ParentBoard. User actions write variables back through the bgwSnmpSet worker,
' passing a two-element array of name and value. Each user action sets a freeze flag
' (ToggleButtonFreeze, KnobFreeze, MovingPan or MovingTilt) so the repeated SetPanel calls leave
' the touched display alone until tmrFreeze ticks once and clears the flags. ParentBoard must be
' assigned before SetPanel's first call, and the manual steps start from the angles SetPanel last
' stored.
Imports MyClasses.Mainframe

Public Class LocalPanel
	''' <summary>
	''' LED states: SetPanel shows the black image for Off, and the green or red image for the other
	''' two.
	''' </summary>
	Public Enum LedStatus : Off : Green : Red : End Enum
	Private _ParentBoard As MyClasses.Mainframe.Board
	''' <summary>
	''' When True, SetPanel skips the mode button refresh, so a mode just clicked stays lit until
	''' tmrFreeze clears the flag.
	''' </summary>
	Private ToggleButtonFreeze As Boolean
	''' <summary>
	''' When True, SetPanel leaves the knob values and offset labels alone, so incoming readings
	''' don't overwrite a drag in progress.
	''' </summary>
	Private KnobFreeze As Boolean
	''' <summary>
	''' Chooses what tmrSnmp_Tick sends: False sends the pan knob as Azimuth Ofs, True sends the
	''' tilt knob as Elevation Ofs. The knob dragged last sets it.
	''' </summary>
	Private IsOffsetMovingTilt As Boolean = False
	Private Internal As Boolean = True
	Private LastSnmpSetDate As Date
	Private SnmpInterval As TimeSpan = TimeSpan.FromMilliseconds(500)
	''' <summary>
	''' True until the end of SetPanel's first call. That call turns smoothing off so the dials jump
	''' straight to the first reading, then turns smoothing back on.
	''' </summary>
	Private FirstTime As Boolean = True
	''' <summary>
	''' Last angles received by SetPanel; the manual buttons start stepping from these values.
	''' </summary>
	Private PanAngle As Double
	Private TiltAngle As Double
	Private ManualStep As Double
	''' <summary>
	''' Set on a manual button press and cleared only by tmrFreeze_Tick. While set, SetPanel stops
	''' writing the matching angle label, so the label keeps showing the target being stepped.
	''' </summary>
	Private MovingPan As Boolean
	Private MovingTilt As Boolean
	''' <summary>
	''' Signed degrees added per step; negative for the minus buttons.
	''' </summary>
	Private MovingStep As Double
	''' <summary>
	''' Running target angle that the manual handlers send to the device.
	''' </summary>
	Private ManualTempValue As Double
	Private UserDefinedMaxSpeed As Integer
	''' <summary>
	''' True while the last entry of PanControl1.Arcs is the pan limit arc. TiltLimitShown means the
	''' last two entries of TiltControl1.Arcs are the tilt arcs. SetPanel uses these flags to find,
	''' update or remove the arcs.
	''' </summary>
	Private PanLimitShown As Boolean
	Private TiltLimitShown As Boolean
	''' <summary>
	''' Tilt limits from the last SetPanel call. When the two are equal, the manual tilt handlers
	''' skip limit clamping.
	''' </summary>
	Private TiltLimitUp As Double
	Private TiltLimitDown As Double

	Public Event PanFieldClick()
	Public Event TiltFieldClick()
	Public Event PanOffsetClick()
	Public Event TiltOffsetClick()
	Public Event ShowDirectionChanged(ByVal newValue As Boolean)
	Public Event ShowPersistenceChanged(ByVal newValue As Boolean)

	Private Sub LocalPanel_Load(sender As Object, e As EventArgs) Handles Me.Load
		'Assign antenna markers
		Me.PanControl1.SetAntennaMarkerSet()
		Me.TiltControl1.SetAntennaMarkerSet()
	End Sub

#Region "Public Properties"
	''' <summary>
	''' A Nothing value is ignored, so once a board is set this property can't clear it.
	''' </summary>
	Public Property ParentBoard As Board
		Set(value As Board)
			If value Is Nothing Then Return
			_ParentBoard = value

		End Set
		Get
			Return Me._ParentBoard
		End Get
	End Property
	Public ReadOnly Property ClockWiseLimit As MyControls.CircleControl.Limit
		Get
			Return Me.PanControl1.ClockWiseLimit
		End Get
	End Property
	Public ReadOnly Property CounterClockWiseLimit As MyControls.CircleControl.Limit
		Get
			Return Me.PanControl1.CounterClockWiseLimit
		End Get
	End Property
	''' <summary>
	''' The setter applies to both dials; the getter reports only the pan dial's setting.
	''' </summary>
	Public Property MovementSmoothingEnable As Boolean
		Set(value As Boolean)
			Me.PanControl1.MovementSmoothingEnable = value
			Me.TiltControl1.MovementSmoothingEnable = value
		End Set
		Get
			Return Me.PanControl1.MovementSmoothingEnable
		End Get
	End Property
#End Region

#Region "Public Functions"
	''' <summary>
	''' Disabling the direction button for an image that can't be directed also unchecks it. That
	''' fires tsbDirection_CheckedChanged and so raises ShowDirectionChanged(False).
	''' </summary>
	Public Sub SetPointImage(image As HctPointImage)
		Me.tslImage.Image = image.Image
		Me.tsbDirection.Enabled = image.Directionable
		If Not Me.tsbDirection.Enabled AndAlso Me.tsbDirection.Checked Then Me.tsbDirection.Checked = False
	End Sub

	''' <summary>
	''' Refreshes every display from one set of readings and is meant to be called repeatedly. The
	''' angles, tilt limits and FirstTime stored here feed the manual movement handlers. The freeze
	''' flags decide which parts are skipped while the user is acting.
	''' </summary>
	Public Sub SetPanel(ByVal LatDeg As Integer, ByVal LatMin As Integer, ByVal LatSec As Double, ByVal LonDeg As Integer, ByVal LonMin As Integer, ByVal LonSec As Double, ByVal Elevation As Integer,
						ByVal PanAngle As Single, ByVal TiltAngle As Single, ByVal PanOffset As Double, ByVal TiltOffset As Double, ByVal GPSStatus As LedStatus, ByVal TSStatus As LedStatus, ByVal RadioLinkStatus As LedStatus, ByVal HeadStatus As LedStatus,
						ByVal RfLevel As Double, ByVal MER As Double, ByVal RfLevelThreshold As Double, ByVal MerThreshold As Double, ByVal RfLevelTheo As Double, ByVal CwLimit As Double, ByVal CcwLimit As Double,
						ByVal UpLimit As Double, ByVal DownLimit As Double)

		'Latitude, Longitude and Elevation
		Me.txtLatitude.Text = LatDeg & "°" & Format(LatMin, "00") & "'" & Format(LatSec, "00.00") & """"
		' The sign stays on the degrees and a hemisphere letter is added. For example, LatDeg -45,
		' LatMin 3 and LatSec 7.5 give -45°03'07.50"S; the longitude lines below work the same way
		' with W and E.
		If LatDeg < 0 Then
			Me.txtLatitude.Text &= "S"
		Else
			Me.txtLatitude.Text &= "N"
		End If
		Me.txtLongitude.Text = LonDeg & "°" & Format(LonMin, "00") & "'" & Format(LonSec, "00.00") & """"
		If LonDeg < 0 Then
			Me.txtLongitude.Text &= "W"
		Else
			Me.txtLongitude.Text &= "E"
		End If
		Me.txtElevation.Text = Elevation & " m"

		'Mode
		If _ParentBoard IsNot Nothing AndAlso Not ToggleButtonFreeze Then
			' Runs only when a board is attached and no mode click is pending. The trimmed Mode
			' string picks the lit button. Only Man enables the step buttons and gives the four
			' value labels the Hand cursor, which the label click handlers test before raising
			' their events.
			Internal = True
			Dim mode As String = Me._ParentBoard.Variables("Mode").CurrentValue.Trim
			Select Case mode
				Case "Off"
					Me.btnMan.BackColor = SystemColors.ControlLight
					Me.btnGPS.BackColor = SystemColors.ControlLight
					Me.btnGPSLL.BackColor = SystemColors.ControlLight
					Me.btnPark.BackColor = SystemColors.ControlLight
					Me.btnOff.BackColor = Color.GreenYellow
					Me.btnManualStep.Enabled = False
					Me.btnPanMinus.Enabled = False
					Me.btnPanPlus.Enabled = False
					Me.btnTiltMinus.Enabled = False
					Me.btnTiltPlus.Enabled = False
					Me.lblPanValue.Cursor = Cursors.Default
					Me.lblTiltValue.Cursor = Cursors.Default
					Me.lblPanOffset.Cursor = Cursors.Default
					Me.lblTiltOffset.Cursor = Cursors.Default
				Case "Man"
					Me.btnMan.BackColor = Color.GreenYellow
					Me.btnGPS.BackColor = SystemColors.ControlLight
					Me.btnGPSLL.BackColor = SystemColors.ControlLight
					Me.btnPark.BackColor = SystemColors.ControlLight
					Me.btnOff.BackColor = SystemColors.ControlLight
					Me.btnManualStep.Enabled = True
					Me.btnPanMinus.Enabled = True
					Me.btnPanPlus.Enabled = True
					Me.btnTiltMinus.Enabled = True
					Me.btnTiltPlus.Enabled = True
					Me.lblPanValue.Cursor = Cursors.Hand
					Me.lblTiltValue.Cursor = Cursors.Hand
					Me.lblPanOffset.Cursor = Cursors.Hand
					Me.lblTiltOffset.Cursor = Cursors.Hand
				Case "Parking"
					Me.btnMan.BackColor = SystemColors.ControlLight
					Me.btnGPS.BackColor = SystemColors.ControlLight
					Me.btnGPSLL.BackColor = SystemColors.ControlLight
					Me.btnPark.BackColor = Color.GreenYellow
					Me.btnOff.BackColor = SystemColors.ControlLight
					Me.btnManualStep.Enabled = False
					Me.btnPanMinus.Enabled = False
					Me.btnPanPlus.Enabled = False
					Me.btnTiltMinus.Enabled = False
					Me.btnTiltPlus.Enabled = False
					Me.lblPanValue.Cursor = Cursors.Default
					Me.lblTiltValue.Cursor = Cursors.Default
					Me.lblPanOffset.Cursor = Cursors.Default
					Me.lblTiltOffset.Cursor = Cursors.Default
				Case "GPS Ref", "GPS"
					Me.btnMan.BackColor = SystemColors.ControlLight
					Me.btnGPS.BackColor = Color.GreenYellow
					Me.btnGPSLL.BackColor = SystemColors.ControlLight
					Me.btnPark.BackColor = SystemColors.ControlLight
					Me.btnOff.BackColor = SystemColors.ControlLight
					Me.btnManualStep.Enabled = False
					Me.btnPanMinus.Enabled = False
					Me.btnPanPlus.Enabled = False
					Me.btnTiltMinus.Enabled = False
					Me.btnTiltPlus.Enabled = False
					Me.lblPanValue.Cursor = Cursors.Default
					Me.lblTiltValue.Cursor = Cursors.Default
					Me.lblPanOffset.Cursor = Cursors.Default
					Me.lblTiltOffset.Cursor = Cursors.Default
				Case "GPS LL"
					Me.btnMan.BackColor = SystemColors.ControlLight
					Me.btnGPS.BackColor = SystemColors.ControlLight
					Me.btnGPSLL.BackColor = Color.GreenYellow
					Me.btnPark.BackColor = SystemColors.ControlLight
					Me.btnOff.BackColor = SystemColors.ControlLight
					Me.btnManualStep.Enabled = False
					Me.btnPanMinus.Enabled = False
					Me.btnPanPlus.Enabled = False
					Me.btnTiltMinus.Enabled = False
					Me.btnTiltPlus.Enabled = False
					Me.lblPanValue.Cursor = Cursors.Default
					Me.lblTiltValue.Cursor = Cursors.Default
					Me.lblPanOffset.Cursor = Cursors.Default
					Me.lblTiltOffset.Cursor = Cursors.Default
				Case Else
					Me.btnMan.BackColor = SystemColors.ControlLight
					Me.btnGPS.BackColor = SystemColors.ControlLight
					Me.btnGPSLL.BackColor = SystemColors.ControlLight
					Me.btnPark.BackColor = SystemColors.ControlLight
					Me.btnOff.BackColor = SystemColors.ControlLight
					Me.btnManualStep.Enabled = False
					Me.btnPanMinus.Enabled = False
					Me.btnPanPlus.Enabled = False
					Me.btnTiltMinus.Enabled = False
					Me.btnTiltPlus.Enabled = False
					Me.lblPanValue.Cursor = Cursors.Default
					Me.lblTiltValue.Cursor = Cursors.Default
					Me.lblPanOffset.Cursor = Cursors.Default
					Me.lblTiltOffset.Cursor = Cursors.Default
			End Select
			' The controller panel is shown for every mode except Na, Off and Parking, including
			' unknown strings that fall to Case Else.
			Me.pnlPanTiltController.Visible = mode <> "Na" AndAlso mode <> "Off" AndAlso mode <> "Parking"
			Internal = False
		End If

		'Limits
		If CwLimit <> CcwLimit Then
			' The arc runs from the clockwise limit toward the counter-clockwise one, with the
			' sweep normalised to be non-negative. For example, CwLimit 300 and CcwLimit 60 give
			' (60-300) Mod 360 = -240, which becomes 120. Equal limits mean no arc.
			Dim newStartAngle As Single = CwLimit
			Dim newSweepAngle As Single = (CcwLimit - CwLimit) Mod 360
			If newSweepAngle < 0 Then newSweepAngle = 360 + newSweepAngle
			' The arc is added once as the last entry of Arcs. After that it is rewritten in place
			' only when its start or sweep differs from the new values.
			If Not PanLimitShown Then
				'Add arc to graph
				PanControl1.Arcs.Add(36, 4, newStartAngle, newSweepAngle, Color.FromArgb(100, Color.Red))
				PanLimitShown = True
			ElseIf PanLimitShown AndAlso PanControl1.Arcs(PanControl1.Arcs.Count - 1).StartAngle <> newStartAngle OrElse PanControl1.Arcs(PanControl1.Arcs.Count - 1).SweepAngle <> newSweepAngle Then
				PanControl1.Arcs(PanControl1.Arcs.Count - 1).StartAngle = newStartAngle
				PanControl1.Arcs(PanControl1.Arcs.Count - 1).SweepAngle = newSweepAngle
			End If
		Else
			If PanLimitShown Then
				' Removing the last arc assumes that nothing was added to Arcs after the limit
				' arc.
				PanControl1.Arcs.RemoveAt(PanControl1.Arcs.Count - 1)
				PanLimitShown = False
			End If
		End If
		If UpLimit <> DownLimit Then
			' Two arcs mark the tilt zones outside the limits: one starts at 270° and sweeps
			' 90+DownLimit, the other starts at UpLimit and sweeps 90-UpLimit. For example,
			' DownLimit -10 and UpLimit 70 give 270° sweeping 80 and 70° sweeping 20.
			Dim newStartAngle1 As Single = 270
			Dim newSweepAngle1 As Single = 90 + DownLimit
			Dim newStartAngle2 As Single = UpLimit
			Dim newSweepAngle2 As Single = 90 - UpLimit
			If Not TiltLimitShown Then
				'Add arcs to graph
				TiltControl1.Arcs.Add(36, 4, newStartAngle1, newSweepAngle1, Color.FromArgb(100, Color.Red))
				TiltControl1.Arcs.Add(36, 4, newStartAngle2, newSweepAngle2, Color.FromArgb(100, Color.Red))
				TiltLimitShown = True
			Else
				' Both tilt arcs are rewritten on every call, with no change check. They are
				' addressed as the last two entries of Arcs.
				TiltControl1.Arcs(TiltControl1.Arcs.Count - 2).StartAngle = newStartAngle1
				TiltControl1.Arcs(TiltControl1.Arcs.Count - 2).SweepAngle = newSweepAngle1
				TiltControl1.Arcs(TiltControl1.Arcs.Count - 1).StartAngle = newStartAngle2
				TiltControl1.Arcs(TiltControl1.Arcs.Count - 1).SweepAngle = newSweepAngle2
			End If
		Else
			If TiltLimitShown Then
				TiltControl1.Arcs.RemoveAt(TiltControl1.Arcs.Count - 1)
				TiltControl1.Arcs.RemoveAt(TiltControl1.Arcs.Count - 1)
				TiltLimitShown = False
			End If
		End If

		'Pan and tilt
		If FirstTime Then
			' Smoothing is turned off so the first reading doesn't animate the dials from their
			' initial angle. It is turned back on near the end of this call.
			Me.PanControl1.MovementSmoothingEnable = False
			Me.TiltControl1.MovementSmoothingEnable = False

			'Hide GPS LL if no necessary
			Dim FwRevision As New MyClasses.FirmwareRevision(Me.ParentBoard.Variables("DSP").CurrentValue.Trim)
			Me.btnGPSLL.Visible = FwRevision.IsGreaterOrEqualsTo("10.19")
		End If
		Me.PanControl1.Angle = PanAngle
		Me.TiltControl1.Angle = TiltAngle
		' While a manual move is in progress, the labels keep the stepped target; the dials still
		' follow the reading.
		If Not MovingPan Then Me.lblPanValue.Text = Format(PanAngle, "0.0") & "°"
		If Not MovingTilt Then Me.lblTiltValue.Text = Format(TiltAngle, "0.0") & "°"

		'Pan and tilt offset (knob)
		If Not KnobFreeze Then
			Me.knbPanOffset.Value = PanOffset
			Me.knbTiltOffset.Value = TiltOffset
			Me.lblPanOffset.Text = Format(PanOffset, "0.0") & "°"
			Me.lblTiltOffset.Text = Format(TiltOffset, "0.0") & "°"
		End If

		'GPS Status
		If GPSStatus = LedStatus.Green Then
			Me.pctGPS.Image = My.Resources.green
		ElseIf GPSStatus = LedStatus.Red Then
			Me.pctGPS.Image = My.Resources.red
		Else
			Me.pctGPS.Image = My.Resources.black
		End If

		'TS Status
		If TSStatus = LedStatus.Green Then
			Me.pctTS.Image = My.Resources.green
		ElseIf TSStatus = LedStatus.Red Then
			Me.pctTS.Image = My.Resources.red
		Else
			Me.pctTS.Image = My.Resources.black
		End If

		'Radio Link Status
		If RadioLinkStatus = LedStatus.Green Then
			Me.pctRadioLink.Image = My.Resources.green
		ElseIf RadioLinkStatus = LedStatus.Red Then
			Me.pctRadioLink.Image = My.Resources.red
		Else
			Me.pctRadioLink.Image = My.Resources.black
		End If

		'Head Status
		Select Case HeadStatus
			' All three LedStatus values are handled explicitly here; the If chains above fall
			' back to black for anything other than Green or Red.
			Case LedStatus.Off : Me.pctHead.Image = My.Resources.black
			Case LedStatus.Green : Me.pctHead.Image = My.Resources.green
			Case LedStatus.Red : Me.pctHead.Image = My.Resources.red
		End Select

		'Absolute Offset Marker
		If Me.PanControl1.MarkerSets.Count > 1 Then Me.PanControl1.MarkerSets(1).Angle = CSng(PanOffset)
		' MarkerSets index 1 serves as the absolute offset marker. Each dial updates it only when
		' a second marker set exists, so a dial with a single set shows no offset marker.
		If Me.TiltControl1.MarkerSets.Count > 1 Then Me.TiltControl1.MarkerSets(1).Angle = CSng(TiltOffset)

		'RF/Level
		Me.vbrRfLevel.Segment2StartThreshold = RfLevelThreshold
		' The theoretical level is clamped into the bar's range before it becomes the segment 3
		' threshold, so a value above MaxValue becomes MaxValue. The measured RfLevel is passed on
		' unclamped.
		If RfLevelTheo > Me.vbrRfLevel.MaxValue Then RfLevelTheo = Me.vbrRfLevel.MaxValue
		If RfLevelTheo < Me.vbrRfLevel.MinValue Then RfLevelTheo = Me.vbrRfLevel.MinValue
		Me.vbrRfLevel.Segment3StartThreshold = RfLevelTheo
		Me.vbrRfLevel.Value = RfLevel
		Me.lblRfLevel.Text = Format(RfLevel, "0.0") & " dBm"

		'MER
		Me.vbrMer.Segment2StartThreshold = MerThreshold
		Me.vbrMer.Value = MER
		Me.lblMER.Text = Format(MER, "0.0") & " dB"

		'Set initial Pan and Tilt angles
		Me.PanAngle = PanAngle
		' The parameters shadow the fields, so the Me. prefix is what stores these readings for
		' the manual step handlers.
		Me.TiltAngle = TiltAngle
		If FirstTime Then
			Me.PanControl1.MovementSmoothingEnable = True
			Me.TiltControl1.MovementSmoothingEnable = True
			FirstTime = False
		End If

		'Set tilt limits
		Me.TiltLimitUp = UpLimit
		' Stored for the tilt step handlers, which clamp to these values only when they differ.
		Me.TiltLimitDown = DownLimit

	End Sub
#End Region
#Region "Controls Events Handlers"
	''' <summary>
	''' A label click raises its event only when the label has the Hand cursor, which SetPanel gives
	''' in Man mode only. The same check guards the other three labels.
	''' </summary>
	Private Sub lblPanValue_Click(sender As Object, e As EventArgs) Handles lblPanValue.Click
		If Me.lblPanValue.Cursor = Cursors.Hand Then
			RaiseEvent PanFieldClick()
		End If
	End Sub
	Private Sub lblTiltValue_Click(sender As Object, e As EventArgs) Handles lblTiltValue.Click
		If Me.lblTiltValue.Cursor = Cursors.Hand Then
			RaiseEvent TiltFieldClick()
		End If
	End Sub
	Private Sub lblPanOffset_Click(sender As Object, e As EventArgs) Handles lblPanOffset.Click
		If Me.lblPanOffset.Cursor = Cursors.Hand Then
			RaiseEvent PanOffsetClick()
		End If
	End Sub
	Private Sub lblTiltOffset_Click(sender As Object, e As EventArgs) Handles lblTiltOffset.Click
		If Me.lblTiltOffset.Cursor = Cursors.Hand Then
			RaiseEvent TiltOffsetClick()
		End If
	End Sub
	''' <summary>
	''' Each mode button lights itself at once and freezes SetPanel's mode refresh until tmrFreeze
	''' ticks, so the highlight isn't reset from an older reading. If the worker is still busy with
	''' an earlier write, this write is dropped.
	''' </summary>
	Private Sub btnMan_Click(sender As Object, e As EventArgs) Handles btnMan.Click
		Me.ToggleButtonFreeze = True
		Me.tmrFreeze.Start()
		Me.btnMan.BackColor = Color.GreenYellow
		Me.btnGPS.BackColor = SystemColors.ControlLight
		Me.btnGPSLL.BackColor = SystemColors.ControlLight
		Me.btnPark.BackColor = SystemColors.ControlLight
		Me.btnOff.BackColor = SystemColors.ControlLight
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "Man"})
	End Sub

	Private Sub btnGPS_Click(sender As Object, e As EventArgs) Handles btnGPS.Click
		Me.ToggleButtonFreeze = True
		Me.tmrFreeze.Start()
		Me.btnMan.BackColor = SystemColors.ControlLight
		Me.btnGPS.BackColor = Color.GreenYellow
		Me.btnGPSLL.BackColor = SystemColors.ControlLight
		Me.btnPark.BackColor = SystemColors.ControlLight
		Me.btnOff.BackColor = SystemColors.ControlLight
		' btnGPSLL's visibility is decided on SetPanel's first call from the DSP revision. The
		' hidden case sends GPS Ref; the visible case sends GPS.
		If Not Me.btnGPSLL.Visible Then	'Firmware prior to 10.19
			If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "GPS Ref"})
		Else
			If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "GPS"})
		End If
	End Sub

	Private Sub btnGPSLL_Click(sender As Object, e As EventArgs) Handles btnGPSLL.Click
		Me.ToggleButtonFreeze = True
		Me.tmrFreeze.Start()
		Me.btnMan.BackColor = SystemColors.ControlLight
		Me.btnGPS.BackColor = SystemColors.ControlLight
		Me.btnGPSLL.BackColor = Color.GreenYellow
		Me.btnPark.BackColor = SystemColors.ControlLight
		Me.btnOff.BackColor = SystemColors.ControlLight
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "GPS LL"})
	End Sub

	Private Sub btnPark_Click(sender As Object, e As EventArgs) Handles btnPark.Click
		Me.ToggleButtonFreeze = True
		Me.tmrFreeze.Start()
		Me.btnMan.BackColor = SystemColors.ControlLight
		Me.btnGPS.BackColor = SystemColors.ControlLight
		Me.btnGPSLL.BackColor = SystemColors.ControlLight
		Me.btnPark.BackColor = Color.GreenYellow
		Me.btnOff.BackColor = SystemColors.ControlLight
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "Parking"})
	End Sub

	Private Sub btnOff_Click(sender As Object, e As EventArgs) Handles btnOff.Click
		Me.ToggleButtonFreeze = True
		Me.tmrFreeze.Start()
		Me.btnMan.BackColor = SystemColors.ControlLight
		Me.btnGPS.BackColor = SystemColors.ControlLight
		Me.btnGPSLL.BackColor = SystemColors.ControlLight
		Me.btnPark.BackColor = SystemColors.ControlLight
		Me.btnOff.BackColor = Color.GreenYellow
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Mode", "Off"})
	End Sub

	''' <summary>
	''' Toggles the button text; CalcManualStep divides the step by 4 when the text reads Fine.
	''' </summary>
	Private Sub btnManualStep_Click(sender As Object, e As EventArgs) Handles btnManualStep.Click
		If Me.btnManualStep.Text = "Coarse" Then
			Me.btnManualStep.Text = "Fine"
		Else
			Me.btnManualStep.Text = "Coarse"
		End If
	End Sub

	''' <summary>
	''' The first step is sent at once, then tmrManual keeps stepping while the button is held. Pan
	''' wraps below 0: a PanAngle of 2 with a 5° step gives -3, which is sent as 357.
	''' </summary>
	Private Sub btnPanMinus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnPanMinus.MouseDown
		Me.CalcManualStep()
		Me.MovingPan = True
		Me.MovingStep = -Me.ManualStep
		Me.ManualTempValue = Me.PanAngle
		Me.ManualTempValue += Me.MovingStep
		If Me.ManualTempValue < 0 Then Me.ManualTempValue += 360
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Azimuth", Me.ManualTempValue})
		Me.tmrManual.Start()
	End Sub
	''' <summary>
	''' Releasing the button stops stepping, but MovingPan stays set until tmrFreeze ticks. Until
	''' then, SetPanel keeps showing the target instead of the device angle.
	''' </summary>
	Private Sub btnPanMinus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnPanMinus.MouseUp
		Me.tmrManual.Stop()
		Me.tmrFreeze.Start()
	End Sub
	Private Sub btnPanPlus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnPanPlus.MouseDown
		Me.CalcManualStep()
		Me.MovingPan = True
		Me.MovingStep = Me.ManualStep
		Me.ManualTempValue = Me.PanAngle
		Me.ManualTempValue += Me.MovingStep
		' Wraps only above 360, so 358 + 5 = 363 is sent as 3, while a result of exactly 360 is
		' sent unchanged.
		If Me.ManualTempValue > 360 Then Me.ManualTempValue -= 360
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Azimuth", Me.ManualTempValue})
		Me.tmrManual.Start()
	End Sub
	Private Sub btnPanPlus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnPanPlus.MouseUp
		Me.tmrManual.Stop()
		Me.tmrFreeze.Start()
	End Sub

	Private Sub btnTiltMinus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnTiltMinus.MouseDown
		Me.CalcManualStep()
		Me.MovingTilt = True
		Me.MovingStep = -Me.ManualStep
		Me.ManualTempValue = Me.TiltAngle
		Me.ManualTempValue += Me.MovingStep
		' Clamps to the lower tilt limit only when limits exist. This first step has no ±90 clamp;
		' tmrManual_Tick applies that clamp on later steps.
		If Me.TiltLimitUp <> Me.TiltLimitDown Then
			If Me.ManualTempValue < Me.TiltLimitDown Then Me.ManualTempValue = Me.TiltLimitDown
		End If
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Elevation", Me.ManualTempValue})
		Me.tmrManual.Start()
	End Sub
	Private Sub btnTiltMinus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnTiltMinus.MouseUp
		Me.tmrManual.Stop()
		Me.tmrFreeze.Start()
	End Sub
	Private Sub btnTiltPlus_MouseDown(sender As Object, e As MouseEventArgs) Handles btnTiltPlus.MouseDown
		Me.CalcManualStep()
		Me.MovingTilt = True
		Me.MovingStep = Me.ManualStep
		Me.ManualTempValue = Me.TiltAngle
		Me.ManualTempValue += Me.MovingStep
		If Me.TiltLimitUp <> Me.TiltLimitDown Then
			If Me.ManualTempValue > Me.TiltLimitUp Then Me.ManualTempValue = Me.TiltLimitUp
		End If
		If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Elevation", Me.ManualTempValue})
		Me.tmrManual.Start()
	End Sub
	Private Sub btnTiltPlus_MouseUp(sender As Object, e As MouseEventArgs) Handles btnTiltPlus.MouseUp
		Me.tmrManual.Stop()
		Me.tmrFreeze.Start()
	End Sub
	''' <summary>
	''' Adds one step per tick to the running target, not to the latest reading, and shows the
	''' result in the label. Pan wraps into 0..360. Tilt is clamped to ±90 first, then to the limits
	''' when they differ; for example, a target of 72 with UpLimit 70 becomes 70. When the worker is
	''' busy the write is skipped, but the target still advances.
	''' </summary>
	Private Sub tmrManual_Tick(sender As Object, e As EventArgs) Handles tmrManual.Tick
		If Me.MovingPan Then
			Me.ManualTempValue += Me.MovingStep
			If Me.ManualTempValue > 360 Then
				Me.ManualTempValue -= 360
			ElseIf Me.ManualTempValue < 0 Then
				Me.ManualTempValue += 360
			End If
			Me.lblPanValue.Text = Format(Me.ManualTempValue, "0.0") & "°"
			If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Azimuth", Me.ManualTempValue})
		ElseIf Me.MovingTilt Then
			Me.ManualTempValue += Me.MovingStep
			If Me.ManualTempValue > 90 Then
				Me.ManualTempValue = 90
			ElseIf Me.ManualTempValue < -90 Then
				Me.ManualTempValue = -90
			End If
			If Me.TiltLimitUp <> Me.TiltLimitDown Then
				If Me.ManualTempValue > Me.TiltLimitUp Then Me.ManualTempValue = Me.TiltLimitUp
				If Me.ManualTempValue < Me.TiltLimitDown Then Me.ManualTempValue = Me.TiltLimitDown
			End If
			Me.lblTiltValue.Text = Format(Me.ManualTempValue, "0.0") & "°"
			If Not Me.bgwSnmpSet.IsBusy Then Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Elevation", Me.ManualTempValue})
		End If
	End Sub

	''' <summary>
	''' The first drag event sends right away by calling the tick handler. tmrSnmp then keeps
	''' sending the knob's current value while the drag continues.
	''' </summary>
	Private Sub knbPanOffset_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbPanOffset.WheelDrag
		Me.lblPanOffset.Text = Format(Me.knbPanOffset.Value, "0.0") & "°"
		Me.KnobFreeze = True
		Me.IsOffsetMovingTilt = False
		If Not Me.tmrSnmp.Enabled Then
			Me.tmrSnmp_Tick(Me, EventArgs.Empty)
			Me.tmrSnmp.Start()
		End If
	End Sub
	''' <summary>
	''' Pumps messages until any running write finishes, so the final knob value is always sent. It
	''' then starts tmrFreeze, so incoming readings don't reset the knob right away.
	''' </summary>
	Private Sub knbPanOffset_WheelStop(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbPanOffset.WheelStop
		Me.tmrSnmp.Stop()
		While Me.bgwSnmpSet.IsBusy
			Application.DoEvents()
		End While
		Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Azimuth Ofs", Me.knbPanOffset.Value})
		Me.tmrFreeze.Start()
	End Sub
	Private Sub knbTiltOffset_WheelDrag(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbTiltOffset.WheelDrag
		Me.lblTiltOffset.Text = Format(Me.knbTiltOffset.Value, "0.0") & "°"
		Me.KnobFreeze = True
		Me.IsOffsetMovingTilt = True
		If Not Me.tmrSnmp.Enabled Then
			Me.tmrSnmp_Tick(Me, EventArgs.Empty)
			Me.tmrSnmp.Start()
		End If
	End Sub
	Private Sub knbTiltOffset_WheelStop(sender As Object, e As MyControls.KnobEventHandlerArgs) Handles knbTiltOffset.WheelStop
		Me.tmrSnmp.Stop()
		While Me.bgwSnmpSet.IsBusy
			Application.DoEvents()
		End While
		Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Elevation Ofs", Me.knbTiltOffset.Value})
		Me.tmrFreeze.Start()
	End Sub

	''' <summary>
	''' Works as a one-shot: it stops itself on the first tick and releases every freeze flag at
	''' once, whichever action started it.
	''' </summary>
	Private Sub tmrFreeze_Tick(sender As Object, e As EventArgs) Handles tmrFreeze.Tick
		Me.tmrFreeze.Stop()
		Me.KnobFreeze = False
		Me.ToggleButtonFreeze = False
		Me.MovingPan = False
		Me.MovingTilt = False
	End Sub
	''' <summary>
	''' Skips the tick while a write is running; the next tick sends whatever value the knob holds
	''' at that moment.
	''' </summary>
	Private Sub tmrSnmp_Tick(sender As Object, e As EventArgs) Handles tmrSnmp.Tick
		If Me.bgwSnmpSet.IsBusy Then Return
		If Not Me.IsOffsetMovingTilt Then
			Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Azimuth Ofs", Me.knbPanOffset.Value})
		Else
			Me.bgwSnmpSet.RunWorkerAsync(New Object() {"Elevation Ofs", Me.knbTiltOffset.Value})
		End If
	End Sub

	''' <summary>
	''' Raises ShowDirectionChanged with the new checked state. This handler also runs when
	''' SetPointImage unchecks the button.
	''' </summary>
	Private Sub tsbDirection_CheckedChanged(sender As Object, e As EventArgs) Handles tsbDirection.CheckedChanged
		If Me.tsbDirection.Checked Then
			Me.tsbDirection.ToolTipText = "Enable point rotation according to its movement direction"
		Else
			Me.tsbDirection.ToolTipText = "Disabel point rotation according to its movement direction"
		End If
		RaiseEvent ShowDirectionChanged(Me.tsbDirection.Checked)
	End Sub

	''' <summary>
	''' Raises ShowPersistenceChanged with the new state; the tooltip describes what the next click
	''' will do.
	''' </summary>
	Private Sub tsbPersistence_CheckedChanged(sender As Object, e As EventArgs) Handles tsbPersistence.CheckedChanged
		If Me.tsbPersistence.Checked Then
			Me.tsbPersistence.ToolTipText = "Hide track persistence"
		Else
			Me.tsbPersistence.ToolTipText = "Show track persistence"
		End If
		RaiseEvent ShowPersistenceChanged(Me.tsbPersistence.Checked)
	End Sub

	''' <summary>
	''' The step is Speed Max / 60 * 360, multiplied by the tmrManual interval in seconds, divided
	''' by 3. For example, a Speed Max of 30 and a 200 ms interval give 30/60*360*0.2/3 = 12°, or 3°
	''' in Fine. The method needs a board whose Speed Max text converts to a number.
	''' </summary>
	Private Sub CalcManualStep()
		'Manual step in degrees
		Me.ManualStep = CDbl(Me._ParentBoard.Variables("Speed Max").CurrentValue.Trim) / 60 * 360 * (Me.tmrManual.Interval / 1000) / 3
		If Me.btnManualStep.Text = "Fine" Then Me.ManualStep /= 4
	End Sub
	''' <summary>
	''' Runs on the worker thread. e.Argument is the two-element array of variable name and value
	''' built by the callers, and it is passed to that variable's Set with False as the second
	''' argument.
	''' </summary>
	Private Sub bgwSnmpSet_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSnmpSet.DoWork
		Dim variableName As String = e.Argument(0)
		Dim newValue As Object = e.Argument(1)
		Me._ParentBoard.Variables(variableName).[Set](newValue, False)
	End Sub
#End Region


End Class
