''' <summary>
''' Displays one slot's firmware status as a titled row of FirmwareUpdateItem children laid out left
''' to right, with an overall state icon and an update button. The revision overload of SetItem
''' first decides whether updating is permitted, then colours each component and the overall icon;
''' the string overload only lists text. SetItem adds children without removing earlier ones, so
''' Clear is needed between calls to avoid stacked entries. Clicking the button raises DoUpdate with
''' this row as sender.
''' </summary>
Public Class SlotUpdateItem
    Private _ParentPanel As FirmwareManagerPanel
    Private _NeedUpdate As Boolean
    Private _UpdatePkg As UpdatePackage
    Private _Slot As Integer

    Public Sub New(ByVal parent As FirmwareManagerPanel, ByVal slot As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentPanel = parent
        ' The parent panel and slot number are used in SetItem to look up the board name for the
        ' CPLD threshold.
        _Slot = slot
        Me.pctUpdateState.Visible = False
        MyPanel24.TextMarginHorizontal = 3
        btnUpdate.Visible = False

    End Sub

    ReadOnly Property Slot As Integer
        Get
            Return _Slot
        End Get
    End Property

    Property Title As String
        Get
            Return MyPanel24.Text
        End Get
        Set(value As String)
            MyPanel24.Text = value
        End Set
    End Property

    ReadOnly Property UpdatePkg As UpdatePackage
        Get
            Return Me._UpdatePkg
        End Get
    End Property

    ReadOnly Property NeedUpdate As Boolean
        Get
            Return Me._NeedUpdate
        End Get
    End Property

    Public Sub Clear()
        MyPanel24.TextMarginHorizontal = 3
        pctUpdateState.Image = Nothing
        btnUpdate.Visible = False
        Me.Panel1.Visible = False
        Me.lblCurrent.Visible = False
        Me.lblAvailable.Visible = False

        ' Iterates backwards so removing a child does not shift the indices still to be visited.
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Dim ctrl As Control = Me.Controls(i)

            If TypeOf ctrl Is FirmwareUpdateItem Then
                Me.Controls.RemoveAt(i)
                ctrl.Dispose()
                ctrl = Nothing
            End If
        Next
    End Sub

    Public Sub SetItem(ByVal SwName As String(), ByVal CurrentRev() As MyClasses.FirmwareRevision, ByVal AvailableRev() As MyClasses.FirmwareRevision, ByVal UpdatePkg As UpdatePackage)
        Dim NeedUpdate As Boolean
        ' Starts True and is cleared by a DSP or CPLD revision below its threshold, or when no
        ' non-CPLD component has an available revision; it gates the yellow images, the yellow
        ' state and the update button.
        Dim MandatoryUpdate As Boolean = True
        _UpdatePkg = Nothing
        _NeedUpdate = False

        Dim HasRev As Boolean = False
        For i As Integer = 0 To SwName.Length - 1
            ' SwName, CurrentRev and AvailableRev are parallel arrays, so both revision arrays
            ' need at least SwName.Length entries; names are compared upper-cased.
            If SwName(i).ToUpper.StartsWith("DSP") AndAlso CurrentRev(i).IsLowerThen("10.0") Then
                MandatoryUpdate = False
            ElseIf SwName(i).ToUpper = "CPLD" Then
                ' Boards whose name contains "DTX/1" use a 1.11 CPLD threshold; all others use
                ' 10.0.
                If _ParentPanel.ParentManager.ParentMainframe.AssociatedFrame.Slots.Board(Me.Slot).BoardName.Contains("DTX/1") Then
                    If CurrentRev(i).IsLowerThen("1.11") Then
                        MandatoryUpdate = False
                    End If
                Else
                    If CurrentRev(i).IsLowerThen("10.0") Then
                        MandatoryUpdate = False
                    End If
                End If
            End If

            If SwName(i).ToUpper() <> "CPLD" AndAlso Not AvailableRev(i).IsEmpty Then
                HasRev = True
            End If
        Next

        If Not HasRev Then
            MandatoryUpdate = False
        End If

        Dim X As Integer = lblAvailable.Right + 6
        Dim CPLDRevExceeded As Boolean = False

        For i As Integer = 0 To SwName.Length - 1
            Dim Image As Image = Nothing

            ' If neither comparison holds, Image stays Nothing. Example: current 9.0 against
            ' available 10.0 with MandatoryUpdate True gives yellow for a component named neither
            ' DSP nor CPLD, and red for CPLD.
            If CurrentRev(i).IsGreaterOrEqualsTo(AvailableRev(i)) Then
                Image = My.Resources.green11
            ElseIf CurrentRev(i).IsLowerThen(AvailableRev(i)) Then
                If MandatoryUpdate AndAlso SwName(i).ToUpper <> "CPLD" Then
                    Image = My.Resources.yellow11
                Else
                    Image = My.Resources.red11
                End If

                ' Only non-CPLD components drive NeedUpdate; an outdated CPLD is tracked
                ' separately and only affects the overall icon.
                If SwName(i).ToUpper <> "CPLD" Then NeedUpdate = True
                If SwName(i).ToUpper = "CPLD" Then CPLDRevExceeded = True
            End If

            ' An empty string makes the child hide its LED and shift its labels left.
            Dim AvailableRevision As String = If(Not AvailableRev(i) Is Nothing AndAlso Not AvailableRev(i).IsEmpty, AvailableRev(i).ToString, "")

            ' Components with no current revision get no child, and _UpdatePkg is kept only when
            ' at least one child was created.
            If Not CurrentRev(i).IsEmpty Then
                Dim Item As New FirmwareUpdateItem
                ' Children stay hidden until layout finishes; the loop at the end reveals every
                ' FirmwareUpdateItem child at once.
                Item.Visible = False
                Item.SetItem(Image, SwName(i), CurrentRev(i).ToString, AvailableRevision)
                Item.Location = New Point(X, Me.Panel1.Top)
                Me.Controls.Add(Item)
                Item.BringToFront()
                X = Item.Right + 12

                Me._UpdatePkg = UpdatePkg
            End If
        Next

        ' Without permission to update, the icon is red when a non-CPLD component is outdated and
        ' blank otherwise; the 17-pixel title margin leaves room for the icon, the blank case uses
        ' 3.
        If Not MandatoryUpdate Then
            If NeedUpdate Then
                Me.pctUpdateState.Image = My.Resources.red
                MyPanel24.TextMarginHorizontal = 17
            Else
                Me.pctUpdateState.Image = My.Resources.blank
                MyPanel24.TextMarginHorizontal = 3
            End If
        Else
            If NeedUpdate Then
                If Title.StartsWith("Main") OrElse Title.StartsWith("Controller") Then
                    Me.pctUpdateState.Image = My.Resources.yellow
                    ' _NeedUpdate is set to True only here, and reset at the start of SetItem. Clear
                    ' does not reset it.
                    _NeedUpdate = True
                Else
                    Me.pctUpdateState.Image = My.Resources.yellow
                    _NeedUpdate = True
                End If
            Else
                ' With nothing to update, an outdated CPLD still marks the slot red.
                If CPLDRevExceeded Then
                    Me.pctUpdateState.Image = My.Resources.red
                Else
                    Me.pctUpdateState.Image = My.Resources.green
                End If
            End If

            MyPanel24.TextMarginHorizontal = 17
        End If

        Me.pctUpdateState.Visible = True
        ' The button appears only when a non-CPLD component is outdated and updating is permitted.
        btnUpdate.Visible = NeedUpdate And MandatoryUpdate
        Me.Panel1.Visible = True
        Me.lblCurrent.Visible = True
        Me.lblAvailable.Visible = True

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is FirmwareUpdateItem Then
                ctrl.Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists components as plain text without images or state colour, leaving _UpdatePkg and
    ''' NeedUpdate untouched; a missing available entry becomes an empty string, so AvailableRev may
    ''' be shorter than SwName but CurrentRev may not.
    ''' </summary>
    Public Sub SetItem(ByVal SwName As String(), ByVal CurrentRev() As String, ByVal AvailableRev() As String)
        Dim X As Integer = lblAvailable.Right + 6

        For i As Integer = 0 To SwName.Length - 1
            Dim Item As New FirmwareUpdateItem
            Item.Visible = False
            If AvailableRev.Length > i Then
                Item.SetItem(Nothing, SwName(i), CurrentRev(i), AvailableRev(i))
            Else
                Item.SetItem(Nothing, SwName(i), CurrentRev(i), "")
            End If
            Item.Location = New Point(X, Me.Panel1.Top)
            Me.Controls.Add(Item)
            Item.BringToFront()
            X = Item.Right + 12
        Next

        MyPanel24.TextMarginHorizontal = 3
        btnUpdate.Visible = False
        Me.Panel1.Visible = True
        Me.lblCurrent.Visible = True
        Me.lblAvailable.Visible = True

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is FirmwareUpdateItem Then
                ctrl.Visible = True
            End If
        Next
    End Sub

    Public Event DoUpdate(ByVal sender As SlotUpdateItem)

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click
        RaiseEvent DoUpdate(Me)
    End Sub
End Class
