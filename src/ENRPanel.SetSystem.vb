' Builds and refreshes the panel for one encoder board. The constructor fills the fixed port
' slots, wires their events, and hides the second encoder and mux visuals on boards whose name
' contains "ENR/1". SetSystem reads the board's variables and mirrors them into radio buttons,
' mute and enable toggles, level bars, port connections and status labels. While it runs, Internal
' is raised so the CheckedChanged handlers don't send the values back. User clicks call
' SetVideoIn1/2 and SetAudioIn1/2 with the same strings SetSystem matches, so one value
' round-trips through both paths.
Imports MyClasses.Mainframe.TextFile
Imports EGIS.ShapeFileLib
Imports EGIS.Controls
Imports System.Net.Sockets
Imports System.Text
Partial Public Class ENRPanel
    Inherits GraphicPanel

    ''' <summary>
    ''' Fills seven output and four input slots. SetSystem uses each input port's PortName as a
    ''' board variable key, and treats an output port as connected when its PortName equals that
    ''' variable's value.
    ''' </summary>
    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)
        Me.InitializeComponent()

        Me.OutputPorts(0) = Sfp1InPort
        Me.OutputPorts(1) = Sfp2InPort
        Me.OutputPorts(2) = Int1InPort
        Me.OutputPorts(3) = Int2InPort
        Me.OutputPorts(4) = Enc1OutPort
        Me.OutputPorts(5) = Enc2OutPort
        Me.OutputPorts(6) = MuxOutPort
        Me.InputPorts(0) = Sfp1OutPort
        Me.InputPorts(1) = Sfp2OutPort
        Me.InputPorts(2) = IntOutPort
        Me.InputPorts(3) = MpxMainInPort

        ' Every output slot routes clicks to OutputPort_PortClick, which starts a pending
        ' connection that SetSystem later leaves colored.
        For i As Integer = 0 To OutputPorts.Length - 1
            AddHandler OutputPorts(i).PortClick, AddressOf OutputPort_PortClick
        Next

        ' Each input slot gets its enter, leave and click handlers once, here in construction.
        For i As Integer = 0 To InputPorts.Length - 1
            AddHandler InputPorts(i).PortMouseEnter, AddressOf InputPort_PortMouseEnter
            AddHandler InputPorts(i).PortMouseLeave, AddressOf InputPort_PortMouseLeave
            AddHandler InputPorts(i).PortMouseClick, AddressOf InputPort_PortMouseClick
        Next

        ' Hides the second encoder, the mux panel and their output ports, then moves the video 1
        ' and audio 1 enable buttons to (546, 210) and (567, 210).
        If parent.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(parent.BoardLocation).BoardName.Contains("ENR/1") Then
            pnlEncoder.Text = "ENCODER"
            ' SetSystem checks the same board name, so it never reads the encoder 2 variables
            ' on these boards.
            pnlEncoder2.Visible = False
            Enc2OutPort.Visible = False
            MyPanel30.Visible = False
            ShapeControl134.Visible = False
            MyShapeControl38.Visible = False
            MyShapeControl41.Visible = False
            MyShapeControl42.Visible = False
            MyShapeControl7.Visible = False
            Label45.Visible = False
            pnlMUX.Visible = False
            MyShapeControl44.Visible = False
            MyShapeControl43.Visible = False
            ShapeControl122.Visible = False
            MyShapeControl4.Visible = False
            Label61.Visible = False
            MuxOutPort.Visible = False
            sbnVideo1Enable.Location = New Point(546, 210)
            sbnAudio1Enable.Location = New Point(567, 210)
        End If

        Call DoubleBufferControls(Me)

    End Sub

#Region "Set"
    ''' <summary>
    ''' Forwards to the base value in both directions; OutputPort_PortClick reads MyBase.ReadOnly
    ''' directly.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
        End Set
    End Property
    ''' <summary>
    ''' Refreshes every control from the board's current variable values. It takes the board from
    ''' the parent slot's location, updates state labels, then does the encoder sections inside
    ''' Try/Finally so Internal is lowered even if a lookup or parse throws. Port connections and
    ''' status labels follow.
    ''' </summary>
    Public Overrides Sub SetSystem()
        ' Skips the whole refresh while DoingSet is True.
        If DoingSet Then
            Exit Sub
        End If
        MyBase.SetSystem()
        ' Stops after the base refresh if the manager is disposed, since every board lookup below
        ' goes through it.
        If ParentSlotPanel.ParentManager.IsDisposed Then
            Exit Sub
        End If
        Dim CurrentVar As String
        Dim CurrentArray As String()
        Dim b As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        SetStateLabels(b)
        ' Raised so the CheckedChanged handlers return before calling SetVideoIn or SetAudioIn
        ' when this method checks a radio button.
        Internal = True
        Try

        ' On the first refresh, copies each input port's discrete value list into its
        ' ConnectableInputs; ports without a matching variable are left empty, and the list is
        ' never filled again.
        If firstTime Then
            For i As Integer = 0 To InputPorts.Length - 1
                Dim variable = b.Variables(InputPorts(i).PortName)
                If variable IsNot Nothing Then
                    For Each possValue As String In variable.DiscreteProperties.ValuesList
                        InputPorts(i).ConnectableInputs.Add(possValue)
                    Next
                End If
            Next
            firstTime = False
        End If

        '------------------------------ ENCODER 1 ------------------------------
        '------------------------------ VIDEO 1 ------------------------------

        CurrentVar = b.Variables("Video 1 In").CurrentValue.Trim

        ' Only these four values check a button; any other value leaves the previous selection as
        ' it is.
        Select Case CurrentVar
            Case "SFP3"
                rdbSfp3Enc1.Checked = True
            Case "SFP4"
                rdbSfp4Enc1.Checked = True
            Case "Test HD"
                rdbVideoTestHdEnc1.Checked = True
            Case "Test SD"
                rdbVideoTestSdEnc1.Checked = True
        End Select

        '-----------------------------------------------------------------------

        '------------------------------ AUDIO 1 ------------------------------

        CurrentVar = b.Variables("Audio 1 In").CurrentValue.Trim
        ' Each source value checks its button and, if the mute toggle shows muted, switches it
        ' back to speaker_on. "Mute" unchecks all five sources and switches the toggle to
        ' speaker_mute. Comparing Tag first means the image is only reassigned on a change of
        ' state. An unknown value changes nothing.
        Select Case CurrentVar
            Case "SDI"
                rdbSdiEnc1.Checked = True
                If sbnMuteEnc1.Tag = "Mute" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_on
                    sbnMuteEnc1.Tag = "On"
                End If
            Case "Analog1"
                rdbAnalog1Enc1.Checked = True
                If sbnMuteEnc1.Tag = "Mute" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_on
                    sbnMuteEnc1.Tag = "On"
                End If
            Case "Analog2"
                rdbAnalog2Enc1.Checked = True
                If sbnMuteEnc1.Tag = "Mute" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_on
                    sbnMuteEnc1.Tag = "On"
                End If
            Case "AES3 1"
                rdbAes3Enc1.Checked = True
                If sbnMuteEnc1.Tag = "Mute" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_on
                    sbnMuteEnc1.Tag = "On"
                End If
            Case "Test"
                rdbAudioTestEnc1.Checked = True
                If sbnMuteEnc1.Tag = "Mute" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_on
                    sbnMuteEnc1.Tag = "On"
                End If
            Case "Mute"
                rdbSdiEnc1.Checked = False
                rdbAnalog1Enc1.Checked = False
                rdbAnalog2Enc1.Checked = False
                rdbAes3Enc1.Checked = False
                rdbAudioTestEnc1.Checked = False
                If sbnMuteEnc1.Tag = "On" Then
                    sbnMuteEnc1.Image = My.Resources.speaker_mute
                    sbnMuteEnc1.Tag = "Mute"
                End If
        End Select

        ' The SDI sub-panel is usable only while SDI is the audio source; "Mute", "Test" or any
        ' analog source disable it.
        pnlSdi1.Enabled = CurrentVar = "SDI"

        CurrentVar = b.Variables("Audio 1 Grp").CurrentValue.Trim
        ' Removes only the word, so "GROUP 2" shows as " 2"; the result is not trimmed again.
        slblAudio1Grp.Text = CurrentVar.Replace("GROUP", "")

        '--------------------------------------------------------------------------------------
        'LEVELS 
        CurrentVar = b.Variables("Audio 1 Lev L").CurrentValue.Trim
        ' "--" means no reading, so the label and bar are hidden. Otherwise the value must be
        ' "<number> <unit>": "-12.5 dB" splits into "-12.5", which is parsed into Value, and "dB",
        ' which goes into Unit.
        If CurrentVar.Contains("--") Then
            lblLeftLevel1.Visible = False
            vbrAudio1LevL.Visible = False
        Else
            CurrentArray = CurrentVar.Split(New Char() {" "c})

            ' en-US culture keeps "." as the decimal separator whatever the machine's regional
            ' settings are.
            vbrAudio1LevL.Value = Double.Parse(CurrentArray(0), New Globalization.CultureInfo("En-US"))
            vbrAudio1LevL.Unit = CurrentArray(1)
            lblLeftLevel1.Visible = True
            vbrAudio1LevL.Visible = True
        End If

        CurrentVar = b.Variables("Audio 1 Lev R").CurrentValue.Trim
        If CurrentVar.Contains("--") Then
            lblRightLevel1.Visible = False
            vbrAudio1LevR.Visible = False
        Else
            CurrentArray = CurrentVar.Split(New Char() {" "c})
            vbrAudio1LevR.Value = Double.Parse(CurrentArray(0), New Globalization.CultureInfo("En-US"))
            vbrAudio1LevR.Unit = CurrentArray(1)
            lblRightLevel1.Visible = True
            vbrAudio1LevR.Visible = True
        End If

        '--------------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------------
        'ENABLES 
        CurrentVar = b.Variables("Video 1").CurrentValue.Trim
        ' Any value other than "Enabled" counts as disabled. The Tag test keeps repeated refreshes
        ' from reassigning the same image.
        Select Case CurrentVar
            Case "Enabled"
                If sbnVideo1Enable.Tag = "Disabled" Then
                    sbnVideo1Enable.Image = My.Resources.video
                    sbnVideo1Enable.Tag = "Enabled"
                End If
            Case Else
                If sbnVideo1Enable.Tag = "Enabled" Then
                    sbnVideo1Enable.Image = My.Resources.video_crossed
                    sbnVideo1Enable.Tag = "Disabled"
                End If
        End Select

        CurrentVar = b.Variables("Audio 1").CurrentValue.Trim
        Select Case CurrentVar
            Case "Enabled"
                If sbnAudio1Enable.Tag = "Disabled" Then
                    sbnAudio1Enable.Image = My.Resources.audio
                    sbnAudio1Enable.Tag = "Enabled"
                End If
            Case Else
                If sbnAudio1Enable.Tag = "Enabled" Then
                    sbnAudio1Enable.Image = My.Resources.audio_crossed
                    sbnAudio1Enable.Tag = "Disabled"
                End If
        End Select

        '--------------------------------------------------------------------------------------

        '------------------------------ ENCODER 2 ------------------------------

        If Not b.BoardName.Contains("ENR/1") Then
            '------------------------------ VIDEO 2 ------------------------------

            CurrentVar = b.Variables("Video 2 In").CurrentValue.Trim

            ' Reached only when the board name lacks "ENR/1", so the encoder 2 variables are
            ' never read on ENR/1 boards.
            Select Case CurrentVar
                Case "SFP3"
                    rdbSfp3Enc2.Checked = True
                Case "SFP4"
                    rdbSfp4Enc2.Checked = True
                Case "Test HD"
                    rdbVideoTestHdEnc2.Checked = True
                Case "Test SD"
                    rdbVideoTestSdEnc2.Checked = True
            End Select

            '-----------------------------------------------------------------------

            '------------------------------ AUDIO 2 ------------------------------

            CurrentVar = b.Variables("Audio 2 In").CurrentValue.Trim
            ' Mirrors the encoder 1 audio block, except that the AES input value here is "AES3 2".
            Select Case CurrentVar
                Case "SDI"
                    rdbSdiEnc2.Checked = True
                    If sbnMuteEnc2.Tag = "Mute" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_on
                        sbnMuteEnc2.Tag = "On"
                    End If
                Case "Analog1"
                    rdbAnalog1Enc2.Checked = True
                    If sbnMuteEnc2.Tag = "Mute" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_on
                        sbnMuteEnc2.Tag = "On"
                    End If
                Case "Analog2"
                    rdbAnalog2Enc2.Checked = True
                    If sbnMuteEnc2.Tag = "Mute" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_on
                        sbnMuteEnc2.Tag = "On"
                    End If
                Case "AES3 2"
                    rdbAes3Enc2.Checked = True
                    If sbnMuteEnc2.Tag = "Mute" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_on
                        sbnMuteEnc2.Tag = "On"
                    End If
                Case "Test"
                    rdbAudioTestEnc2.Checked = True
                    If sbnMuteEnc2.Tag = "Mute" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_on
                        sbnMuteEnc2.Tag = "On"
                    End If
                Case "Mute"
                    rdbSdiEnc2.Checked = False
                    rdbAnalog1Enc2.Checked = False
                    rdbAnalog2Enc2.Checked = False
                    rdbAes3Enc2.Checked = False
                    rdbAudioTestEnc2.Checked = False
                    If sbnMuteEnc2.Tag = "On" Then
                        sbnMuteEnc2.Image = My.Resources.speaker_mute
                        sbnMuteEnc2.Tag = "Mute"
                    End If
            End Select

            ' As for encoder 1, the second SDI sub-panel is enabled only for the "SDI" source.
            pnlSdi2.Enabled = CurrentVar = "SDI"

            '--------------------------------------------------------------------------------------
            'LEVELS 
            CurrentVar = b.Variables("Audio 2 Lev L").CurrentValue.Trim
            ' Same "--" and "<number> <unit>" handling as the encoder 1 level bars.
            If CurrentVar.Contains("--") Then
                lblLeftLevel2.Visible = False
                vbrAudio2LevL.Visible = False
            Else
                CurrentArray = CurrentVar.Split(New Char() {" "c})

                vbrAudio2LevL.Value = Double.Parse(CurrentArray(0), New Globalization.CultureInfo("En-US"))
                vbrAudio2LevL.Unit = CurrentArray(1)
                lblLeftLevel2.Visible = True
                vbrAudio2LevL.Visible = True
            End If

            CurrentVar = b.Variables("Audio 2 Lev R").CurrentValue.Trim
            If CurrentVar.Contains("--") Then
                lblRightLevel2.Visible = False
                vbrAudio2LevR.Visible = False
            Else
                CurrentArray = CurrentVar.Split(New Char() {" "c})
                vbrAudio2LevR.Value = Double.Parse(CurrentArray(0), New Globalization.CultureInfo("En-US"))
                vbrAudio2LevR.Unit = CurrentArray(1)
                lblRightLevel2.Visible = True
                vbrAudio2LevR.Visible = True
            End If

            CurrentVar = b.Variables("Audio 2 Grp").CurrentValue.Trim
            ' Strips "GROUP" without trimming, as for the encoder 1 group label.
            slblAudio2Grp.Text = CurrentVar.Replace("GROUP", "")

            '--------------------------------------------------------------------------------------

            '--------------------------------------------------------------------------------------
            'ENABLES 
            CurrentVar = b.Variables("Video 2").CurrentValue.Trim
            ' The Tag test swaps the image only when the enable state changes.
            Select Case CurrentVar
                Case "Enabled"
                    If sbnVideo2Enable.Tag = "Disabled" Then
                        sbnVideo2Enable.Image = My.Resources.video
                        sbnVideo2Enable.Tag = "Enabled"
                    End If
                Case Else
                    If sbnVideo2Enable.Tag = "Enabled" Then
                        sbnVideo2Enable.Image = My.Resources.video_crossed
                        sbnVideo2Enable.Tag = "Disabled"
                    End If
            End Select

            CurrentVar = b.Variables("Audio 2").CurrentValue.Trim
            Select Case CurrentVar
                Case "Enabled"
                    If sbnAudio2Enable.Tag = "Disabled" Then
                        sbnAudio2Enable.Image = My.Resources.audio
                        sbnAudio2Enable.Tag = "Enabled"
                    End If
                Case Else
                    If sbnAudio2Enable.Tag = "Enabled" Then
                        sbnAudio2Enable.Image = My.Resources.audio_crossed
                        sbnAudio2Enable.Tag = "Disabled"
                    End If
            End Select
        End If


        '--------------------------------------------------------------------------------------
        Finally
            ' Lowered here so user clicks after the refresh reach the Set calls again.
            Internal = False
        End Try
        If firstTime Then
            For i As Integer = 0 To InputPorts.Length - 1
                Dim variable = b.Variables(InputPorts(i).PortName)
                If variable IsNot Nothing Then
                    For Each possValue As String In variable.DiscreteProperties.ValuesList
                        InputPorts(i).ConnectableInputs.Add(possValue)
                    Next
                End If
            Next
            firstTime = False
        End If


        ' For each visible input port with a variable, sets ConnectionFrom to the variable's
        ' value. It then marks the output port with that PortName as colored and connected, and
        ' records the name. UpdateTree notes whether any ConnectionFrom changed since the last
        ' refresh.
        Dim UpdateTree As Boolean = False
        Dim UsedOutputs As New List(Of String)
        For i As Integer = 0 To InputPorts.Length - 1
            Dim Name As String = InputPorts(i).PortName
            Dim Var = b.Variables(Name)


            ' Hidden ports and ports without a board variable keep their previous ConnectionFrom
            ' and claim no output.
            If InputPorts(i) Is Nothing OrElse InputPorts(i).Visible = False OrElse Var Is Nothing Then
                Continue For
            End If

            If InputPorts(i).ConnectionFrom <> b.Variables(Name).CurrentValue.Trim Then
                UpdateTree = True
            End If
            InputPorts(i).ConnectionFrom = b.Variables(Name).CurrentValue.Trim


            ' Only the first output port whose name matches is marked.
            For Each myOutputPort In OutputPorts
                If myOutputPort.PortName = InputPorts(i).ConnectionFrom Then
                    myOutputPort.PortColored = True
                    myOutputPort.Connected = True
                    UsedOutputs.Add(myOutputPort.PortName)
                    Exit For
                End If
            Next
        Next

        ' Clears every output port that no input claimed in the loop above. The port the user has
        ' just clicked to start a connection (ConnectingOutput) is spared, so its coloring is
        ' kept.
        For Each myOutputPort In OutputPorts
            If myOutputPort Is Nothing Then
                Continue For
            End If
            If Not UsedOutputs.Contains(myOutputPort.PortName) AndAlso myOutputPort IsNot ConnectingOutput Then
                myOutputPort.PortColored = False
                myOutputPort.Connected = False
            End If
        Next

        ' Hiding and reshowing trPanel repaints it, and this happens only when a connection
        ' actually changed.
        If UpdateTree Then
            trPanel.Visible = False
            trPanel.Visible = True
        End If
        '--------------------------------------------------------------------------------------
        CurrentVar = b.Variables("Board Temp").CurrentValue.Trim
        ' "--" is shown unchanged after five spaces. Otherwise the value is parsed as an en-US
        ' float and shown with one decimal, e.g. "41.26" gives "     41.3 °C". If parsing fails,
        ' Temp stays 0 and "0.0 °C" is shown.
        If CurrentVar.Contains("--") Then
            lblBoardTemp.Text = StrDup(5, " ") & CurrentVar
        Else
            Dim Temp As Single
            Single.TryParse(CurrentVar, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), Temp)
            lblBoardTemp.Text = StrDup(5, " ") & Format(Temp, "0.0") & " °C"
        End If
        ' The DSP, FPGA and RamDisk values are shown exactly as read, after trimming.
        CurrentVar = b.Variables("DSP").CurrentValue.Trim
        lblDSP.Text = CurrentVar
        CurrentVar = b.Variables("FPGA S6").CurrentValue.Trim
        lblFpgaS6.Text = CurrentVar
        CurrentVar = b.Variables("FPGA V6").CurrentValue.Trim
        lblFpgaV6.Text = CurrentVar
        CurrentVar = b.Variables("RamDisk").CurrentValue.Trim
        lblRamDisk.Text = CurrentVar
    End Sub

