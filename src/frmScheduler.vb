''' <summary>
''' Edits a fixed list of fifty scheduled events, each shown as a SchedulerItem row stacked in
''' Panel1, with row i matching Scheduler.Events(i). The constructor builds the rows and Load resets
''' them, filling every site combo from SiteList, so SiteList must be filled before the form loads.
''' Shown copies the stored events back into the rows. Save copies the rows into Scheduler, saves
''' the project, and then starts or stops tmrScheduler depending on whether any event is enabled.
''' </summary>
Public Class frmScheduler
    ''' <summary>
    ''' Declared with upper bound 49, so it holds fifty rows, indexed 0 to 49 like Scheduler.Events.
    ''' </summary>
    Public SchedulerItems(49) As SchedulerItem
    Dim _SiteList As New List(Of String)
    ReadOnly Property SiteList As List(Of String)
        Get
            Return _SiteList
        End Get
    End Property

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        For i As Byte = 0 To 49 Step 1
            SchedulerItems(i) = New SchedulerItem
            SchedulerItems(i).Left = 0
            ' Rows are 31 pixels apart below a 7 pixel margin, so row 0 sits at 7 and row 49 at 7
            ' + 49 * 31 = 1526.
            SchedulerItems(i).Top = 7 + i * (31)
            ' Numbers the rows from 1 and pads to two digits, so index 0 shows "01" and index 49
            ' shows "50".
            SchedulerItems(i).lblNumber.Text = (i + 1).ToString.PadLeft(2, "0")
            SchedulerItems(i).Tag = i
            Me.Panel1.Controls.Add(SchedulerItems(i))
        Next
    End Sub

    Private Sub frmScheduler_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For i As Byte = 0 To 49 Step 1
            SchedulerItems(i).cmbSite.Items.Clear()
            For Each site As String In Me.SiteList
                ' Line breaks in site names become spaces, so the combo text can differ from the
                ' stored name; Shown applies the same replacement, and Save maps back by index
                ' instead of by text.
                SchedulerItems(i).cmbSite.Items.Add(site.Replace(vbCrLf, " "))
            Next
            SchedulerItems(i).cmbSite.Text = ""


            SchedulerItems(i).cmbMainframe.Items.Clear()
            SchedulerItems(i).cmbMainframe.Text = ""
            SchedulerItems(i).cmbSlot.Items.Clear()
            SchedulerItems(i).cmbSlot.Text = ""
            SchedulerItems(i).cmbVariable.Items.Clear()
            SchedulerItems(i).cmbVariable.Text = ""
            SchedulerItems(i).TimeUpDown1.Hour = 0
            SchedulerItems(i).TimeUpDown1.Minute = 0
            SchedulerItems(i).cmbValue.Items.Clear()
            SchedulerItems(i).cmbValue.Text = ""
            ' Each row starts in discrete mode, with the value combo visible and the numeric box
            ' and unit label hidden.
            SchedulerItems(i).cmbValue.Visible = True
            SchedulerItems(i).nudValue.Value = 0
            SchedulerItems(i).nudValue.Visible = False
            SchedulerItems(i).lblUnit.Visible = False
            SchedulerItems(i).chkEnabled.Checked = False
        Next
    End Sub

    Private Sub frmScheduler_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Check if a scheduler exists
        If Scheduler Is Nothing = False Then
            Dim dlg As New dlgStatus
            dlg.pct.Visible = True
            dlg.lbl.Text = "Loading scheduler ..."
            ' Centers the dialog over the form: with Top 100 and Height 600, the dialog's Top is
            ' 100 + (600 - 102) / 2 = 349.
            dlg.Height = 102
            dlg.Top = Me.Top + (Me.Height - dlg.Height) / 2
            dlg.Left = Me.Left + (Me.Width - dlg.Width) / 2
            dlg.Show(Me)
            ' Lets the dialog paint before the long loop starts; the DoEvents call inside the loop
            ' keeps it responsive.
            Application.DoEvents()

            For i As Byte = 0 To 49 Step 1
                Dim site As String = Scheduler.Events(i).SiteName
                Dim mainframe As String = Scheduler.Events(i).FrameLabel
                Dim slot As SByte = Scheduler.Events(i).Slot
                Dim value As String = Scheduler.Events(i).Value
                Dim siteIndex As Integer = frmMain.Sites.GetIndexOf(site)
                ' If the stored site or mainframe can no longer be found, the row keeps the empty
                ' state set by Load.
                If siteIndex <> -1 Then
                    Dim mainframeIndex As Integer = frmMain.Sites(siteIndex).GraphicEquipments.IndexOf(mainframe)
                    If mainframeIndex <> -1 Then

                        SchedulerItems(i).cmbSite.SelectedItem = site.Replace(vbCrLf, " ")
                        SchedulerItems(i).cmbMainframe.SelectedItem = mainframe
                        ' Rebuilds the slot text in the form Save parses, so slot -1 with board B
                        ' gives "Main (B)" and slot 3 gives "Slot 3 (B)".
                        If slot = -1 Then
                            SchedulerItems(i).cmbSlot.SelectedItem = "Main" & " (" & Scheduler.Events(i).BoardName & ")"
                        Else
                            SchedulerItems(i).cmbSlot.SelectedItem = "Slot " & slot & " (" & Scheduler.Events(i).BoardName & ")"
                        End If
                        SchedulerItems(i).cmbSlot.Text = SchedulerItems(i).cmbSlot.SelectedItem
                        SchedulerItems(i).cmbVariable.SelectedItem = Scheduler.Events(i).VariableName
                        SchedulerItems(i).cmbVariable.Text = Scheduler.Events(i).VariableName
                        If Scheduler.Events(i).VariableType = MyClasses.Mainframe.Board.VariableType.Discrete Then
                            SchedulerItems(i).cmbValue.SelectedItem = value
                            SchedulerItems(i).cmbValue.Text = value
                        Else
                            ' The stored string is converted implicitly to the box's numeric
                            ' value, so non-numeric text throws here.
                            SchedulerItems(i).nudValue.Value = value
                        End If
                        ' Days is stored as the combo's index, not as its text.
                        SchedulerItems(i).cmbDays.SelectedIndex = Scheduler.Events(i).Days
                        SchedulerItems(i).TimeUpDown1.Hour = Scheduler.Events(i).TimeHour
                        SchedulerItems(i).TimeUpDown1.Minute = Scheduler.Events(i).TimeMinute
                        SchedulerItems(i).chkEnabled.Checked = Scheduler.Events(i).Enabled

                        ' The row is disabled unless its site is listed and its mainframe is
                        ' online; its restored values still show.
                        If SchedulerItems(i).cmbSite.Items.Contains(site.Replace(vbCrLf, " ")) And frmMain.Sites(siteIndex).GraphicEquipments(mainframeIndex).GraphProperties.IsOnline Then
                            SchedulerItems(i).Enabled = True
                        Else
                            SchedulerItems(i).Enabled = False
                        End If
                    End If
                End If
                Application.DoEvents()
            Next
            dlg.Close()
        End If



        ' If the timer is already running when the form opens, this refreshes the countdown and
        ' shows the On state.
        If tmrScheduler.Enabled Then
            CalculateNextEvent()
            btnDeactivate.Enabled = True
            txtState.Text = "On"
            txtState.BackColor = Color.Yellow
            txtState.ForeColor = Color.Black
            frmMain.pctScheduler.Visible = True
        End If
    End Sub


    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        'Create scheduler object
        If Scheduler Is Nothing Then Scheduler = New SchedulerCls
        Try
            For i As Byte = 0 To 49 Step 1
                ' This tests whether the checkbox can be used, not whether it is checked; the
                ' checked state is stored separately as Enabled further down.
                If SchedulerItems(i).chkEnabled.Enabled Then
                    Scheduler.Events(i) = New SchedulerEventCollection.SchedulerEvent
                    ' Finds the site through SiteList at the combo's selected index, so the combo
                    ' order must match SiteList. With no selection the index is -1, which throws
                    ' and ends the loop.
                    Dim s As Site = frmMain.Sites(SiteList(SchedulerItems(i).cmbSite.SelectedIndex))
                    Scheduler.Events(i).SiteName = s.SiteName
                    Scheduler.Events(i).FrameLabel = SchedulerItems(i).cmbMainframe.Text
                    If SchedulerItems(i).cmbSlot.Text.StartsWith("Main") OrElse SchedulerItems(i).cmbSlot.Text.StartsWith("Controller") Then
                        Scheduler.Events(i).Slot = -1
                    Else
                        ' Takes the one character after "Slot ", so "Slot 3 (B)" gives "3" and
                        ' only single-digit slots can be stored.
                        Scheduler.Events(i).Slot = SchedulerItems(i).cmbSlot.Text.Substring(5, 1)
                    End If
                    ' Uses the text after the first "(" minus the closing bracket: "Slot 3 (B)"
                    ' gives "B".
                    Scheduler.Events(i).BoardName = SchedulerItems(i).cmbSlot.Text.Split("(")(1).Trim(")")
                    Scheduler.Events(i).VariableName = SchedulerItems(i).Variable.Name
                    Scheduler.Events(i).VariableType = SchedulerItems(i).Variable.Type
                    Scheduler.Events(i).Days = SchedulerItems(i).cmbDays.SelectedIndex
                    Scheduler.Events(i).TimeHour = SchedulerItems(i).TimeUpDown1.Hour
                    Scheduler.Events(i).TimeMinute = SchedulerItems(i).TimeUpDown1.Minute
                    If SchedulerItems(i).Variable.Type = MyClasses.Mainframe.TextFile.TextFileVariable.TextFileVariableType.Discrete Then
                        Scheduler.Events(i).Value = SchedulerItems(i).cmbValue.Text
                    Else
                        Scheduler.Events(i).Value = SchedulerItems(i).nudValue.Value
                    End If
                    Scheduler.Events(i).Enabled = SchedulerItems(i).chkEnabled.Checked
                    Scheduler.Events(i).SnmpPort = s.GraphicEquipments.Item(SchedulerItems(i).cmbMainframe.Text).Equipment.SnmpPort
                Else
                    Scheduler.Events(i).Clear()
                End If
            Next
        Catch ex As Exception
            ' An error stops the loop: earlier rows keep their new values, later rows are left
            ' unchanged, and the project is still saved below.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Try
            frmMain.SaveProject(CurrentProjectFilePath)
        Catch ex As Exception
            MsgBox("Error saving project: " & ex.Message)
        End Try

        If Scheduler Is Nothing = False Then
            ' The first enabled event is enough to start the timer; the method exits there, so the
            ' reset below runs only when no event is enabled.
            For i As Byte = 0 To Scheduler.Events.Count - 1 Step 1
                If Scheduler.Events(i).Enabled Then
                    CalculateNextEvent()
                    tmrScheduler.Start()
                    btnDeactivate.Enabled = True
                    txtState.Text = "On"
                    txtState.BackColor = Color.Yellow
                    txtState.ForeColor = Color.Black
                    frmMain.pctScheduler.Visible = True
                    Exit Sub
                End If
            Next
            ' Dashes mark an idle scheduler after a save, whereas Deactivate blanks the same
            ' fields.
            txtNextEventNumber.Text = "-"
            txtDays.Text = "-"
            txtHours.Text = "--"
            txtMins.Text = "--"
            txtSecs.Text = "--"
            tmrScheduler.Stop()
            btnDeactivate.Enabled = False
            txtState.Text = "Off"
            txtState.BackColor = Color.FromArgb(64, 64, 64)
            txtState.ForeColor = Color.White
            frmMain.pctScheduler.Visible = False
        End If
    End Sub

    Private Sub btnDeactivate_Click(sender As System.Object, e As System.EventArgs) Handles btnDeactivate.Click
        tmrScheduler.Stop()
        tmrScheduler.Stop()
        txtNextEventNumber.Text = ""
        txtDays.Text = ""
        txtHours.Text = ""
        txtMins.Text = ""
        txtSecs.Text = ""
        btnDeactivate.Enabled = False
        txtState.Text = "Off"
        txtState.BackColor = Color.FromArgb(64, 64, 64)
        txtState.ForeColor = Color.White
        frmMain.pctScheduler.Visible = False
        ' Empties NextEventIndices along with stopping the timer, so nothing from the last run
        ' carries over to the next start.
        NextEventIndices.Clear()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
