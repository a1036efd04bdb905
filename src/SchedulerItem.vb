' A user control that builds one scheduled setting by walking a cascade of site, mainframe, slot,
' variable, day, time, value and enabled flag. Each selection handler resets every control
' downstream of it, fills the next list from the chosen item, and enables only that next control,
' so the user must pick in order. The chosen mainframe and variable are kept in fields and exposed
' through read-only properties for the hosting form. The Clear button resets the whole cascade and
' raises Cleared.
Imports MyClasses
Imports MyClasses.Mainframe.Board
Imports MyClasses.Mainframe.Board.MainBoard
Imports MyClasses.Mainframe.TextFile
Imports MyClasses.MyMath

Public Class SchedulerItem

    ''' <summary>
    ''' Fills the day list with "Every Day" followed by the name of each DaysEnum value from 1 to 7,
    ''' so a list index equals its enum value: index 0 is "Every Day" and index 3 maps to DaysEnum
    ''' value 3.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        cmbDays.Items.Add("Every Day")
        For i As Byte = 1 To 7
            Dim lDay As SchedulerEventCollection.SchedulerEvent.DaysEnum = CType(i, SchedulerEventCollection.SchedulerEvent.DaysEnum)
            cmbDays.Items.Add([Enum].GetName(GetType(SchedulerEventCollection.SchedulerEvent.DaysEnum), lDay))
        Next
    End Sub

    Private Sub SchedulerItem_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Holds the variable last picked in the variable list; Nothing until a variable is chosen, and
    ''' btnClear leaves it unchanged.
    ''' </summary>
    ReadOnly Property Variable As MenuVariable
        Get
            Return lVariable
        End Get
    End Property

    ''' <summary>
    ''' Holds the mainframe last picked in the mainframe list; Nothing until one is chosen, and
    ''' btnClear leaves it unchanged.
    ''' </summary>
    ReadOnly Property SettingMainframe As GraphicMainframe
        Get
            Return mfr
        End Get
    End Property

    ''' <summary>
    ''' Empties and disables every list below the site, and puts the value area back to its default
    ''' layout of the value list shown and the numeric box and unit hidden.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As System.EventArgs) Handles btnClear.Click
        cmbSite.Text = ""
        ' Setting the index to -1 raises the site handler, whose guard exits at once, so no
        ' mainframes are reloaded.
        cmbSite.SelectedIndex = -1
        cmbMainframe.Items.Clear()
        cmbMainframe.Text = ""
        cmbMainframe.SelectedIndex = -1
        cmbMainframe.Enabled = False
        cmbSlot.Items.Clear()
        cmbSlot.Text = ""
        cmbSlot.SelectedIndex = -1
        cmbSlot.Enabled = False
        cmbVariable.Items.Clear()
        cmbVariable.Text = ""
        cmbVariable.SelectedIndex = -1
        cmbVariable.Enabled = False
        cmbDays.Text = ""
        cmbDays.SelectedIndex = -1
        cmbDays.Enabled = False
        TimeUpDown1.Hour = 0
        TimeUpDown1.Minute = 0
        TimeUpDown1.Enabled = False
        cmbValue.Items.Clear()
        cmbValue.Text = ""
        cmbValue.SelectedIndex = -1
        cmbValue.Enabled = False
        cmbValue.Visible = True
        nudValue.Visible = False
        lblUnit.Visible = False
        chkEnabled.Checked = False
        chkEnabled.Enabled = False
        ' Raised only after every control has been reset, so listeners see the item already empty.
        RaiseEvent Cleared(Me)
    End Sub

    Public Event Cleared(ByVal sender As SchedulerItem)

    Private Sub cmbSite_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSite.SelectedIndexChanged
        If cmbSite.SelectedIndex = -1 Then
            Exit Sub
        End If

        cmbMainframe.Items.Clear()
        cmbMainframe.SelectedIndex = -1
        cmbMainframe.Text = ""
        cmbSlot.Items.Clear()
        cmbSlot.SelectedIndex = -1
        cmbSlot.Text = ""
        cmbSlot.Enabled = False
        cmbVariable.Items.Clear()
        cmbVariable.SelectedIndex = -1
        cmbVariable.Text = ""
        cmbVariable.Enabled = False
        cmbDays.SelectedIndex = -1
        cmbDays.Text = ""
        cmbDays.Enabled = False
        TimeUpDown1.Enabled = False
        cmbValue.Items.Clear()
        cmbValue.SelectedIndex = -1
        cmbValue.Text = ""
        cmbValue.Enabled = False
        nudValue.Enabled = False
        chkEnabled.Enabled = False

        ' The site list index is mapped through the parent form's SiteList, so the control must be
        ' hosted on a frmScheduler and the combo entries must follow SiteList order; CType throws
        ' for any other parent form.
        Dim lSite As String = CType(Me.ParentForm, frmScheduler).SiteList(cmbSite.SelectedIndex)
        Dim lSiteIndex As Integer = frmMain.Sites.GetIndexOf(lSite)
        For i As Integer = 0 To frmMain.Sites(lSiteIndex).GraphicEquipments.Count - 1
            ' Only online equipment is listed, so a mainframe list index does not match its
            ' position in GraphicEquipments.
            If frmMain.Sites(lSiteIndex).GraphicEquipments(i).GraphProperties.IsOnline Then
                cmbMainframe.Items.Add(frmMain.Sites(lSiteIndex).GraphicEquipments(i).GraphProperties.Label)
            End If
        Next
        ' The mainframe list is enabled only here, after the site's online equipment has been
        ' listed.
        cmbMainframe.Enabled = True
    End Sub

    Private mfr As GraphicMainframe
    Private Sub cmbMainframe_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbMainframe.SelectedIndexChanged
        frmScheduler.Cursor = Cursors.WaitCursor
        ' Lets the wait cursor appear before the directory listing and board downloads block the
        ' UI thread.
        Application.DoEvents()
        cmbSlot.Items.Clear()
        cmbSlot.SelectedIndex = -1
        cmbSlot.Text = ""
        cmbSlot.Enabled = False
        cmbVariable.Items.Clear()
        cmbVariable.SelectedIndex = -1
        cmbVariable.Text = ""
        cmbVariable.Enabled = False
        cmbDays.SelectedIndex = -1
        cmbDays.Text = ""
        cmbDays.Enabled = False
        TimeUpDown1.Enabled = False
        cmbValue.Items.Clear()
        cmbValue.SelectedIndex = -1
        cmbValue.Text = ""
        cmbValue.Enabled = False
        nudValue.Enabled = False
        chkEnabled.Enabled = False

        Dim lSiteIndex As Integer = frmMain.Sites.GetIndexOf(CType(Me.ParentForm, frmScheduler).SiteList(cmbSite.SelectedIndex))
        Dim lSite As Site = frmMain.Sites(lSiteIndex)
        ' Because offline equipment was skipped, the equipment is found through IndexOf on the
        ' selected item rather than through SelectedIndex.
        mfr = lSite.GraphicEquipments(lSite.GraphicEquipments.IndexOf(cmbMainframe.SelectedItem))
        ' The main board is always offered first, with the "Main" prefix that the slot and
        ' variable handlers test for.
        cmbSlot.Items.Add("Main (" & mfr.AssociatedFrame.MainBoard.BoardName & ")")
        ' Slot boards are scanned only when ChildManager is Nothing; otherwise only the main board
        ' entry is offered.
        If mfr.ChildManager Is Nothing Then
            Dim lDir() As String
            ' The directory is listed once and reused for every slot.
            lDir = mfr.AssociatedFrame.ListDirectory("/user_flash/menu/Current")
            For i As Integer = 0 To mfr.AssociatedFrame.Slots.Count - 1
                For Each s As String In lDir
                    ' Substring match: an entry containing "slot2" triggers a download for board
                    ' 2, once per matching entry.
                    If s.Contains("slot" & i) Then
                        mfr.AssociatedFrame.Slots.Board(i).DownloadTextFile()
                    End If
                Next
                ' Boards without a name are not listed, so slot list positions do not follow slot
                ' numbers and the number is read back from the text.
                If mfr.AssociatedFrame.Slots.Board(i).BoardName IsNot Nothing Then
                    cmbSlot.Items.Add("Slot " & i & " (" & mfr.AssociatedFrame.Slots.Board(i).BoardName & ")")
                End If
            Next
        End If
        cmbSlot.Enabled = True
        frmScheduler.Cursor = Cursors.Default
    End Sub

    Private Sub cmbSlot_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSlot.SelectedIndexChanged
        cmbVariable.Items.Clear()
        cmbVariable.SelectedIndex = -1
        cmbVariable.Text = ""
        cmbVariable.Enabled = False
        cmbDays.SelectedIndex = -1
        cmbDays.Text = ""
        cmbDays.Enabled = False
        TimeUpDown1.Enabled = False
        cmbValue.Items.Clear()
        cmbValue.SelectedIndex = -1
        cmbValue.Text = ""
        cmbValue.Enabled = False
        nudValue.Enabled = False
        chkEnabled.Enabled = False

        Dim lBoardVariables As MenuVariableCollection
        ' Either prefix selects the main board; any other entry is taken as a slot.
        If cmbSlot.Text.StartsWith("Main") OrElse cmbSlot.Text.StartsWith("Controller") Then
            lBoardVariables = mfr.AssociatedFrame.MainBoard.Variables
        Else
            ' Reads the single character after "Slot ": "Slot 2 (Name)" gives "2", so board 2.
            Dim lBoard As Byte = CByte(cmbSlot.Text.Substring(5, 1))
            lBoardVariables = mfr.AssociatedFrame.Slots.Board(lBoard).Variables
        End If
        For Each Var As MenuVariable In lBoardVariables
            ' Read-only, hidden and IsC variables are left out of the list.
            If Not (Var.IsReadOnly Or Var.IsHidden Or Var.IsC) Then
                cmbVariable.Items.Add(Var.Name)
            End If
        Next
        cmbVariable.Enabled = True
    End Sub

    Private lVariable As MenuVariable
    Private Sub cmbVariable_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVariable.SelectedIndexChanged
        cmbDays.SelectedIndex = -1
        cmbDays.Text = ""
        cmbDays.Enabled = False
        TimeUpDown1.Enabled = False
        cmbValue.Items.Clear()
        cmbValue.SelectedIndex = -1
        cmbValue.Text = ""
        cmbValue.Enabled = False
        nudValue.Enabled = False
        chkEnabled.Enabled = False

        ' Both branches do the same setup; only the board they read from differs.
        If cmbSlot.Text.StartsWith("Main") OrElse cmbSlot.Text.StartsWith("Controller") Then
            Dim lBrd As Mainframe.Board = mfr.AssociatedFrame.MainBoard
            ' The variable is looked up by its name; CByte throws an OverflowException for any
            ' index outside 0 to 255.
            Dim lVarIndex As Byte = CByte(lBrd.Variables.IndexOf(cmbVariable.Text))
            If lBrd.Variables(lVarIndex).Type = TextFileVariable.TextFileVariableType.Discrete Then
                cmbValue.Items.AddRange(lBrd.Variables(lVarIndex).DiscreteProperties.ValuesList)
                cmbValue.Text = lBrd.Variables(lVarIndex).CurrentValue
                cmbValue.Enabled = True
                cmbValue.Visible = True
                nudValue.Visible = False
                lblUnit.Visible = False
            Else
                ' Minimum, maximum, step and decimals are set before Value, because a
                ' NumericUpDown throws ArgumentOutOfRangeException for a value outside its range.
                ' For example, 0, 10, 0.5 and 1 give arrows that step by 0.5, shown with one
                ' decimal.
                nudValue.Minimum = lBrd.Variables(lVarIndex).ContinuousProperties.BottomValue
                nudValue.Maximum = lBrd.Variables(lVarIndex).ContinuousProperties.UpperValue
                nudValue.Increment = lBrd.Variables(lVarIndex).ContinuousProperties.StepValue
                nudValue.DecimalPlaces = lBrd.Variables(lVarIndex).ContinuousProperties.DecimalPlaces
                ' CDecimal throws if the current value text is not numeric.
                nudValue.Value = CDecimal(lBrd.Variables(lVarIndex).CurrentValue)
                lblUnit.Text = lBrd.Variables(lVarIndex).Unit

                cmbValue.Visible = False
                nudValue.Enabled = True
                lblUnit.Enabled = True
                nudValue.Visible = True
                lblUnit.Visible = True
            End If
            lVariable = lBrd.Variables(lVarIndex)
        Else
            Dim lBrdInd As Byte = CByte(cmbSlot.Text.Substring(5, 1))
            Dim lBrd As Mainframe.Board = mfr.AssociatedFrame.Slots.Board(lBrdInd)
            Dim lVarIndex As Byte = CByte(lBrd.Variables.IndexOf(cmbVariable.Text))
            If lBrd.Variables(lVarIndex).Type = TextFileVariable.TextFileVariableType.Discrete Then
                cmbValue.Items.AddRange(lBrd.Variables(lVarIndex).DiscreteProperties.ValuesList)
                cmbValue.Text = lBrd.Variables(lVarIndex).CurrentValue
                cmbValue.Enabled = True
                cmbValue.Visible = True
                nudValue.Visible = False
                lblUnit.Visible = False
                lVariable = lBrd.Variables(lVarIndex)
            Else
                nudValue.Minimum = lBrd.Variables(lVarIndex).ContinuousProperties.BottomValue
                nudValue.Maximum = lBrd.Variables(lVarIndex).ContinuousProperties.UpperValue
                nudValue.Increment = lBrd.Variables(lVarIndex).ContinuousProperties.StepValue
                nudValue.DecimalPlaces = lBrd.Variables(lVarIndex).ContinuousProperties.DecimalPlaces
                nudValue.Value = CDecimal(lBrd.Variables(lVarIndex).CurrentValue)
                lblUnit.Text = lBrd.Variables(lVarIndex).Unit

                cmbValue.Visible = False
                nudValue.Enabled = True
                lblUnit.Enabled = True
                nudValue.Visible = True
                lblUnit.Visible = True
            End If
            lVariable = lBrd.Variables(lVarIndex)
        End If

        ' Defaults for a new entry: "Every Day", the current time, and the entry enabled.
        cmbDays.SelectedIndex = 0
        cmbDays.Enabled = True
        TimeUpDown1.Hour = Now.Hour
        TimeUpDown1.Minute = Now.Minute
        TimeUpDown1.Enabled = True
        chkEnabled.Checked = True
        chkEnabled.Enabled = True
    End Sub

    ''' <summary>
    ''' Backing field for Enabled; it starts True.
    ''' </summary>
    Private lEnabled As Boolean = True
    ''' <summary>
    ''' Sets every child control to the same state, so setting True re-enables controls that the
    ''' cascade had left disabled.
    ''' </summary>
    Property Enabled As Boolean
        Get
            Return lEnabled
        End Get
        Set(value As Boolean)
            lEnabled = value
            Me.cmbSite.Enabled = value
            Me.cmbMainframe.Enabled = value
            Me.cmbSlot.Enabled = value
            Me.cmbVariable.Enabled = value
            Me.cmbDays.Enabled = value
            Me.TimeUpDown1.Enabled = value
            Me.cmbValue.Enabled = value
            Me.nudValue.Enabled = value
            Me.lblUnit.Enabled = value
            Me.chkEnabled.Enabled = value
        End Set
    End Property
End Class