#End Region


    ''' <summary>
    ''' The label text is updated before the Internal check, so it follows the radio state during
    ''' refreshes too; unchecking restores plain "SDI". Only a user check with Internal lowered
    ''' sends "SFP3".
    ''' </summary>
    Private Sub rdbSfp3Enc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSfp3Enc1.CheckedChanged
        If rdbSfp3Enc1.Checked Then
            lblSdi1.Text = "SDI (SFP 3)"
        Else
            lblSdi1.Text = "SDI"
        End If
        If Internal OrElse Not rdbSfp3Enc1.Checked Then
            Exit Sub
        End If
        SetVideoIn1("SFP3")
    End Sub

    ''' <summary>
    ''' Same pattern as the SFP3 handler, labelling "SFP 4" and sending "SFP4".
    ''' </summary>
    Private Sub rdbSfp4Enc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSfp4Enc1.CheckedChanged
        If rdbSfp4Enc1.Checked Then
            lblSdi1.Text = "SDI (SFP 4)"
        Else
            lblSdi1.Text = "SDI"
        End If
        If Internal OrElse Not rdbSfp4Enc1.Checked Then
            Exit Sub
        End If
        SetVideoIn1("SFP4")
    End Sub

    ''' <summary>
    ''' The uncheck event, raised when another button in the group takes the check, is ignored, as
    ''' are checks made during a refresh.
    ''' </summary>
    Private Sub rdbVideoTestSdEnc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbVideoTestSdEnc1.CheckedChanged
        If Internal OrElse Not rdbVideoTestSdEnc1.Checked Then
            Exit Sub
        End If
        SetVideoIn1("Test SD")
    End Sub

    Private Sub rdbVideoTestHdEnc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbVideoTestHdEnc1.CheckedChanged
        If Internal OrElse Not rdbVideoTestHdEnc1.Checked Then
            Exit Sub
        End If
        SetVideoIn1("Test HD")
    End Sub

    ''' <summary>
    ''' The audio source handlers send the exact strings that SetSystem matches on "Audio 1 In".
    ''' </summary>
    Private Sub rdbSdiEnc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSdiEnc1.CheckedChanged
        If Internal OrElse Not rdbSdiEnc1.Checked Then
            Exit Sub
        End If
        SetAudioIn1("SDI")
    End Sub

    Private Sub rdbAnalog1Enc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAnalog1Enc1.CheckedChanged
        If Internal OrElse Not rdbAnalog1Enc1.Checked Then
            Exit Sub
        End If
        SetAudioIn1("Analog1")
    End Sub

    Private Sub rdbAnalog2Enc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAnalog2Enc1.CheckedChanged
        If Internal OrElse Not rdbAnalog2Enc1.Checked Then
            Exit Sub
        End If
        SetAudioIn1("Analog2")
    End Sub

    Private Sub rdbAes3Enc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAes3Enc1.CheckedChanged
        If Internal OrElse Not rdbAes3Enc1.Checked Then
            Exit Sub
        End If
        SetAudioIn1("AES3 1")
    End Sub

    Private Sub rdbAudioTestEnc1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAudioTestEnc1.CheckedChanged
        If Internal OrElse Not rdbAudioTestEnc1.Checked Then
            Exit Sub
        End If
        SetAudioIn1("Test")
    End Sub

    ''' <summary>
    ''' Encoder 2 counterpart; it updates lblSdi2 and sends the value through SetVideoIn2.
    ''' </summary>
    Private Sub rdbSfp3Enc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSfp3Enc2.CheckedChanged
        If rdbSfp3Enc2.Checked Then
            lblSdi2.Text = "SDI (SFP 3)"
        Else
            lblSdi2.Text = "SDI"
        End If
        If Internal OrElse Not rdbSfp3Enc2.Checked Then
            Exit Sub
        End If
        SetVideoIn2("SFP3")
    End Sub

    Private Sub rdbSfp4Enc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSfp4Enc2.CheckedChanged
        If rdbSfp4Enc2.Checked Then
            lblSdi2.Text = "SDI (SFP 4)"
        Else
            lblSdi2.Text = "SDI"
        End If
        If Internal OrElse Not rdbSfp4Enc2.Checked Then
            Exit Sub
        End If
        SetVideoIn2("SFP4")
    End Sub

    Private Sub rdbVideoTestSdEnc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbVideoTestSdEnc2.CheckedChanged
        If Internal OrElse Not rdbVideoTestSdEnc2.Checked Then
            Exit Sub
        End If
        SetVideoIn2("Test SD")
    End Sub

    Private Sub rdbVideoTestHdEnc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbVideoTestHdEnc2.CheckedChanged
        If Internal OrElse Not rdbVideoTestHdEnc2.Checked Then
            Exit Sub
        End If
        SetVideoIn2("Test HD")
    End Sub

    ''' <summary>
    ''' Encoder 2 audio sources go through SetAudioIn2 and use "AES3 2" for the AES input.
    ''' </summary>
    Private Sub rdbSdiEnc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbSdiEnc2.CheckedChanged
        If Internal OrElse Not rdbSdiEnc2.Checked Then
            Exit Sub
        End If
        SetAudioIn2("SDI")
    End Sub

    Private Sub rdbAnalog1Enc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAnalog1Enc2.CheckedChanged
        If Internal OrElse Not rdbAnalog1Enc2.Checked Then
            Exit Sub
        End If
        SetAudioIn2("Analog1")
    End Sub

    Private Sub rdbAnalog2Enc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAnalog2Enc2.CheckedChanged
        If Internal OrElse Not rdbAnalog2Enc2.Checked Then
            Exit Sub
        End If
        SetAudioIn2("Analog2")
    End Sub

    Private Sub rdbAes3Enc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAes3Enc2.CheckedChanged
        If Internal OrElse Not rdbAes3Enc2.Checked Then
            Exit Sub
        End If
        SetAudioIn2("AES3 2")
    End Sub

    Private Sub rdbAudioTestEnc2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbAudioTestEnc2.CheckedChanged
        If Internal OrElse Not rdbAudioTestEnc2.Checked Then
            Exit Sub
        End If
        SetAudioIn2("Test")
    End Sub

    ''' <summary>
    ''' Acts only while the toggle reads "On", so a second click while muted does nothing; unmuting
    ''' happens by choosing a source. The image and Tag are not changed here, but switch when
    ''' SetSystem next reads "Mute" back from "Audio 1 In".
    ''' </summary>
    Private Sub sbnMuteEnc1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnMuteEnc1.Click
        If sbnMuteEnc1.Tag = "On" Then
            Internal = True
            rdbSdiEnc1.Checked = False
            rdbAnalog1Enc1.Checked = False
            rdbAnalog2Enc1.Checked = False
            rdbAes3Enc1.Checked = False
            rdbAudioTestEnc1.Checked = False
            Internal = False
            SetAudioIn1("Mute")
        End If
    End Sub

    ''' <summary>
    ''' Same as the encoder 1 mute, clearing the encoder 2 sources and sending "Mute" through
    ''' SetAudioIn2.
    ''' </summary>
    Private Sub sbnMuteEnc2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sbnMuteEnc2.Click
        If sbnMuteEnc2.Tag = "On" Then
            Internal = True
            rdbSdiEnc2.Checked = False
            rdbAnalog1Enc2.Checked = False
            rdbAnalog2Enc2.Checked = False
            rdbAes3Enc2.Checked = False
            rdbAudioTestEnc2.Checked = False
            Internal = False
            SetAudioIn2("Mute")
        End If
    End Sub

    ''' <summary>
    ''' Ignored in read-only mode. Otherwise it colors the clicked port, saves its PortColor in
    ''' tempColor, and records it as ConnectingOutput with Connecting raised. SetSystem's clearing
    ''' pass skips this port while it is pending.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If MyBase.ReadOnly Then
            Exit Sub
        Else
            sender.PortColored = True
            tempColor = sender.PortColor
            ConnectingOutput = sender
            Connecting = True
        End If
    End Sub
End Class
