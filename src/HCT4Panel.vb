' Shows a board's local and remote positions on a shapefile map, draws an elevation profile
' between them, charts receive level and MER, and plots extra points that arrive as NMEA sentences
' through a multicast receiver. Load lists the country map folders and GetSettings restores
' per-frame, per-slot options from HCT.ini; SaveSettings writes the same keys back, so both must
' change together. SetSystem runs on each slot refresh: it converts board coordinates to decimal
' degrees and feeds the map, the side panels, the chart and the profile. SetShapes, driven by pan
' and zoom, keeps loaded only the layers of active countries whose extent meets the visible area.
' Receiver callbacks come through InvokeRequired checks and are marshalled to the UI thread.
Imports EGIS.ShapeFileLib
Imports EGIS.Controls
Imports MyClasses.GISDataClasses
Imports MyClasses
Imports System.Globalization
Imports MyClasses.Mainframe
Imports System.Net
Imports System.ComponentModel
Imports System.Configuration
Imports EGIS

Public Class HCT4Panel
    Inherits GraphicPanel

    ''' <summary>
    ''' Signatures used to re-enter the matching methods through Invoke when a receiver callback is
    ''' running on a thread other than the panel's UI thread.
    ''' </summary>
    Private Delegate Sub ExtractMulticastSentenceDataCallback(Sentences() As String)
    Private Delegate Sub AppendTextToNmeaMonitorCallback(text As String)
    Private Delegate Sub ShowMsgBoxCallback(text As String)
    Private Delegate Sub ClickNmeaButtonCallback()

    Private Structure CoveragePoint
        Public X As Double
        Public Y As Double
        Public Ok As Boolean
    End Structure

    ''' <summary>
    ''' Shared by every HCT4Panel instance and looked up by port, so panels on the same NMEA port
    ''' use one receiver. The code treats a Nothing result from Item(port) as meaning no receiver
    ''' exists yet for that port.
    ''' </summary>
    Private Shared MulticastRecv As New MulticastReceiverCollection

    ''' <summary>
    ''' Filled by LoadImagesFromResources in the order airplane, helicopter, van. The default
    ''' LocalImageIndex of 2 therefore picks the van and RemoteImageIndex 0 picks the airplane.
    ''' These indices are stored in HCT.ini.
    ''' </summary>
    Private Images As New List(Of HctPointImage)
    Private LocalImageIndex As Integer = 2
    Private RemoteImageIndex As Integer = 0

    ''' <summary>
    ''' Set at the end of the first Load so setup runs only once; SetSystem also returns early until
    ''' it is set, because the board link and settings are not ready before then.
    ''' </summary>
    Private Loaded As Boolean = False
    Private GisFolder As String
    Private ElevationDataFolder As String
    Private PersistenceDepth As Integer
    Private NmeaPort As Integer
    Private NmeaGroup As String
    ''' <summary>
    ''' SetSystem uses this on its first refresh only, to check the firmware, build the initial
    ''' shapes, and centre and clamp the map, then clears it.
    ''' </summary>
    Private FirstTime As Boolean = True
    Private CountryList As New List(Of String)
    ''' <summary>
    ''' The set of active maps. Each entry pairs the extent of a country's land.shp with its
    ''' lowercased folder path under GisFolder. SetShapes reads it to decide what to load, and
    ''' SaveSettings writes it out as ActiveMap lines.
    ''' </summary>
    Private ExtentList As New List(Of KeyValuePair(Of RectangleF, String))
    ''' <summary>
    ''' Folder paths of maps that were deactivated in the dialog. The next SetShapes call unloads
    ''' their shapefiles and then empties this list.
    ''' </summary>
    Private RemoveCountryPathList As New List(Of String)
    Private GisControlPaintTimeManaged As Boolean = False
    ''' <summary>
    ''' SetShapes reads this to decide whether road layers go into the layer list and whether
    ''' missing road files of an already loaded country are opened.
    ''' </summary>
    Private ShowRoads As Boolean = True

    ''' <summary>
    ''' Created on demand by tsbNmeaMonitor_Click. It may be Nothing, or closed and disposed, which
    ''' AppendTextToNmeaMonitor checks before writing.
    ''' </summary>
    Private frmNmeaMonitor As frmNmeaMonitor

    Public Sub New(parentSlotPanel As SlotPanel)

        MyBase.New(parentSlotPanel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            ' Images must be filled before any LoadImages call, because LoadImages indexes the
            ' list with LocalImageIndex and RemoteImageIndex.
            LoadImagesFromResources()
        Catch ex As Exception
            ' The failure is rethrown with a prefix that names the step, so the constructor fails
            ' instead of leaving a panel without point images.
            Throw New Exception("Loading images from resources: " + ex.Message)
        End Try


        ' GIS holds one subfolder per country with its .shp layers. HGT holds the elevation tiles
        ' that GetElevationProfile opens by name.
        GisFolder = GetAppDataFolder() + "\GIS\"
        ElevationDataFolder = GetAppDataFolder() + "\HGT\"

        Try
            ' The geoid must be initialised before SetSystem can subtract its offset from
            ' altitudes. SetSystem still checks isInitilizeDone before each use.
            EGM96.Geoid.init()
        Catch ex As Exception
            Throw New Exception("Init EGM96: " + ex.Message)
        End Try

        ' These LocalPanel1 events and the context-menu item are attached here by hand, not with
        ' Handles clauses. Each field click opens a set panel for one head variable.
        AddHandler LocalPanel1.PanFieldClick, AddressOf LocalPanel1_PanFieldClick
        AddHandler LocalPanel1.TiltFieldClick, AddressOf LocalPanel1_TiltFieldClick
        AddHandler LocalPanel1.PanOffsetClick, AddressOf LocalPanel1_PanOffsetClick
        AddHandler LocalPanel1.TiltOffsetClick, AddressOf LocalPanel1_TiltOffsetClick
        AddHandler tsmiPlaceRemoteHere.Click, AddressOf tsmiPlaceRemoteHere_Click
    End Sub

    Private Sub HCTPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.Loaded Then

            ' Gives the local panel the board this slot shows, found through the manager's
            ' mainframe by the slot's board location.
            Me.LocalPanel1.ParentBoard = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)

            'First cancel active country list
            dlgActiveMaps.ListView1.Items.Clear()
            Dim SelectedCountyInfo() As String = CType(Array.CreateInstance(GetType(String), 0), String())
            ' Each country folder is listed with the first letter of each word in upper case, so a
            ' folder "new zealand" shows as "New Zealand". tsbActiveMaps_Click and GetSettings
            ' match these display names back to folder paths. A missing GIS folder leaves the list
            ' empty.
            If System.IO.Directory.Exists(GisFolder) Then
                Dim directories() As String = System.IO.Directory.GetDirectories(GisFolder)
                For Each dir As String In directories
                    Dim countryname = My.Computer.FileSystem.GetName(dir)
                    countryname = GetFirstCharsUpper(countryname)
                    CountryList.Add(countryname)
                    dlgActiveMaps.ListView1.Items.Add(countryname)
                Next
            End If

            ' Load settings
            Try
                ' GetSettings must run after the list is filled, because each saved ActiveMap line
                ' ticks its matching list item.
                GetSettings()

            Catch ex As Exception
                MsgBox("Error loading user settings: " + ex.Message)
            End Try

            ' Set even if the settings failed to load, so a bad HCT.ini does not cause Load to
            ' retry on every show.
            Me.Loaded = True
        End If
    End Sub

    Private Sub tsbActiveMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbActiveMaps.Click

        ' Applies the dialog's check boxes to ExtentList. Checked countries that are not yet
        ' active are added with their land extent, and unchecked active ones are removed and
        ' queued for unloading. SetShapes then loads or unloads the layers, and the new set is
        ' saved.
        If dlgActiveMaps.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            'Remove Or add to extent
            Try
                For Each item As ListViewItem In dlgActiveMaps.ListView1.Items

                    If item.Checked Then
                        'Add item
                        Dim found As Boolean = False
                        ' Entries are compared by the display form of their folder name, the same
                        ' form the list items use.
                        For Each extent As KeyValuePair(Of RectangleF, String) In ExtentList
                            If GetFirstCharsUpper(My.Computer.FileSystem.GetName(extent.Value)) = item.Text Then
                                found = True
                                Exit For
                            End If
                        Next

                        If Not found Then
                            'Add found extend in list
                            Dim mapCountryPath As String = Me.GisFolder + item.Text.ToLower
                            ' land.shp is opened here only to read its extent. A missing or
                            ' unreadable file raises an exception, and the catch below abandons
                            ' the whole update.
                            Dim mapInfoCouriesSF As New EGIS.ShapeFileLib.ShapeFile(mapCountryPath & "\land.shp")
                            ExtentList.Add(New KeyValuePair(Of RectangleF, String)(mapInfoCouriesSF.GetActualExtent(), mapCountryPath))
                        End If
                    Else
                        'Remove item
                        For i As Integer = 0 To ExtentList.Count - 1
                            If GetFirstCharsUpper(My.Computer.FileSystem.GetName(ExtentList(i).Value)) = item.Text Then
                                RemoveCountryPathList.Add(ExtentList(i).Value)
                                ExtentList.RemoveAt(i)
                                Exit For
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
                ' On any error the dialog's changes are not passed to SetShapes and nothing is
                ' saved, although entries handled before the error stay in ExtentList.
                MessageBox.Show(Me, ex.Message)
                Exit Sub
            End Try

            Try
                ' A SetShapes failure is reported, but the settings are still saved with the new
                ' active map set.
                SetShapes()
            Catch ex As Exception
                MessageBox.Show(Me, "Set shapes error: " + ex.Message)
            End Try

            SaveSettings()
        End If
    End Sub

    Private Sub tsbImportMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImportMap.Click
        ' The .map file is opened as a ZIP40 archive and extracted into the app data folder.
        ' Afterwards the code expects GIS\<map file name>\land.shp to exist and activates that
        ' country.
        Dim openDlg As New OpenFileDialog
        openDlg.FileName = ""
        openDlg.Filter = "Map Files|*.map"
        openDlg.Multiselect = False
        If openDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            ' Remote menu acquisition stays stopped for the whole import. Every exit path below
            ' restarts it.
            ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()

            ' Every HCT4Panel hosted by the manager, not only this one, drops its loaded
            ' shapefiles before extraction. The other panels keep their ExtentList and reload
            ' layers on their next SetShapes call, triggered by pan or zoom.
            For Each panel As SlotPanel In ParentSlotPanel.ParentManager.SlotPanels
                If panel IsNot Nothing AndAlso panel.GraphicPanel IsNot Nothing AndAlso TypeOf panel.GraphicPanel Is HCT4Panel Then
                    CType(panel.GraphicPanel, HCT4Panel).GisControl.ClearShapeFiles()
                End If
            Next

            Dim statusDlg As New dlgStatus
            ' Centres the status dialog over the panel: the panel's screen origin plus half the
            ' size difference. For an 800x600 panel and a 300x100 dialog that is an offset of
            ' (250, 250).
            statusDlg.Location = Me.PointToScreen(New Point(0, 0)) + New Point((Me.Width - statusDlg.Width) / 2, (Me.Height - statusDlg.Height) / 2)
            statusDlg.pct.Visible = True
            statusDlg.pBar.Value = 0
            statusDlg.pBar.Visible = True
            statusDlg.pct.Image = My.Resources.wait
            statusDlg.lbl.Text = "Importing map ..."
            statusDlg.Show(Me)
            ' Pumps UI messages until the manager finishes its current refresh, so the extraction
            ' does not start while a refresh is still running.
            Do
                Application.DoEvents()
            Loop Until ParentSlotPanel.ParentManager.Refreshing = False

            'If folder with App data doesn't exist then create it.
            If Not System.IO.Directory.Exists(GisFolder) Then
                Try
                    System.IO.Directory.CreateDirectory(GisFolder)
                Catch ex As Exception
                    statusDlg.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    Exit Sub
                End Try
            End If

            'Make sure HGT folder with required rights exist
            If Not System.IO.Directory.Exists(ElevationDataFolder) Then
                Try
                    Dim IsAppDataSecurity As New System.Security.AccessControl.DirectorySecurity()
                    IsAppDataSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Everyone", System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.InheritanceFlags.ContainerInherit Or System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
                    System.IO.Directory.CreateDirectory(ElevationDataFolder, IsAppDataSecurity)
                Catch ex As Exception
                    statusDlg.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    Exit Sub
                End Try
            End If

            Dim zip As ZIP40
            Try
                ' If the archive cannot be opened, the dialog is closed, the error is shown and
                ' acquisition is restarted before leaving.
                zip = ZIP40.Open(openDlg.FileName, IO.FileAccess.Read)
            Catch ex As Exception
                statusDlg.Close()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Exit Sub
            End Try
            ' Extraction runs asynchronously. The loop copies its progress to the bar and keeps
            ' the UI responsive until it reports 100 percent or sets an error message.
            zip.ExtractAsync(GetAppDataFolder())
            Do
                statusDlg.pBar.Value = zip.ProgressPercentage
                Application.DoEvents()
            Loop Until zip.ProgressPercentage = 100 Or zip.AsyncErrorMessage.Length > 0
            ' The archive is closed before the error message is checked, so the message must
            ' remain readable after Close.
            zip.Close()

            'Reapply rights
            Try
                ' The same Everyone/Modify rule is applied again to GIS and HGT after extraction.
                ' Any failure here is ignored so the import can continue.
                Dim IsSecurity As New System.Security.AccessControl.DirectorySecurity()
                IsSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Everyone", System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.InheritanceFlags.ContainerInherit Or System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
                System.IO.Directory.SetAccessControl(GetAppDataFolder() + "\GIS", IsSecurity)
                System.IO.Directory.SetAccessControl(GetAppDataFolder() + "\HGT", IsSecurity)
            Catch
            End Try

            ' A non-zero length converts to True, so any error text takes this branch and no map
            ' is activated.
            If zip.AsyncErrorMessage.Length Then
                statusDlg.Close()
                MsgBox(zip.AsyncErrorMessage, MsgBoxStyle.Exclamation)
            Else
                statusDlg.Close()
                Dim mapInfoCouriesSF As EGIS.ShapeFileLib.ShapeFile
                ' The manager is activated before the new map is loaded.
                ParentSlotPanel.ParentManager.Activate()
                Try
                    ' The map file name without ".map", lowercased, names the country folder. For
                    ' example, "D:\maps\Italy.map" gives GisFolder & "italy".
                    Dim mapCountryPath As String = Me.GisFolder + My.Computer.FileSystem.GetName(openDlg.FileName).Replace(".map", "").ToLower
                    mapInfoCouriesSF = New EGIS.ShapeFileLib.ShapeFile(mapCountryPath & "\land.shp")
                    ' Any earlier entry for the same folder, ignoring case, is removed first, so
                    ' importing the same map again does not create a duplicate extent.
                    ExtentList.RemoveAll(Function(extent) String.Equals(extent.Value, mapCountryPath, StringComparison.OrdinalIgnoreCase))
                    ExtentList.Add(New KeyValuePair(Of RectangleF, String)(mapInfoCouriesSF.GetActualExtent(), mapCountryPath))
                    SetShapes()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If

            ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        End If
    End Sub

    Private Sub tsbNMEA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNMEA.Click
        If Me.tsbNMEA.Checked Then
            ' NMEA button has finished the check motion.
            Try
                ' If the receiver cannot start, the error is shown and the tooltip and monitor
                ' button are left as they were.
                StartNmeaServer()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            Me.tsbNMEA.ToolTipText = "Stop NMEA over IP reception"
            Me.tsbNmeaMonitor.Enabled = True
        Else
            ' NMEA button has finished the uncheck motion.
            RemoveNmeaServerHandlers()
            ' Clearing the other points is left to the timer's tick, which stops the timer,
            ' empties the list and redraws the map.
            Me.tmrClearOtherPoints.Start()
            Me.tsbNMEA.ToolTipText = "Start NMEA over IP reception"
            Me.tsbNmeaMonitor.Enabled = False
        End If
    End Sub

    Private Sub tsbNmeaMonitor_Click(sender As Object, e As EventArgs) Handles tsbNmeaMonitor.Click
        ' An open monitor is brought to the front instead of creating a second one. A closed form
        ' fails the Visible test and is replaced.
        If (Not Me.frmNmeaMonitor Is Nothing) AndAlso Me.frmNmeaMonitor.Visible Then
            Me.frmNmeaMonitor.Activate()
            Exit Sub
        End If
        Me.frmNmeaMonitor = New frmNmeaMonitor()
        Me.frmNmeaMonitor.txtData.Text = "NMEA over IP receiver listening from:" & vbCrLf
        ' The monitor button is enabled only after StartNmeaServer succeeded, which is when a
        ' receiver for NmeaPort exists to list its addresses.
        For Each ipAddr As IPAddress In MulticastRecv.Item(Me.NmeaPort).ListenedAddresses
            Me.frmNmeaMonitor.txtData.Text &= ipAddr.ToString() & vbCrLf
        Next
        Me.frmNmeaMonitor.txtData.Text &= vbCrLf
        ' Centres the monitor on the parent form. For example, a form at left 100 and width 1000
        ' with a 400-wide monitor gives a left edge of 100 + 300 = 400.
        Dim frmLeft As Double = Me.ParentForm.Left + (Me.ParentForm.Width - Me.frmNmeaMonitor.Width) / 2
        Dim frmTop As Double = Me.ParentForm.Top + (Me.ParentForm.Height - Me.frmNmeaMonitor.Height) / 2
        Me.frmNmeaMonitor.Location = New Point(frmLeft, frmTop)
        Me.frmNmeaMonitor.Show(Me.ParentForm)
    End Sub

    Private Sub tsbOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOptions.Click
        Dim optionsDlg = New dlgOptions()

        optionsDlg.cmbPersistenceDepth.SelectedItem = PersistenceDepth
        optionsDlg.ntbNmeaPort.Text = NmeaPort
        optionsDlg.txtNmeaMulticastGroup.Text = NmeaGroup

        ' The maximum zoom is stored as a power of two and the spinner shows its exponent.
        ' MaxZoomLevel 1024 gives log2 = 10. Values outside the spinner's range leave its default.
        Dim UserMaxZoomCombo As Integer = CInt(Math.Log(Me.GisControl.MaxZoomLevel) / Math.Log(2))
        If UserMaxZoomCombo <= optionsDlg.nudMaxZoom.Maximum And UserMaxZoomCombo >= optionsDlg.nudMaxZoom.Minimum Then
            optionsDlg.nudMaxZoom.Value = UserMaxZoomCombo
        End If

        ' Load image in options dialog.
        optionsDlg.pctLocal.Image = Me.GisControl.LocPoint.Image.Image
        optionsDlg.pctLocal.Image.Tag = Me.LocalImageIndex
        optionsDlg.pctRemote.Image = Me.GisControl.RemPoint.Image.Image
        optionsDlg.pctRemote.Image.Tag = Me.RemoteImageIndex

        Dim recv As MulticastReceiver
        ' The dialog is shown again until it is cancelled or its values suit the running receiver.
        ' While the receiver for the current port is running, the port and the multicast group may
        ' not change.
        Do
            If optionsDlg.ShowDialog(Me.Images) = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' Check if NMEA active on different port
            recv = MulticastRecv.Item(Me.NmeaPort)
            If recv IsNot Nothing AndAlso recv.Enabled AndAlso recv.Port <> optionsDlg.ntbNmeaPort.Text Then
                MsgBox("NMEA already active on different port.", MsgBoxStyle.Exclamation)
            ElseIf recv IsNot Nothing AndAlso recv.Enabled AndAlso recv.MulticastGroup <> optionsDlg.txtNmeaMulticastGroup.Text Then
                MsgBox("NMEA server already active on different Multicast Address.", MsgBoxStyle.Exclamation)
            Else
                Exit Do
            End If

        Loop

        ' The spinner's exponent is turned back into a zoom level, for example 10 gives 2^10 =
        ' 1024.
        Me.GisControl.MaxZoomLevel = 2 ^ CType(optionsDlg.nudMaxZoom.Value, Double)

        ' Save on local panel.
        LocalPanel1.MovementSmoothingEnable = optionsDlg.chkSmoothingMovementEnable.Checked

        ' Set and load image on local panel.
        Me.LocalImageIndex = CType(optionsDlg.pctLocal.Image.Tag, Integer)
        Me.RemoteImageIndex = CType(optionsDlg.pctRemote.Image.Tag, Integer)
        LoadImages()

        Me.PersistenceDepth = optionsDlg.cmbPersistenceDepth.SelectedItem
        Me.GisControl.PersistenceDepth = Me.PersistenceDepth
        Me.GisControl.Refresh(True)

        ' A non-empty port adopts the new port and group and enables the NMEA button. An empty
        ' port field keeps the previous values.
        If optionsDlg.ntbNmeaPort.TextLength Then
            Me.NmeaPort = optionsDlg.ntbNmeaPort.Text
            Me.NmeaGroup = optionsDlg.txtNmeaMulticastGroup.Text
            Me.tsbNMEA.Enabled = True
        End If

        ' recv is the receiver looked up inside the loop for the port in use before this dialog.
        ' It is restarted if reception is switched on but that receiver has stopped.
        If Me.tsbNMEA.Checked AndAlso Not recv.Enabled Then
            recv.Start()
        End If

        SaveSettings()
    End Sub

    Private Sub tsbShowId_Click(sender As Object, e As EventArgs) Handles tsbShowId.Click
        If Me.tsbShowId.Checked Then
            Me.tsbShowId.ToolTipText = "Hide IDs"
        Else
            Me.tsbShowId.ToolTipText = "Show IDs"
        End If
        ' The control's ID display follows the button, which has already toggled when Click fires.
        GisControl.ShowIDs = Me.tsbShowId.Checked
    End Sub

    Private Sub btnZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        ' Zoom moves by factors of two. SetZoomButtons, run on ZoomLevelChanged, disables the
        ' button that would pass MinZoomLevel or MaxZoomLevel.
        Me.GisControl.ZoomLevel *= 2
    End Sub

    Private Sub btnZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        Me.GisControl.ZoomLevel /= 2
    End Sub

    Private Sub GisControl_PanChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GisControl.PanChanged
        ' Panning and zooming both re-run SetShapes, so countries entering the view are loaded and
        ' those leaving it are unloaded.
        SetShapes()
    End Sub

    Private Sub GisControl_MinZoomLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GisControl.MinZoomLevelChanged
        SetZoomButtons()
    End Sub

    Private Sub GisControl_MaxZoomLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GisControl.MaxZoomLevelChanged
        SetZoomButtons()
    End Sub

    Private Sub GisControl_ZoomLevelChanging(ByVal sender As Object, ByVal e As System.EventArgs) Handles GisControl.ZoomLevelChanging
        SetShapes()
    End Sub

    Private Sub GisControl_ZoomLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GisControl.ZoomLevelChanged
        SetZoomButtons()
    End Sub

    ''' <summary>
    ''' Called by the shared receiver with a batch of sentences. The batch is echoed to the monitor
    ''' if one was ever opened, then parsed into other points. Parse errors are shown through
    ''' ShowMsgBox, which marshals to the UI thread.
    ''' </summary>
    Private Sub MulticastRecv_DataReceived(RemoteEndPoint As IPEndPoint, Sentences() As String)
        If Me.frmNmeaMonitor IsNot Nothing Then
            Dim msg As String = "Data received from " & RemoteEndPoint.Address.ToString() & ":" & vbCrLf
            For Each sentence As String In Sentences
                msg &= sentence & vbCrLf
            Next
            msg &= vbCrLf
            AppendTextToNmeaMonitor(msg)
        End If

        Try
            ExtractMulticastSentenceData(Sentences)
        Catch ex As Exception
            ShowMsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On a receiver error a click on the NMEA button is simulated, so the stop path runs and the
    ''' UI matches the stopped state. The message is shown afterwards.
    ''' </summary>
    Private Sub MulticastRecv_ErrorOccurred(ex As Exception)
        If Me.tsbNMEA.Checked Then
            ClickNmeaButton()
        End If
        ShowMsgBox(ex.Message)
    End Sub

    Private Sub tmrClearOtherPoints_Tick(sender As Object, e As EventArgs) Handles tmrClearOtherPoints.Tick
        ' Used as a one-shot timer: it stops itself, then removes every NMEA point and forces a
        ' redraw.
        tmrClearOtherPoints.Stop()
        Me.GisControl.OtherPoints.Clear()
        Me.GisControl.Refresh(True)
    End Sub

    Private Sub HeadPanel1_KnobValueChanged()
    End Sub

    Private Sub tsbMapView_CheckedChanged(sender As Object, e As EventArgs) Handles tsbMapView.CheckedChanged
        ' The map and chart buttons work as a pair. Checking one unchecks the other, and only the
        ' map view shows the toolstrip items from index 2 onward.
        If tsbMapView.Checked Then
            tsbChartView.Checked = False
            Me.GisControl.BringToFront()
            Me.btnZoomIn.BringToFront()
            Me.btnZoomOut.BringToFront()

            For index As Integer = 2 To ToolStrip1.Items.Count - 1
                ToolStrip1.Items(index).Visible = True
            Next

            ' Leaving chart view clears the chart, so it starts empty the next time chart view is
            ' opened.
            ChartItem1.ClearAll()
        End If
    End Sub

    Private Sub tsbChartView_CheckedChanged(sender As Object, e As EventArgs) Handles tsbChartView.CheckedChanged
        If tsbChartView.Checked Then
            tsbMapView.Checked = False
            ChartItem1.BringToFront()

            ' In chart view every toolstrip item after the first two is hidden, leaving those two
            ' visible.
            For index As Integer = 2 To ToolStrip1.Items.Count - 1
                ToolStrip1.Items(index).Visible = False
            Next
        End If

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tsbAutoPanZoom.Click
        GisControl.PerformAutoPanAndZoom()
    End Sub

#Region "LeftMenu"

    Private Sub LocalPanel1_ShowDirectionChanged(ByVal newValue As Boolean) Handles LocalPanel1.ShowDirectionChanged
        Me.GisControl.LocPointRotation = newValue
    End Sub
    Private Sub LocalPanel1_ShowPersistenceChanged(ByVal newValue As Boolean) Handles LocalPanel1.ShowPersistenceChanged
        Me.GisControl.DrawLocalTrackPersistence = newValue
    End Sub


    Private Sub RemotePanel1_ShowDirectionChanged(ByVal newValue As Boolean) Handles RemotePanel1.ShowDirectionChanged
        Me.GisControl.RemPointRotation = newValue
    End Sub
    Private Sub RemotePanel1_ShowPersistenceChanged(ByVal newValue As Boolean) Handles RemotePanel1.ShowPersistenceChanged
        Me.GisControl.DrawRemoteTrackPersistence = newValue
    End Sub

    Private Sub tstbMapOpacity_MouseUp(sender As Object, e As MouseEventArgs) Handles tstbMapOpacity.MouseUp
        ' Opacity is applied when the slider is released. Each SetShapeColors call recolours one
        ' layer and redraws.
        For Each shapeFile As ShapeFile In Me.GisControl.ShapeFiles
            SetShapeColors(shapeFile)
        Next
    End Sub
#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' One-shot: the timer stops itself before forcing a full redraw.
        Timer1.Stop()
        GisControl.Refresh(True)

    End Sub


#Region "methods"

    ''' <summary>
    ''' The order of these adds fixes the indices saved as LocImageIndex and RemImageIndex.
    ''' Reordering them changes which image a saved HCT.ini selects.
    ''' </summary>
    Private Sub LoadImagesFromResources()
        Images.Add(New HctPointImage(My.Resources.airplane, True))
        Images.Add(New HctPointImage(My.Resources.helicopter, True))
        Images.Add(New HctPointImage(My.Resources.van, False))
    End Sub

    ''' <summary>
    ''' Creates the map's local and remote WayPoints on the first call. Later calls only swap their
    ''' image, so their positions are kept. An index outside Images raises an exception.
    ''' </summary>
    Private Sub LoadImages()
        If Me.GisControl.LocPoint Is Nothing Then
            Me.GisControl.LocPoint = New WayPoint(Me.Images(LocalImageIndex))
        Else
            Me.GisControl.LocPoint.Image = Me.Images(LocalImageIndex)
        End If
        If Me.GisControl.RemPoint Is Nothing Then
            Me.GisControl.RemPoint = New WayPoint(Me.Images(RemoteImageIndex))
        Else
            Me.GisControl.RemPoint.Image = Me.Images(RemoteImageIndex)
        End If
        ' The same images are given to the elevation profile and both side panels, so every view
        ' shows matching symbols.
        Me.ElevationPanel1.ElevationProfileControl1.LocalImage = Me.Images(LocalImageIndex).Image
        Me.ElevationPanel1.ElevationProfileControl1.RemoteImage = Me.Images(RemoteImageIndex).Image

        LocalPanel1.SetPointImage(Me.Images(LocalImageIndex))
        RemotePanel1.SetPointImage(Me.Images(RemoteImageIndex))
    End Sub

    Private Function GetCountries() As String()
        Dim names As New List(Of String)
        If System.IO.Directory.Exists(GisFolder) Then
            Dim directories() As String = System.IO.Directory.GetDirectories(GisFolder)
            For Each dir As String In directories
                Dim countryname = My.Computer.FileSystem.GetName(dir)
                names.Add(countryname.ToUpper)
            Next
        End If

        Return names.ToArray()
    End Function

    ''' <summary>
    ''' Upper-cases the first character of each space-separated word, for example "united kingdom"
    ''' becomes "United Kingdom". The value must not be empty or contain two spaces in a row,
    ''' because Substring(0, 1) needs at least one character in each piece.
    ''' </summary>
    Private Function GetFirstCharsUpper(ByVal value As String) As String
        Dim values() As String = value.Split(" ")
        Dim ReturnValue As String = ""
        For Each item As String In values
            item = item.Substring(0, 1).ToUpper() & item.Substring(1)
            ReturnValue &= item & " "
        Next
        ReturnValue = ReturnValue.Trim()

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Keeps the map control's shapefiles in step with ExtentList and the visible area. First it
    ''' unloads deactivated maps. Then it removes layers of countries out of view and road files
    ''' outside the view. Finally it opens the layers of visible countries that are not loaded yet.
    ''' Layer files are matched by prefix within each country folder.
    ''' </summary>
    Private Sub SetShapes()
        Dim strings As New List(Of String) 'It must be in render order
        ' A sea layer is put in front of the others only while fewer than 211 maps are active.
        If Me.ExtentList.Count < 211 Then
            strings.Add("sea")
        End If

        If ShowRoads Then
            strings.AddRange(New String() {"land", "rivers", "lakes", "roads", "places"})
        Else
            strings.AddRange(New String() {"land", "rivers", "lakes", "places"})
        End If

        ' With exactly 211 active maps, the map background is set to the same blue used for the
        ' sea layer.
        If Me.ExtentList.Count = 211 Then
            Me.GisControl.MapBackColor = Color.FromArgb(143, 230, 255)
        End If

        'remove maps
        If RemoveCountryPathList.Count Then
            For Each removeCountryPath As String In RemoveCountryPathList
                ' Every .shp in a deactivated country's folder is looked up by path without its
                ' extension and unloaded if loaded.
                For Each filename As String In My.Computer.FileSystem.GetFiles(removeCountryPath, FileIO.SearchOption.SearchTopLevelOnly, "*.shp")
                    Dim shp As ShapeFile = GisControl.FindShapeFileBypath(filename.Replace(".shp", ""))
                    If shp IsNot Nothing Then
                        GisControl.RemoveShapeFile(shp)
                    End If
                Next
            Next
            RemoveCountryPathList.Clear()
        End If

        'Add new maps
        For Each extentcouple As KeyValuePair(Of RectangleF, String) In ExtentList
            Dim result As RectangleF = RectangleF.Intersect(extentcouple.Key, GisControl.VisibleExtent)
            ' Whether a country is loaded is judged only by its land layer being in the control.
            Dim indexofCountry As Integer = GisControl.IndexOfShapeFileByPath(extentcouple.Value & "\land")

            If Not result.IsEmpty Then
                'Country is now visible

                'Check roads
                If indexofCountry <> -1 Then
                    'Country map was already loaded so check if its roads are visible
                    For Each filename As String In My.Computer.FileSystem.GetFiles(extentcouple.Value, FileIO.SearchOption.SearchTopLevelOnly, "roads*.shp")
                        Dim shp As ShapeFile = GisControl.FindShapeFileBypath(filename.Replace(".shp", ""))
                        If shp IsNot Nothing Then
                            result = RectangleF.Intersect(shp.GetActualExtent(), GisControl.VisibleExtent)
                            If result.IsEmpty Then
                                'If roads extent doesn't interesect with visible map then remove it.
                                GisControl.RemoveShapeFile(shp)
                            End If
                        End If
                    Next
                End If

            Else
                'Country isn't visible
                If result.IsEmpty AndAlso indexofCountry <> -1 Then
                    'Can't see this country so remove it from GISControl
                    For Each name As String In strings
                        ' The pattern name & "*.shp" also matches split files such as roads1.shp.
                        ' Each matching file is unloaded from a country that has left the view.
                        For Each filename As String In My.Computer.FileSystem.GetFiles(extentcouple.Value, FileIO.SearchOption.SearchTopLevelOnly, name & "*.shp")
                            Dim shp As ShapeFile = GisControl.FindShapeFileBypath(filename.Replace(".shp", ""))
                            GisControl.RemoveShapeFile(shp)
                        Next
                    Next
                End If
            End If
        Next

        'Add new shapes of visible countries
        For Each extentcouple As KeyValuePair(Of RectangleF, String) In ExtentList
            'Check visibility of shapes map
            Dim result As RectangleF = RectangleF.Intersect(extentcouple.Key, GisControl.VisibleExtent)
            Dim indexofCountry As Integer = GisControl.IndexOfShapeFileByPath(extentcouple.Value & "\land")

            If Not result.IsEmpty Then
                'See country
                If indexofCountry = -1 Then
                    'Add new map (land, lakes, places, rivers)
                    For Each name As String In strings
                        ' Layers are opened in the order of strings, which is the render order,
                        ' with the NAME field used for labels.
                        For Each filename As String In My.Computer.FileSystem.GetFiles(extentcouple.Value, FileIO.SearchOption.SearchTopLevelOnly, name & "*.shp")
                            Dim shp As ShapeFile = GisControl.OpenShapeFile(filename, My.Computer.FileSystem.GetName(filename.Replace(".shp", "")), "NAME")
                            SetShapeRender(shp)
                            ' Road files are added only if their own extent meets the view and the
                            ' file is not yet in the control. All other layers are added whenever
                            ' the country is visible.
                            If name.StartsWith("roads") Then
                                result = RectangleF.Intersect(shp.GetActualExtent(), GisControl.VisibleExtent)
                                indexofCountry = GisControl.IndexOfShapeFileByPath(filename)
                                If Not result.IsEmpty AndAlso indexofCountry = -1 Then
                                    GisControl.AddShapeFile(shp)
                                End If
                            Else
                                GisControl.AddShapeFile(shp)
                            End If
                        Next
                    Next
                Else
                    'Add roads
                    For Each filename As String In My.Computer.FileSystem.GetFiles(extentcouple.Value, FileIO.SearchOption.SearchTopLevelOnly, "roads*.shp")
                        Dim shp As ShapeFile = GisControl.FindShapeFileBypath(filename.Replace(".shp", ""))
                        If ShowRoads AndAlso shp Is Nothing Then
                            shp = GisControl.OpenShapeFile(filename, My.Computer.FileSystem.GetName(filename.Replace(".shp", "")), "NAME")
                            result = RectangleF.Intersect(shp.GetActualExtent(), GisControl.VisibleExtent)
                            If Not result.IsEmpty Then
                                SetShapeRender(shp)
                                GisControl.AddShapeFile(shp)
                            End If
                        End If
                    Next
                End If
            End If
        Next

        ' A single forced redraw after all additions and removals.
        Me.GisControl.Refresh(True)
    End Sub

    ''' <summary>
    ''' Turns NMEA sentences into other points on the map. A PKNID or PEKID sentence whose third
    ''' field is "U" plus a number sets the current id, for example "U17" gives 17. Each following
    ''' GPGGA sentence places that id. An id of 0, meaning none seen yet in this batch, skips GPGGA
    ''' sentences.
    ''' </summary>
    Private Sub ExtractMulticastSentenceData(ByVal Sentences() As String)
        If Me.InvokeRequired Then
            Dim d As New ExtractMulticastSentenceDataCallback(AddressOf Me.ExtractMulticastSentenceData)
            Try
                ' Calls from other threads are re-run on the UI thread. An exception from Invoke,
                ' for example when the panel's handle is gone, is dropped.
                Me.Invoke(d, New Object() {Sentences})
            Catch ex As Exception
            End Try
        Else
            Dim id As UShort = 0
            Dim Lat, Lon, m As Double
            Dim sentencePart() As String

            For Each sentence As String In Sentences
                If sentence.StartsWith("PKNID") OrElse sentence.StartsWith("PEKID") Then
                    sentencePart = sentence.Split(",")
                    If sentencePart.Length >= 3 AndAlso sentencePart(2).StartsWith("U") AndAlso sentencePart(2).Length > 1 Then
                        ' Get text point id : skip first char and convert to Integer.
                        id = CType(sentencePart(2).Substring(1), UShort)
                    End If
                ElseIf sentence.StartsWith("GPGGA") Then
                    sentencePart = sentence.Split(",")
                    ' GGA fields 2 to 5 are latitude ddmm.mmmm, N/S, longitude dddmm.mmmm and E/W.
                    ' Each must be long enough for its degree digits before parsing.
                    If id <> 0 AndAlso sentencePart.Length >= 6 AndAlso sentencePart(2).Length > 2 AndAlso sentencePart(3).Length > 0 AndAlso sentencePart(4).Length > 2 AndAlso sentencePart(5).Length > 0 Then

                        ' Latitude
                        Lat = CType(sentencePart(2).Substring(0, 2), Double) ' converto ai decimali i primi 2 dx della stringa
                        ' For "4530.5000", the degrees are 45 and the minutes 30.5, so Lat = 45 +
                        ' 30.5/60 = 45.508333. Minutes are parsed with en-US rules so '.' is the
                        ' decimal point on any system culture. A failed parse sets m to 0, keeping
                        ' whole degrees.
                        Double.TryParse(sentencePart(2).Substring(2), Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), m)     ' ottengo da ciò che è rimasto in stringa i minuti e li divido per 60 per ottenere il punto decimale della latitudine espressa in gradi
                        Lat += m / 60
                        If sentencePart(3) = "S" Then
                            Lat = -Lat
                        End If
                        ' Longitude
                        Lon = CType(sentencePart(4).Substring(0, 3), Double)
                        ' Longitude has three degree digits. For example, "00912.3000" gives 9 +
                        ' 12.3/60 = 9.205.
                        Double.TryParse(sentencePart(4).Substring(3), Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), m)
                        Lon += m / 60
                        If sentencePart(5) = "W" Then
                            Lon = -Lon
                        End If

                        ' Check if new other point found
                        If Me.GisControl.OtherPoints.Item(id) Is Nothing Then
                            Me.GisControl.OtherPoints.Add(New OtherPoint(id))
                        End If
                        ' Update point position.
                        Me.GisControl.OtherPoints.Item(id).SetLatLon(Lat, Lon)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Converts the board's unsigned latitude text to decimal degrees. The last seven characters
    ''' are the minutes "mm.mmmm" and anything before them is whole degrees. For example,
    ''' "4530.5000" gives 45 + 30.5/60 = 45.508333. Text of seven characters or fewer is read as
    ''' minutes only. The caller applies the N/S sign.
    ''' </summary>
    Private Function BoardLatToDouble(ByVal value As String) As Double
        Dim boardIntLat As String = ""
        If value.Length > 7 Then
            boardIntLat = value.Substring(0, value.Length - 7)
        End If
        Dim Lat As Integer
        Dim result As Double
        result = Lat
        ' Degrees are parsed with the current culture. A failed parse leaves 0 degrees, while the
        ' minutes always use en-US rules.
        Double.TryParse(boardIntLat, result)
        Lat = CType(result, Integer)
        result = System.Convert.ToDouble(value.Substring(boardIntLat.Length), New System.Globalization.CultureInfo("En-US"))
        result = result / 60
        Return Lat + result
    End Function

    ''' <summary>
    ''' Same layout as BoardLatToDouble with three degree digits, for example "00912.3000" gives 9 +
    ''' 12.3/60 = 9.205. The caller applies the W sign.
    ''' </summary>
    Private Function BoardLonToDouble(ByVal value As String) As Double
        Dim boardIntLong As String = ""
        If value.Length > 7 Then
            boardIntLong = value.Substring(0, value.Length - 7)
        End If
        Dim Lon As Integer
        Dim result As Double
        result = Lon
        Double.TryParse(boardIntLong, result)
        Lon = CType(result, Integer)
        result = System.Convert.ToDouble(value.Substring(boardIntLong.Length), New System.Globalization.CultureInfo("En-US"))
        result = result / 60
        Return Lon + result
    End Function

    ''' <summary>
    ''' Colours a layer by its name, mixing each layer colour with the land colour by the opacity
    ''' slider's value through Common.MixColors. Land fill is never mixed. Sea, land and places need
    ''' an exact name, while rivers, lakes and roads match by prefix. Every call forces a redraw.
    ''' </summary>
    Private Sub SetShapeColors(ByVal shapeFile As ShapeFile)

        Dim baseColor = Color.FromArgb(246, 239, 230)
        Dim opacity = tstbMapOpacity.Value

        If (shapeFile.Name = "sea") Then
            shapeFile.RenderSettings.FillColor = Common.MixColors(Color.FromArgb(143, 230, 255), baseColor, opacity)
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(143, 230, 255), baseColor, opacity)
        ElseIf (shapeFile.Name = "land") Then
            shapeFile.RenderSettings.FillColor = Color.FromArgb(246, 239, 230)
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(122, 88, 48), baseColor, opacity)
        ElseIf (shapeFile.Name.StartsWith("rivers")) Then
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(115, 224, 255), baseColor, opacity)
        ElseIf (shapeFile.Name.StartsWith("lakes")) Then
            shapeFile.RenderSettings.FillColor = Common.MixColors(Color.FromArgb(115, 224, 255), baseColor, opacity)
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(115, 224, 255), baseColor, opacity)
        ElseIf (shapeFile.Name.StartsWith("roads")) Then
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(150, 150, 150), baseColor, opacity)
        ElseIf (shapeFile.Name = "places") Then
            shapeFile.RenderSettings.OutlineColor = Common.MixColors(Color.FromArgb(150, 150, 150), baseColor, opacity)
            shapeFile.RenderSettings.FillColor = Common.MixColors(Color.FromArgb(252, 252, 252), baseColor, opacity)
            shapeFile.RenderSettings.FontColor = Common.MixColors(Color.Black, baseColor, opacity)
            shapeFile.RenderSettings.ShadowTextColor = Common.MixColors(Color.White, baseColor, opacity)
        End If


        GisControl.Refresh(True)

    End Sub

    ''' <summary>
    ''' Builds a height profile from the local to the remote point by stepping cell by cell through
    ''' HGT tiles along the straight line between them. Each sample is a big-endian 16-bit height.
    ''' The tile is named from the floor of latitude and longitude: 45.5, 9.2 gives N45E009.hgt, and
    ''' -33.9, 18.4 gives S34E018.hgt. A missing tile returns an empty array.
    ''' </summary>
    Private Function GetElevationProfile(ByVal locLat As Double, ByVal locLon As Double, ByVal remLat As Double, ByVal remLon As Double) As Short()
        Dim profileList As New List(Of Short)

        Dim offsetIndexX As Integer
        Dim offsetIndexY As Integer
        Dim offsetPointX As Integer
        Dim offsetPointY As Integer

        ' The slope is latitude change over longitude change. A purely north-south line divides by
        ' zero and gives infinity, which the end tests handle through Double.IsInfinity.
        Dim m As Double = (remLat - locLat) / (remLon - locLon)		'e.g. 2, slope of line joining centre of local and remote pixel
        ' The axis with the larger change is stepped one cell at a time, and excessSigN (+1 or -1)
        ' gives the direction of that step.
        Dim x As Boolean = IIf(Math.Abs(remLon - locLon) > Math.Abs(remLat - locLat), True, False) 'Decide which coordinate is to be stepped
        Dim excessSigN As Integer = 0
        If Math.Abs(remLat - locLat) > Math.Abs(remLon - locLon) Then
            excessSigN = Math.Sign(remLat - locLat)
        Else
            excessSigN = Math.Sign(remLon - locLon)
        End If
        'Start on a local point & move in this direction switching between local point file & elevation file

        Dim locLatDegree As Integer = Math.Floor(locLat)
        Dim locLonDegree As Integer = Math.Floor(locLon)
        Dim remLatDegree As Integer = Math.Floor(remLat)
        Dim remLonDegree As Integer = Math.Floor(remLon)
        Dim fileName As String = ElevationDataFolder & IIf(locLatDegree >= 0, "N", "S") & Format(Math.Abs(locLatDegree), "00") & IIf(locLonDegree >= 0, "E", "W") & Format(Math.Abs(locLonDegree), "000") & ".hgt"

        If Not System.IO.File.Exists(fileName) Then
            Return profileList.ToArray
        End If

        Dim filePath As String = fileName
        Dim SRTM_Fileobj As System.IO.FileStream = System.IO.File.OpenRead(filePath)
        Try
        ' Tiles are square grids of 2-byte samples, so the side is the square root of half the
        ' file length. For example, 2,884,802 bytes gives 1201.
        Dim array_limit As Integer = Math.Sqrt((SRTM_Fileobj.Length / 2))

        'Find local lat/long in minutes for local file
        Dim fullLocLatMin As Double = Math.Round((Math.Abs(locLat) - Math.Floor(Math.Abs(locLat))) * 60, 4) 'e.g. 31.0179778
        ' Whole minutes and seconds of each coordinate's fraction of a degree, with the minutes
        ' rounded to four decimals. For example, 45.5083 gives 30.498 minutes, that is 30 min and
        ' 29.88 s.
        Dim locLatInt As Integer = Int(Math.Abs(locLat))
        Dim locLatMinInt As Integer = Int(fullLocLatMin)
        Dim locLatMinSec As Double = (fullLocLatMin - locLatMinInt) * 60

        Dim fullLocLonMin As Double = Math.Round((Math.Abs(locLon) - Math.Floor(Math.Abs(locLon))) * 60, 4) 'e.g. 31.0179778
        Dim locLonInt As Integer = Int(Math.Abs(locLon))
        Dim locLonMinInt As Integer = Int(fullLocLonMin)
        Dim locLonMinSec As Double = (fullLocLonMin - locLonMinInt) * 60

        Dim fullRemLatMin As Double = Math.Round((Math.Abs(remLat) - Math.Floor(Math.Abs(remLat))) * 60, 4) 'e.g. 31.0179778
        Dim remLatInt As Integer = Int(Math.Abs(remLat))
        Dim remLatMinInt As Integer = Int(fullRemLatMin)
        Dim remLatMinSec As Double = (fullRemLatMin - remLatMinInt) * 60

        Dim fullRemLonMin As Double = Math.Round((Math.Abs(remLon) - Math.Floor(Math.Abs(remLon))) * 60, 4) 'e.g. 31.0179778
        Dim remLonInt As Integer = Int(Math.Abs(remLon))
        Dim remLonMinInt As Integer = Int(fullRemLonMin)
        Dim remLonMinSec As Double = (fullRemLonMin - remLonMinInt) * 60


        ' Grid cells are three arc-seconds apart. 30 min 29.88 s is 1829.88 s, and 1829.88 / 3 =
        ' 609.96, which rounds to 610 when assigned to an Integer. Negative coordinates are
        ' mirrored from array_limit, and an index equal to array_limit wraps to 0.
        offsetIndexY = ((locLatMinInt * 60) + locLatMinSec) / 3
        If locLat < 0 Then
            offsetIndexY = array_limit - offsetIndexY
        End If
        If offsetIndexY = array_limit Then
            offsetIndexY = 0
        End If
        offsetIndexX = ((locLonMinInt * 60) + locLonMinSec) / 3
        If locLon < 0 Then
            offsetIndexX = array_limit - offsetIndexX
        End If
        If offsetIndexX = array_limit Then
            offsetIndexX = 0
        End If

        Dim Locy As Integer = offsetIndexY
        Dim Locx As Integer = offsetIndexX

        offsetPointY = ((remLatMinInt * 60) + remLatMinSec) / 3
        If remLat < 0 Then
            offsetPointY = array_limit - offsetPointY
        End If
        If offsetPointY = array_limit Then
            offsetPointY = 0
        End If
        offsetPointX = ((remLonMinInt * 60) + remLonMinSec) / 3
        If remLon < 0 Then
            offsetPointX = array_limit - offsetPointX
        End If
        If offsetPointX = array_limit Then
            offsetPointX = 0
        End If

        Do
            ' Rows are stored from the top of the tile, so the row is array_limit - Locy - 1. With
            ' a side of 1201, Locy 610 and Locx 100 that is row 590, and the byte offset is
            ' (590*1201 + 100)*2 = 1417380.
            Dim pixel_value_offset As Long = ((array_limit * (array_limit - Locy - 1)) + Locx) * 2
            Dim pixel_value As Short
            SRTM_Fileobj.Seek(pixel_value_offset, System.IO.SeekOrigin.Begin)
            Dim Bytes_To_Read(0 To 1) As System.Byte
            ' The file stores the high byte first. Putting it at index 1 lets BitConverter.ToInt16
            ' read the value correctly on a little-endian machine.
            Bytes_To_Read(1) = CType(SRTM_Fileobj.ReadByte, Byte)
            Bytes_To_Read(0) = CType(SRTM_Fileobj.ReadByte, Byte)
            pixel_value = BitConverter.ToInt16(Bytes_To_Read, 0)
            profileList.Add(pixel_value)

            ' When the start and target fall on the same cell of the same degree square, the
            ' profile ends after this single sample.
            If locLatInt = remLatInt AndAlso locLonInt = remLonInt AndAlso offsetIndexX = offsetPointX AndAlso offsetIndexY = offsetPointY Then
                Return profileList.ToArray
            End If

            ' After one step along the main axis, the other coordinate is recomputed from the line
            ' through the current anchor (offsetIndexX, offsetIndexY). The slope in degrees also
            ' serves as the slope in cells because both axes have the same number of cells per
            ' degree.
            If x Then
                Locx = Locx + excessSigN
            Else
                Locy = Locy + excessSigN
            End If

            If x Then
                Locy = CType((m * (Locx - offsetIndexX)) + offsetIndexY, Integer)
            Else
                Locx = CType(((Locy - offsetIndexY) / m) + offsetIndexX, Integer)
            End If

            ' If file boundary is reached, change to Neighbouring elevation file and corresponding points file
            ' SRTM Limit Condition -Start
            Do
                If Locx > array_limit OrElse Locy > array_limit Then profileList.RemoveAt(profileList.Count - 1)
                ' if array has already accepted the pixel vaue, then remove that value at index profileList.Count - 1, because index starts with zero so last value will be profileList.Count - 1  

                If Locx > (array_limit - 1) Then
                    'SRTM point view goes to Next File Horizontally
                    'Change Elevation & point files - so information is pulled from this new file
                    locLonDegree = locLonDegree + 1
                    If locLonDegree > remLonDegree Then    'SRTM Data up to this file has been extracted
                        Return profileList.ToArray
                    End If
                    fileName = ElevationDataFolder & IIf(locLatDegree >= 0, "N", "S") & Format(Math.Abs(locLatDegree), "00") & IIf(locLonDegree >= 0, "E", "W") & Format(Math.Abs(locLonDegree), "000") & ".hgt"
                    Locx = 0
                    offsetIndexX = 0
                    offsetIndexY = Locy
                    'Fix boundary positions
                    If Math.Round(m, 5) > 1 Then
                        Locy = Locy + 1
                        offsetIndexY = offsetIndexY + 1
                    ElseIf Math.Round(m, 5) < -1 Then
                        Locy = Locy - 1
                        offsetIndexY = offsetIndexY - 1
                    End If

                ElseIf Locx < 0 Then
                    'SRTM point view transfers to the previous file horizontally
                    'Change Elevation & point files - so information is pulled from this new file
                    locLonDegree = locLonDegree - 1
                    If locLonDegree < remLonDegree Then    'SRTM Data up to this file has been extracted
                        Return profileList.ToArray
                    End If
                    fileName = ElevationDataFolder & IIf(locLatDegree >= 0, "N", "S") & Format(Math.Abs(locLatDegree), "00") & IIf(locLonDegree >= 0, "E", "W") & Format(Math.Abs(locLonDegree), "000") & ".hgt"
                    Locx = array_limit - 2
                    offsetIndexX = array_limit - 2
                    offsetIndexY = Locy
                    'Fix boundary positions
                    If Math.Round(m, 5) > 1 Then
                        Locy = Locy - 1
                        offsetIndexY = offsetIndexY - 1
                    ElseIf Math.Round(m, 5) < -1 Then
                        Locy = Locy + 1
                        offsetIndexY = offsetIndexY + 1
                    End If

                ElseIf Locy > (array_limit - 1) Then
                    'SRTM point view transfers to the next file vertically
                    'Change Elevation & point files - so information is pulled from this new file
                    locLatDegree = locLatDegree + 1
                    If locLatDegree > remLatDegree Then    'SRTM Data up to this file has been extracted
                        Return profileList.ToArray
                    End If
                    fileName = ElevationDataFolder & IIf(locLatDegree >= 0, "N", "S") & Format(Math.Abs(locLatDegree), "00") & IIf(locLonDegree >= 0, "E", "W") & Format(Math.Abs(locLonDegree), "000") & ".hgt"
                    Locy = 0
                    offsetIndexY = 0
                    offsetIndexX = Locx
                    'Fix boundary positions
                    If Math.Round(m, 5) > 0 And Math.Round(m, 5) < 1 Then
                        Locx = Locx + 1
                        offsetIndexX = offsetIndexX + 1
                    ElseIf Math.Round(m, 5) < 0 And Math.Round(m, 5) > -1 Then
                        Locx = Locx - 1
                        offsetIndexX = offsetIndexX - 1
                    End If
                ElseIf Locy < 0 Then
                    'SRTM point view transfers to the previous file vertically
                    'Change Elevation & point files - so information is pulled from this new file
                    locLatDegree = locLatDegree - 1
                    If locLatDegree < remLatDegree Then    'SRTM Data up to this file has been extracted
                        Return profileList.ToArray
                    End If
                    fileName = ElevationDataFolder & IIf(locLatDegree >= 0, "N", "S") & Format(Math.Abs(locLatDegree), "00") & IIf(locLonDegree >= 0, "E", "W") & Format(Math.Abs(locLonDegree), "000") & ".hgt"
                    Locy = array_limit - 2
                    offsetIndexY = array_limit - 2
                    offsetIndexX = Locx
                    'Fix boundary positions
                    If Math.Round(m, 5) > 0 And Math.Round(m, 5) < 1 Then
                        Locx = Locx - 1
                        offsetIndexX = offsetIndexX - 1
                    ElseIf Math.Round(m, 5) < 0 And Math.Round(m, 5) > -1 Then
                        Locx = Locx + 1
                        offsetIndexX = offsetIndexX + 1
                    End If

                Else 'No file change needed
                    Exit Do
                End If
            Loop

            ' The end is tested only inside the remote's tile. Based on the step direction and the
            ' sign of the slope, the walk stops once either coordinate has gone past the target
            ' cell.
            If locLatDegree = remLatDegree And locLonDegree = remLonDegree Then
                'Destination reached?
                If x = True Then
                    If excessSigN > 0 Then
                        If m = 0 Then
                            If Locx > offsetPointX Then
                                Exit Do
                            End If
                        ElseIf m > 0 Then
                            If Locx > offsetPointX Or Locy > offsetPointY Then
                                Exit Do
                            End If
                        Else 'm negative
                            If Locx > offsetPointX Or Locy < offsetPointY Then
                                Exit Do
                            End If
                        End If
                    Else
                        If m = 0 Then
                            If Locx < offsetPointX Then
                                Exit Do
                            End If
                        ElseIf m > 0 Then
                            If Locx < offsetPointX Or Locy < offsetPointY Then
                                Exit Do
                            End If
                        Else 'm negative
                            If Locx < offsetPointX Or Locy > offsetPointY Then
                                Exit Do
                            End If
                        End If

                    End If
                Else
                    If excessSigN > 0 Then
                        If Double.IsInfinity(m) Then
                            If Locy > offsetPointY Then
                                Exit Do
                            End If
                        ElseIf m > 0 Then
                            If Locx > offsetPointX Or Locy > offsetPointY Then
                                Exit Do
                            End If
                        Else 'm negative
                            If Locx < offsetPointX Or Locy > offsetPointY Then
                                Exit Do
                            End If
                        End If
                    Else
                        If Double.IsInfinity(m) Then
                            If Locy < offsetPointY Then
                                Exit Do
                            End If
                        ElseIf m > 0 Then
                            If Locx < offsetPointX Or Locy < offsetPointY Then
                                Exit Do
                            End If
                        Else 'm negative
                            If Locx > offsetPointX Or Locy < offsetPointY Then
                                Exit Do
                            End If
                        End If
                    End If
                End If
            End If

            ' A new tile name means the stream is reopened. A missing neighbouring tile discards
            ' the whole profile and returns an empty array.
            If filePath <> fileName Then
                filePath = fileName
                If Not System.IO.File.Exists(fileName) Then
                    profileList.Clear()
                    Return profileList.ToArray
                End If
                SRTM_Fileobj.Close()
                SRTM_Fileobj = System.IO.File.OpenRead(filePath)
            End If
        Loop

        Return profileList.ToArray
        Finally
            ' Runs on every return path, closing whichever tile stream is open at that moment.
            SRTM_Fileobj.Close()
        End Try
    End Function

    ''' <summary>
    ''' Finds or creates the shared receiver for NmeaPort, attaches this panel's handlers and starts
    ''' it if stopped. Port and group are applied only when the receiver is created, so an existing
    ''' receiver keeps its group. Each call attaches the handlers again, so calls must be paired
    ''' with RemoveNmeaServerHandlers.
    ''' </summary>
    Private Sub StartNmeaServer()
        Dim recv As MulticastReceiver
        recv = MulticastRecv.Item(Me.NmeaPort)
        If recv Is Nothing Then
            recv = New MulticastReceiver
            recv.Port = NmeaPort
            recv.MulticastGroup = NmeaGroup
            MulticastRecv.Add(recv)
        End If
        AddHandler recv.DataReceived, AddressOf Me.MulticastRecv_DataReceived
        AddHandler recv.ErrorOccurred, AddressOf MulticastRecv_ErrorOccurred
        If recv.Enabled = False Then
            recv.Start()
        End If
    End Sub

    ''' <summary>
    ''' Detaches only this panel's handlers. The receiver keeps running for any other panel on the
    ''' same port.
    ''' </summary>
    Private Sub RemoveNmeaServerHandlers()
        Dim recv As MulticastReceiver
        recv = MulticastRecv.Item(Me.NmeaPort)
        If Not recv Is Nothing Then
            RemoveHandler recv.DataReceived, AddressOf Me.MulticastRecv_DataReceived
            RemoveHandler recv.ErrorOccurred, AddressOf MulticastRecv_ErrorOccurred
        End If
    End Sub

    Private Sub SetZoomButtons()
        ' Each zoom button is enabled only while another factor-of-two step stays within the
        ' control's limits.
        btnZoomIn.Enabled = Me.GisControl.ZoomLevel < Me.GisControl.MaxZoomLevel
        btnZoomOut.Enabled = Me.GisControl.ZoomLevel > Me.GisControl.MinZoomLevel
    End Sub

    Private Sub GetSettings()
        ' Images are loaded first with the default indices, so LocPoint exists even when no
        ' settings file is found.
        LoadImages()

        ' The same path SaveSettings writes: app data, the frame's IP address, then Slot<board
        ' location>\HCT.ini.
        Dim filePath As String = GetAppDataFolder() & "\" & Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.IpAddress & "\Slot" & Me.ParentSlotPanel.BoardLocation & "\HCT.ini"
        If Not System.IO.File.Exists(filePath) Then
            ' Without a settings file the map is only centred on the local point. Every other
            ' option keeps its default.
            Me.GisControl.CentrePoint2D = New PointD(Me.GisControl.LocPoint.Lon, Me.GisControl.LocPoint.Lat)
            Return
        End If

        Dim nmeaOn As Boolean
        Dim zoomLevel As Double
        Dim centreLat As Double
        Dim centreLon As Double
        Dim maxZoomFactor As Double
        Dim persistence As Boolean
        Dim localPers As Boolean
        ' Defaults for keys missing from the file: remote rotation and movement smoothing on,
        ' opacity 70, IDs hidden.
        Dim remPointRotation As Boolean = True
        Dim locPointRotation As Boolean
        Dim movementSmoothing As Boolean = True
        Dim mapOpacity As Integer = 70
        Dim showIDs As Boolean = False

        ' Each line is "Key=value". Unknown lines are ignored, and a key that repeats keeps its
        ' last value, except ActiveMap, which adds an entry each time. Numbers are parsed with the
        ' current culture, matching how SaveSettings formats them.
        Dim settings() As String = System.IO.File.ReadAllLines(filePath)
        For Each row As String In settings
            If row.StartsWith("Zoom=") Then
                zoomLevel = CType(row.Split("="c)(1), Double)
            End If
            If row.StartsWith("CenterLat=") Then
                centreLat = CType(row.Split("="c)(1), Double)
            End If
            If row.StartsWith("CenterLon=") Then
                centreLon = CType(row.Split("="c)(1), Double)
            End If
            If row.StartsWith("MaxZoomFactor=") Then
                maxZoomFactor = CType(row.Split("="c)(1), Double)
            End If
            If row.StartsWith("MovementSmoothing=") Then
                movementSmoothing = row.Split("="c)(1) = "On"
            End If
            If row.StartsWith("Persistence=") Then
                persistence = row.Split("="c)(1) = "On"
            End If
            If row.StartsWith("LocalPersistence=") Then
                localPers = row.Split("="c)(1) = "On"
            End If
            If row.StartsWith("PersistenceDepth=") Then
                Me.PersistenceDepth = CType(row.Split("="c)(1), Integer)
            End If
            If row.StartsWith("Nmea=") Then
                nmeaOn = row.Split("="c)(1) = "True"
            End If
            If row.StartsWith("NmeaPort=") Then
                Me.NmeaPort = CType(row.Split("="c)(1), Integer)
            End If
            If row.StartsWith("NmeaGroup=") Then
                Me.NmeaGroup = row.Split("="c)(1)
            End If
            ' Checked on every line, so the NMEA button is enabled once any non-empty group has
            ' been read.
            If Not String.IsNullOrEmpty(Me.NmeaGroup) Then
                Me.tsbNMEA.Enabled = True
            End If
            If row.StartsWith("RemPointRotation") Then
                remPointRotation = CBool(row.Split("="c)(1))
            End If
            If row.StartsWith("LocPointRotation") Then
                locPointRotation = CBool(row.Split("="c)(1))
            End If
            If row.StartsWith("LocImageIndex") Then
                LocalImageIndex = CType(row.Split("="c)(1), Integer)
            End If
            If row.StartsWith("RemImageIndex") Then
                RemoteImageIndex = CType(row.Split("="c)(1), Integer)
            End If
            If row.StartsWith("MapOpacity") Then
                mapOpacity = CType(row.Split("="c)(1), Integer)
            End If
            If row.StartsWith("ShowIDs") Then
                showIDs = CBool(row.Split("="c)(1))
            End If
            ' ActiveMap values are display names. Lowercasing them gives the folder. Maps whose
            ' land.shp is gone are skipped, and found ones also tick their entry in the active map
            ' dialog.
            If row.StartsWith("ActiveMap") Then
                Dim fileName = GisFolder & row.Split("="c)(1).ToLower
                If System.IO.File.Exists(fileName & "\land.shp") Then
                    Dim mapInfoCouriesSF As ShapeFile = New ShapeFileLib.ShapeFile(fileName & "\land.shp")
                    ExtentList.Add(New KeyValuePair(Of RectangleF, String)(mapInfoCouriesSF.GetActualExtent(), fileName))

                    Dim countryname = My.Computer.FileSystem.GetName(fileName)
                    countryname = GetFirstCharsUpper(countryname)
                    For Each item As ListViewItem In dlgActiveMaps.ListView1.Items
                        If item.Text = countryname Then
                            item.Checked = True
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        ' Runs again now that the saved image indices have been read.
        LoadImages()

        tstbMapOpacity.Value = mapOpacity
        ' Reception left on at the last save starts again.
        If nmeaOn AndAlso Me.tsbNMEA.Enabled AndAlso Not Me.tsbNMEA.Checked Then Me.tsbNMEA.PerformClick()

        For Each sf As ShapeFile In Me.GisControl.ShapeFiles
            SetShapeColors(sf)
        Next

        ' The saved zoom and centre are applied first. The map is moved to the local point only if
        ' neither the local nor the remote point is inside the control.
        Me.GisControl.ZoomLevel = zoomLevel
        Me.GisControl.CentrePoint2D = New PointD(centreLon, centreLat)

        'Check if local & remote point is visible from centrePoint
        Dim myboard As Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)
        ' Board positions are read the same way as in SetSystem, with the sign taken from the NS
        ' and WE variables.
        Dim remLat As Double = BoardLatToDouble(myboard.Variables.Item("Remote Lat").CurrentValue.Trim)
        If myboard.Variables.Item("Remote Lat NS").CurrentValue.Trim = "S" Then
            remLat = -remLat
        End If
        Dim remLon As Double = BoardLonToDouble(myboard.Variables.Item("Remote Long").CurrentValue.Trim)
        If myboard.Variables.Item("Remote Long WE").CurrentValue.Trim = "W" Then
            remLon = -remLon
        End If

        Dim locLat As Double = BoardLatToDouble(myboard.Variables.Item("Local Lat").CurrentValue.Trim)
        If myboard.Variables.Item("Local Lat NS").CurrentValue.Trim = "S" Then
            locLat = -locLat
        End If
        Dim locLon As Double = BoardLonToDouble(myboard.Variables.Item("Local Long").CurrentValue.Trim)
        If myboard.Variables.Item("Local Long WE").CurrentValue.Trim = "W" Then
            locLon = -locLon
        End If
        Dim locPixelCoord As Point = Me.GisControl.GisPointToPixelCoord(locLon, locLat)
        Dim remPixelCoord As Point = Me.GisControl.GisPointToPixelCoord(remLon, remLat)
        If Me.GisControl.ClientRectangle.Contains(remPixelCoord) = False Then
            If Not Me.GisControl.ClientRectangle.Contains(locPixelCoord) Then
                Me.GisControl.CentrePoint2D = New PointD(locLon, locLat)
            End If
        End If


        ' The saved exponent becomes the zoom limit. A missing key leaves maxZoomFactor at 0,
        ' which gives 2^0 = 1.
        Me.GisControl.MaxZoomLevel = 2 ^ maxZoomFactor

        ' Load settings in local pane
        LocalPanel1.MovementSmoothingEnable = movementSmoothing

        ' Load setting in remote panel.
        Me.GisControl.DrawRemoteTrackPersistence = persistence
        Me.GisControl.DrawLocalTrackPersistence = localPers
        Me.GisControl.PersistenceDepth = Me.PersistenceDepth
        Me.GisControl.RemPointRotation = remPointRotation
        RemotePanel1.tsbDirection.Checked = remPointRotation
        Me.GisControl.LocPointRotation = locPointRotation
        LocalPanel1.tsbDirection.Checked = locPointRotation

        ' Show other
        Me.tsbShowId.Checked = showIDs
        Me.GisControl.ShowIDs = showIDs

    End Sub

    ''' <summary>
    ''' Sets the draw layer, visibility zooms and label limits for a layer by its name, then colours
    ''' it. The classification field is the first of "type" or "fclass" found in the DBF. Road and
    ''' place features are filtered by that field's value, each class with its own minimum zoom.
    ''' </summary>
    Public Sub SetShapeRender(ByVal shapeFile As ShapeFile)

        Dim codeFieldName As String
        Dim fieldNames() As String = shapeFile.RenderSettings.DbfReader.GetFieldNames()
        For Each fieldName As String In fieldNames
            If fieldName = "type" OrElse fieldName = "fclass" Then
                codeFieldName = fieldName
                Exit For
            End If
        Next

        If (shapeFile.Name = "sea") Then
            shapeFile.Layer = 0
            ' Every layer except places gets MinRenderLabelZoom 100000, so labels appear only at
            ' that zoom or closer. Places do not set it.
            shapeFile.RenderSettings.MinRenderLabelZoom = 100000.0F
        ElseIf (shapeFile.Name = "land") Then
            shapeFile.Layer = 0
            shapeFile.RenderSettings.MinRenderLabelZoom = 100000.0F
        ElseIf (shapeFile.Name.StartsWith("rivers")) Then
            shapeFile.Layer = 1
            shapeFile.RenderSettings.MinZoomLevel = 128.0!
            shapeFile.RenderSettings.MinRenderLabelZoom = 100000.0F
        ElseIf (shapeFile.Name.StartsWith("lakes")) Then
            shapeFile.Layer = 2
            shapeFile.RenderSettings.MinZoomLevel = 64.0!
            shapeFile.RenderSettings.MinRenderLabelZoom = 100000.0F
        ElseIf (shapeFile.Name.StartsWith("roads")) Then
            shapeFile.Layer = 3
            shapeFile.RenderSettings.PenWidthScale = 0.0003F
            shapeFile.RenderSettings.MinZoomLevel = 64.0!
            shapeFile.RenderSettings.MinRenderLabelZoom = 100000.0F
            shapeFile.ShowFilter.RecordName = codeFieldName
            shapeFile.ShowFilter.ExitOnFirstRecordFiltered = True
            ' A new filter gets the full class list. An existing one only has its second and third
            ' entries raised, to 66 and 132 for roads, and to 264 and 1056 for places.
            If (shapeFile.ShowFilter.AllowedRecordValues.Count = 0) Then
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("motorway", 32.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("motorway_link", 64.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("trunk", 64.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("trunk_link", 256.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("primary", 256.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("primary_link", 512.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("secondary", 512.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("secondary_link", 2048.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("tertiary", 2048.0))
            Else
                shapeFile.ShowFilter.AllowedRecordValues(1).MinZoom = 66
                shapeFile.ShowFilter.AllowedRecordValues(2).MinZoom = 132
            End If
            ' Road features outside the allowed classes are shown only from zoom 4095.
            shapeFile.ShowFilter.MinZoomForAll = 4095.0!
        ElseIf (shapeFile.Name = "places") Then

            shapeFile.Layer = 4

            shapeFile.RenderSettings.Font = New Font("Microsoft Sans Serif", 11.0!)
            shapeFile.ShowFilter.RecordName = codeFieldName
            shapeFile.ShowFilter.ExitOnFirstRecordFiltered = True
            If (shapeFile.ShowFilter.AllowedRecordValues.Count = 0) Then
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("city", 32.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("town", 512.0))
                shapeFile.ShowFilter.AllowedRecordValues.Add(New EGIS.ShapeFileLib.Filter.FieldValue("village", 2048.0))
            Else
                shapeFile.ShowFilter.AllowedRecordValues(1).MinZoom = 66 * 4
                shapeFile.ShowFilter.AllowedRecordValues(2).MinZoom = 132 * 8
            End If
        End If

        Me.GisControl.MaxLayerRendering = 4 'Do not show point also, if roads are render

        SetShapeColors(shapeFile)
    End Sub
    ''' <summary>
    ''' Runs on each refresh of the slot. It reads the board's position, pointing, status and level
    ''' variables, converts them, and pushes them to the map, the side panels, the chart and the
    ''' elevation profile.
    ''' </summary>
    Public Overrides Sub SetSystem()
        MyBase.SetSystem()
        ' The slot panel may refresh before the panel is shown: Load lays the board and the settings first.
        If Not Me.Loaded Then Exit Sub

        Dim myboard As Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)
        Dim remLat As Double       ' Decimal degrees
        Dim remLatDegree As Integer     ' Integer degrees
        Dim remLatMin As Double         ' Decimal minutes
        Dim remLatMinInt As Integer     ' Integer minutes
        Dim remLon As Double       ' Decimal degrees
        Dim remLonDegree As Integer     ' Integer degrees
        Dim remLonMin As Double         ' Decimal minutes
        Dim remLonMinInt As Integer     ' Integer minutes
        Dim remAlt As Double
        Dim remDist As Double
        Dim locLat As Double       ' Decimal degrees
        Dim locLatDegree As Integer     ' Integer degrees
        Dim locLatMin As Double         ' Decimal minutes
        Dim locLatMinInt As Integer     ' Integer minutes
        Dim locLon As Double       ' Decimal degrees
        Dim locLonDegree As Integer     ' Integer degrees
        Dim locLonMin As Double         ' Decimal minutes
        Dim locLonMinInt As Integer     ' Integer minutes
        Dim locAlt As Double

        Dim boardLat As String
        Dim boardIntLat As String
        Dim boardLon As String
        Dim boardIntLon As String
        Dim result As Double

        ' On the first refresh only, the park button is enabled for DSP firmware 10.16 or later,
        ' and the initial layers are built.
        If FirstTime Then
            Dim boardVersion As FirmwareRevision = New FirmwareRevision(myboard.Variables.Item("DSP").CurrentValue.Trim)
            LocalPanel1.btnPark.Enabled = boardVersion.IsGreaterOrEqualsTo("10.16")
            SetShapes()
        End If

        ' Ottengo Lat & Long del FDM

        boardLat = myboard.Variables.Item("Remote Lat").CurrentValue.Trim
        boardIntLat = ""
        If boardLat.Length > 7 Then
            boardIntLat = boardLat.Substring(0, boardLat.Length - 7)
        End If

        result = remLatDegree
        Double.TryParse(boardIntLat, result)
        remLatDegree = CType(result, Integer)

        remLatDegree *= IIf(myboard.Variables.Item("Remote Lat NS").CurrentValue.Trim = "N", 1, -1)

        remLatMin = Convert.ToDouble(boardLat.Substring(boardIntLat.Length), New System.Globalization.CultureInfo("En-US"))
        remLatMin *= IIf(myboard.Variables.Item("Remote Lat NS").CurrentValue.Trim = "N", 1, -1)

        remLatMinInt = CType(Int(remLatMin), Integer)

        remLat = remLatDegree + remLatMin / 60
        remLatMin = (remLatMin - remLatMinInt) * 60

        ' Longitude follows the same steps with three degree digits. Any value other than "E" is
        ' treated as west.
        boardLon = myboard.Variables.Item("Remote Long").CurrentValue.Trim
        boardIntLon = ""
        If boardLon.Length > 7 Then
            boardIntLon = boardLon.Substring(0, boardLon.Length - 7)
        End If
        result = remLonDegree
        Double.TryParse(boardIntLon, result)
        remLonDegree = CType(result, Integer)

        remLonDegree *= IIf(myboard.Variables.Item("Remote Long WE").CurrentValue.Trim = "E", 1, -1)

        remLonMin = Convert.ToDouble(boardLon.Substring(boardIntLon.Length), New System.Globalization.CultureInfo("En-US"))
        remLonMin *= IIf(myboard.Variables.Item("Remote Long WE").CurrentValue.Trim = "E", 1, -1)

        remLonMinInt = CType(Int(remLonMin), Integer)

        remLon = remLonDegree + remLonMin / 60
        remLonMin = (remLonMin - remLonMinInt) * 60

        ' When the geoid is ready, the geoid offset at the point is subtracted from the altitude.
        ' Otherwise the board value is used unchanged.
        remAlt = Convert.ToDouble(myboard.Variables.Item("Remote Alt").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))
        If EGM96.Geoid.isInitilizeDone() Then
            remAlt -= EGM96.Geoid.getOffset(New EGM96.Location(remLat, remLon))
        End If
        ' remDist is handled as kilometres: the path-loss formula multiplies it by 1000, and it
        ' becomes the line of view's KmLength.
        remDist = Convert.ToDouble(myboard.Variables.Item("Remote Dist").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))

        ' Ottengo Lat & Long del LDU

        boardLat = myboard.Variables.Item("Local Lat").CurrentValue.Trim
        boardIntLat = ""
        If boardLat.Length > 7 Then
            boardIntLat = boardLat.Substring(0, boardLat.Length - 7)
        End If

        result = locLatDegree
        Double.TryParse(boardIntLat, result)
        locLatDegree = CType(result, Integer)

        locLatDegree *= IIf(myboard.Variables.Item("Local Lat NS").CurrentValue.Trim = "N", 1, -1)

        locLatMin = Convert.ToDouble(boardLat.Substring(boardIntLat.Length), New System.Globalization.CultureInfo("En-US"))
        locLatMin *= IIf(myboard.Variables.Item("Local Lat NS").CurrentValue.Trim = "N", 1, -1)

        locLatMinInt = CType(Int(locLatMin), Integer)

        locLat = locLatDegree + locLatMin / 60
        locLatMin = (locLatMin - locLatMinInt) * 60

        boardLon = myboard.Variables.Item("Local Long").CurrentValue.Trim
        boardIntLon = ""
        If boardLon.Length > 7 Then
            boardIntLon = boardLon.Substring(0, boardLon.Length - 7)
        End If

        result = locLonDegree
        Double.TryParse(boardIntLon, result)
        locLonDegree = CType(result, Integer)

        locLonDegree *= IIf(myboard.Variables.Item("Local Long WE").CurrentValue.Trim = "E", 1, -1)

        locLonMin = Convert.ToDouble(boardLon.Substring(boardIntLon.Length), New System.Globalization.CultureInfo("En-US"))
        locLonMin *= IIf(myboard.Variables.Item("Local Long WE").CurrentValue.Trim = "E", 1, -1)

        locLonMinInt = CType(Int(locLonMin), Integer)
        locLon = locLonDegree + locLonMin / 60
        locLonMin = (locLonMin - locLonMinInt) * 60

        locAlt = Convert.ToDouble(myboard.Variables.Item("Local Alt").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))
        If EGM96.Geoid.isInitilizeDone() Then
            locAlt -= EGM96.Geoid.getOffset(New EGM96.Location(locLat, locLon))
        End If

        ' Send values to graphic representation environment.
        If Not Me.GisControl.LocPoint Is Nothing Then
            Me.GisControl.LocPoint.SetLatLon(locLat, locLon)
        End If
        If Not Me.GisControl.RemPoint Is Nothing Then
            Me.GisControl.RemPoint.SetLatLon(remLat, remLon)
        End If

        Dim locAzimuth As Single
        Dim locElevation As Single

        locAzimuth = Convert.ToSingle(myboard.Variables.Item("Azim Actual").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))
        locElevation = Convert.ToSingle(myboard.Variables.Item("Elev Actual").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))

        Dim remAzimLimForCal As Single
        remAzimLimForCal = Convert.ToSingle(myboard.Variables.Item("Azimuth Ofs").CurrentValue.Trim, New System.Globalization.CultureInfo("En-US"))

        ' TS and RM LEDs: "Disabled" turns the LED off, text containing "!" shows red, anything
        ' else shows green.
        Dim locTsStatus As String = myboard.Variables.Item("TS state").CurrentValue.Trim
        Dim locTsLed As LocalPanel.LedStatus
        If locTsStatus = "Disabled" Then
            locTsLed = LocalPanel.LedStatus.Off
        ElseIf Not locTsStatus.Contains("!") Then
            locTsLed = LocalPanel.LedStatus.Green
        Else
            locTsLed = LocalPanel.LedStatus.Red
        End If

        Dim locRmStatus As String = myboard.Variables.Item("RM state").CurrentValue.Trim
        Dim locRmLed As LocalPanel.LedStatus
        If locRmStatus = "Disabled" Then
            locRmLed = LocalPanel.LedStatus.Off
        ElseIf Not locRmStatus.Contains("!") Then
            locRmLed = LocalPanel.LedStatus.Green
        Else
            locRmLed = LocalPanel.LedStatus.Red
        End If

        ' LDU LED: a "!" shows red, "No GPS" turns it off, otherwise green. The "!" test comes
        ' first, so it wins.
        Dim locLduStatus As String = myboard.Variables.Item("Local Info").CurrentValue.Trim
        Dim locLduLed As LocalPanel.LedStatus
        If locLduStatus.Contains("!") Then
            locLduLed = LocalPanel.LedStatus.Red
        ElseIf locLduStatus.Contains("No GPS") Then
            locLduLed = LocalPanel.LedStatus.Off
        Else
            locLduLed = LocalPanel.LedStatus.Green
        End If

        ' Head LED: a "!" shows red. Otherwise the LED is off in Mode "Off" and green in any other
        ' mode.
        Dim locHduStatus As String = myboard.Variables.Item("Head Info").CurrentValue.Trim
        Dim locHduLed As LocalPanel.LedStatus
        If Not locHduStatus.Contains("!") Then
            If myboard.Variables.Item("Mode").CurrentValue.Trim = "Off" Then
                locHduLed = LocalPanel.LedStatus.Off
            Else
                locHduLed = LocalPanel.LedStatus.Green
            End If
        Else
            locHduLed = LocalPanel.LedStatus.Red
        End If

        ' The line of view is drawn in every mode except "Off" and "Park".
        Me.GisControl.DrawLineOfView = myboard.Variables.Item("Mode").CurrentValue.Trim <> "Off" AndAlso myboard.Variables.Item("Mode").CurrentValue.Trim <> "Park"

        ' -100 is shown when no suitable receive board is found or its level cannot be parsed.
        Dim receiveWindowLevel As Double = -100
        Dim theoreticalWindowLevel As Double = -100

        'Get slot Rx
        Dim databaseStr As String = myboard.Variables.Item("Slot Rx").CurrentValue.Trim
        ' The text after the first four characters of "Slot Rx" is read as the slot number, for
        ' example "Slot3" gives slot 3.
        Dim slotNums As Integer = CType(databaseStr.Substring(4), Integer)
        Dim boardDatabase As Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Slots(CType(slotNums, Byte))

        If Not boardDatabase.BoardName Is Nothing Then
            'Get receive window level
            If boardDatabase.BoardName.Contains("DCM") OrElse boardDatabase.BoardName.Contains("CDP") Then

                If boardDatabase.BoardName.Contains("DCM") Then

                    Try
                        ' A failed read is ignored and the variable's last CurrentValue is parsed.
                        ' A failed parse keeps -100.
                        boardDatabase.Variables.Item("Rx lev").Get(False)
                    Catch ex As Exception
                    End Try
                    Dim result1 As Double = receiveWindowLevel
                    Double.TryParse(boardDatabase.Variables.Item("Rx lev").CurrentValue.Trim, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), result1)
                    receiveWindowLevel = result1

                ElseIf boardDatabase.BoardName.Contains("CDP") Then
                    Try
                        boardDatabase.Variables.Item("Power Rx").Get(False)
                    Catch ex As Exception
                    End Try
                    If Not boardDatabase.Variables.Item("Power Rx").CurrentValue.Contains("---") Then
                        Dim result1 As Double = receiveWindowLevel
                        Double.TryParse(boardDatabase.Variables.Item("Power Rx").CurrentValue.Trim, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), result1)
                        receiveWindowLevel = result1
                    End If
                End If

                ' Expected level = transmit power + both antenna gains + free-space loss
                ' 20*log10(lambda / (4*pi*d)). At 2000 MHz and 10 km, lambda = 0.15 m and the loss
                ' is about -118.5 dB. Distances of 1 km or less add no loss.
                Dim freqrx As Double = Double.Parse(boardDatabase.Variables.Item("Freq Rx").CurrentValue.Trim, New Globalization.CultureInfo("En-US")) * 1000000
                Dim lambda As Double = 300000000 / freqrx
                Dim loss As Double = 0
                If remDist > 1 Then
                    loss = 20 * Math.Log10(lambda / (4 * Math.PI * remDist * 1000))
                End If
                Dim powerTx As Double = Double.Parse(myboard.Variables.Item("Power Tx").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
                Dim antGainTx As Double = Double.Parse(myboard.Variables.Item("Ant Gain Tx").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
                Dim antGainRx As Double = Double.Parse(myboard.Variables.Item("Ant Gain Rx").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
                theoreticalWindowLevel = powerTx + antGainTx + loss + antGainRx

            End If
        End If

        Dim receiveQualityLevel As Double = 0

        'Get Slot Mudem
        databaseStr = myboard.Variables.Item("Slot Demod").CurrentValue.Trim
        slotNums = CType(databaseStr.Substring(4), Integer)
        boardDatabase = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Slots(CType(slotNums, Byte))
        If Not boardDatabase.BoardName Is Nothing AndAlso boardDatabase.BoardName.Contains("UNM") Then
            Try
                boardDatabase.Variables.Item("MER").Get(False)
            Catch ex As Exception
            End Try
            Dim result1 As Double = receiveQualityLevel
            Double.TryParse(boardDatabase.Variables.Item("MER").CurrentValue.Trim, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), result1)
            receiveQualityLevel = result1

        End If


        Dim thresholdRxLevel = Double.Parse(myboard.Variables.Item("Thres Rx Lev").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim thresholdMER = Double.Parse(myboard.Variables.Item("Thres MER").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remAzimLimOfs = Double.Parse(myboard.Variables.Item("Azimuth Ofs").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remElevLimOfs = Double.Parse(myboard.Variables.Item("Elevation Ofs").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remAzimLimCW = Double.Parse(myboard.Variables.Item("Azim Lim CW").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remAzimLimCCW = Double.Parse(myboard.Variables.Item("Azim Lim CCW").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remElevLimUP = Double.Parse(myboard.Variables.Item("Elev Lim UP").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))
        Dim remElevLimLO = Double.Parse(myboard.Variables.Item("Elev Lim LO").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))

        ' Both panels get signed degrees, signed whole minutes and seconds, as derived above.
        LocalPanel1.SetPanel(locLatDegree, locLatMinInt, locLatMin, locLonDegree, locLonMinInt, locLonMin, CType(locAlt, Integer),
                             locAzimuth, locElevation, remAzimLimOfs, remElevLimOfs, locLduLed, locTsLed, locRmLed, locHduLed,
                             receiveWindowLevel, receiveQualityLevel, thresholdRxLevel, thresholdMER, theoreticalWindowLevel,
                             remAzimLimCW, remAzimLimCCW, remElevLimUP, remElevLimLO)

        RemotePanel1.SetPanel(remLatDegree, remLatMinInt, remLatMin, remLonDegree, remLonMinInt, remLonMin, CType(remAlt, Integer), remDist)

        tsbAutoPanZoom.Enabled = True

        ' The chart is fed only while chart view is shown. Values arriving in map view are not
        ' stored.
        If Me.tsbChartView.Checked Then
            Me.ChartItem1.LevelThreshold = thresholdRxLevel
            Me.ChartItem1.LevelTheo = theoreticalWindowLevel
            Me.ChartItem1.MerLimit = thresholdMER
            Me.ChartItem1.PushValues(receiveWindowLevel, receiveQualityLevel)
        End If

        ' In Mode "Man" the line of view runs to infinity and no profile is drawn. Otherwise the
        ' line stops at the remote point, and the profile is shown only while the head LED is
        ' green.
        Dim polar As Boolean = myboard.Variables.Item("Mode").CurrentValue.Trim = "Man"


        Me.GisControl.LineOfView.Angle = locAzimuth
        Me.GisControl.LineOfView.KmLength = remDist
        Me.GisControl.LineOfView.LineType = CType(IIf(Not polar And locHduLed = LocalPanel.LedStatus.Green, Global.MiveTro.GisControl.DirectionLine.DirectionLineType.ToRemotePoint, Global.MiveTro.GisControl.DirectionLine.DirectionLineType.ToInfinite), Global.MiveTro.GisControl.DirectionLine.DirectionLineType)
        ElevationPanel1.ProfileVisible = Not polar And locHduLed = LocalPanel.LedStatus.Green
        If ElevationPanel1.ProfileVisible Then
            ' The profile is rebuilt from the HGT files on every refresh while it is visible.
            ElevationPanel1.SetPanel(GetElevationProfile(locLat, locLon, remLat, remLon), CType(locAlt, Int16), CType(remAlt, Int16))
        End If

        Me.GisControl.DrawLocalRemoteLine = False

        ' Update space view distance only the first time.
        If FirstTime Then
            ' A centre of (0, 0) means none was restored from settings, so the first refresh
            ' centres on the local point.
            If Me.GisControl.CentrePoint2D.X = 0 Then
                If Me.GisControl.CentrePoint2D.Y = 0 Then
                    Me.GisControl.CentrePoint2D = New PointD(locLon, locLat)
                End If
            End If
            ' A restored zoom below the control's minimum is raised to that minimum.
            If GisControl.ZoomLevel < GisControl.MinZoomLevel Then
                GisControl.ZoomLevel = GisControl.MinZoomLevel
            End If

            FirstTime = False
        End If
    End Sub
    Private Sub GisControl_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles GisControl.Paint

    End Sub

    ''' <summary>
    ''' Writes every key GetSettings reads to the same per-frame, per-slot HCT.ini, creating the
    ''' folders if needed. Numbers are written with the current culture. Write errors are ignored.
    ''' </summary>
    Public Sub SaveSettings()
        Dim fName As String = ""
        Dim folderName = GetAppDataFolder() + "\" + Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.IpAddress
        If Not System.IO.Directory.Exists(folderName) Then System.IO.Directory.CreateDirectory(folderName)
        folderName &= "\Slot" & Me.ParentSlotPanel.BoardLocation
        If Not System.IO.Directory.Exists(folderName) Then System.IO.Directory.CreateDirectory(folderName)
        fName = folderName + "\HCT.ini"


        ' Create file content
        Dim settings As String = ""
        settings &= "Zoom=" & Me.GisControl.ZoomLevel & vbCrLf
        settings &= "CenterLat=" & Me.GisControl.CentrePoint2D.Y & vbCrLf
        settings &= "CenterLon=" & Me.GisControl.CentrePoint2D.X & vbCrLf
        ' Stores the zoom limit as its base-2 exponent, for example 1024 is saved as 10.
        settings &= "MaxZoomFactor=" & CStr(Math.Log(Me.GisControl.MaxZoomLevel) / Math.Log(2)) & vbCrLf
        settings &= "MovementSmoothing=" & IIf(Me.LocalPanel1.MovementSmoothingEnable, "On", "Off") & vbCrLf
        settings &= "Persistence=" & IIf(Me.RemotePanel1.tsbPersistence.Checked, "On", "Off") & vbCrLf
        settings &= "LocalPersistence=" & IIf(Me.LocalPanel1.tsbPersistence.Checked, "On", "Off") & vbCrLf
        settings &= "PersistenceDepth=" & Me.GisControl.PersistenceDepth & vbCrLf
        Dim nmeaEnabled As Boolean = False
        ' Nmea records whether the shared receiver for the port is running, so GetSettings can
        ' restart reception on the next load.
        Dim recv As MulticastReceiver = MulticastRecv.Item(Me.NmeaPort)
        If recv IsNot Nothing Then
            nmeaEnabled = recv.Enabled
        End If
        settings &= "Nmea=" & CStr(nmeaEnabled) & vbCrLf
        settings &= "NmeaPort=" & CStr(Me.NmeaPort) & vbCrLf
        settings &= "NmeaGroup=" & CStr(Me.NmeaGroup) & vbCrLf
        settings &= "RemPointRotation=" & CStr(Me.GisControl.RemPointRotation) & vbCrLf
        settings &= "LocPointRotation=" & CStr(Me.GisControl.LocPointRotation) & vbCrLf
        settings &= "LocImageIndex=" & CStr(Me.LocalImageIndex) & vbCrLf
        settings &= "RemImageIndex=" & CStr(Me.RemoteImageIndex) & vbCrLf
        settings &= "MapOpacity=" & CStr(tstbMapOpacity.Value) & vbCrLf

        settings &= "ShowIDs=" & CStr(Me.GisControl.ShowIDs) & vbCrLf

        For Each extent As KeyValuePair(Of RectangleF, String) In ExtentList
            ' Each active map is saved by display name, which GetSettings lowercases back to its
            ' folder.
            settings &= "ActiveMap=" & GetFirstCharsUpper(My.Computer.FileSystem.GetName(extent.Value)) & vbCrLf
        Next

        ' Remove last line end.
        settings = settings.Substring(0, settings.Length - 2)

        Try
            System.IO.File.WriteAllText(fName, settings)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Settings are saved before the receiver stops, so Nmea=True is recorded if reception was
    ''' running. Stopping affects every panel that uses the same port.
    ''' </summary>
    Public Sub ClosingParent()
        SaveSettings()
        RemoveNmeaServerHandlers()
        Dim recv As MulticastReceiver = MulticastRecv.Item(Me.NmeaPort)
        If recv IsNot Nothing AndAlso recv.Enabled Then
            Try
                recv.Stop()
            Catch ex As Exception
            End Try
        End If
        Me.tsbNmeaMonitor.Enabled = False
    End Sub

    Private Sub AppendTextToNmeaMonitor(ByVal text As String)
        ' The monitor's own InvokeRequired decides whether to marshal, and the call is made
        ' through the panel, which lives on the same UI thread.
        If Not Me.frmNmeaMonitor Is Nothing AndAlso Me.frmNmeaMonitor.InvokeRequired Then
            Dim d As New AppendTextToNmeaMonitorCallback(AddressOf AppendTextToNmeaMonitor)
            Me.Invoke(d, New Object() {text})
        Else
            ' A monitor closed by the user is disposed, and text for it is dropped.
            If Not Me.frmNmeaMonitor Is Nothing AndAlso Not Me.frmNmeaMonitor.IsDisposed Then
                Me.frmNmeaMonitor.txtData.AppendText(text)
            End If
        End If
    End Sub

    Private Sub ShowMsgBox(ByVal text As String)
        ' Message boxes from receiver threads are shown on the panel's UI thread.
        If Me.InvokeRequired Then
            Dim d As New ShowMsgBoxCallback(AddressOf ShowMsgBox)
            Me.Invoke(d, New Object() {text})
        Else
            MsgBox(text, MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Simulates a user click on the NMEA button on the UI thread, so its Click handler runs the
    ''' same path as a real click. It does nothing if the button is already unchecked.
    ''' </summary>
    Private Sub ClickNmeaButton()
        If Me.InvokeRequired Then
            Dim d As New ClickNmeaButtonCallback(AddressOf ClickNmeaButton)
            Me.Invoke(d)
        Else
            If Me.tsbNMEA.Checked Then
                Me.tsbNMEA.PerformClick()
            End If
        End If
    End Sub
#End Region

#Region " Head and remote settings "

    ' The Pan and Tilt fields of the local panel, and their offsets, open a set panel for the
    ' head's value on the board.
    Private Sub LocalPanel1_PanFieldClick()
        ShowHeadSetPanel("Pan", "Azimuth")
    End Sub

    Private Sub LocalPanel1_TiltFieldClick()
        ShowHeadSetPanel("Tilt", "Elevation")
    End Sub

    Private Sub LocalPanel1_PanOffsetClick()
        ShowHeadSetPanel("Pan Offset", "Azimuth Ofs")
    End Sub

    Private Sub LocalPanel1_TiltOffsetClick()
        ShowHeadSetPanel("Tilt Offset", "Elevation Ofs")
    End Sub

    ''' <summary>
    ''' Does nothing in read-only mode or when the board has no variable with that name. Otherwise a
    ''' set panel opens for that single variable.
    ''' </summary>
    Private Sub ShowHeadSetPanel(ByVal Title As String, ByVal VariableName As String)
        If MyBase.ReadOnly Then Exit Sub
        Dim Variable As Board.MenuVariable = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation).Variables(VariableName)
        If Variable IsNot Nothing Then ShowSetPanel(Title, {Variable})
    End Sub

    ''' <summary>
    ''' Writes the map point under the mouse (where the context menu was opened) as the remote
    ''' position, in the board's form: degrees then minutes with four decimals ("4530.5000").
    ''' </summary>
    Private Sub tsmiPlaceRemoteHere_Click(ByVal sender As Object, ByVal e As EventArgs)
        If MyBase.ReadOnly Then Exit Sub
        Dim myboard As Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)
        ' MouseLoc holds longitude in X and latitude in Y.
        Dim Here As PointD = Me.GisControl.MouseLoc
        Try
            ' The board receives unsigned degree-minute text, with the hemisphere letter written
            ' to a separate variable.
            myboard.Variables("Remote Lat").Set(DoubleToBoardCoordinate(Math.Abs(Here.Y), "00"), False)
            myboard.Variables("Remote Lat NS").Set(If(Here.Y < 0, "S", "N"), False)
            myboard.Variables("Remote Long").Set(DoubleToBoardCoordinate(Math.Abs(Here.X), "000"), False)
            myboard.Variables("Remote Long WE").Set(If(Here.X < 0, "W", "E"), False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' Runs even after a failed write, so the panels show the board's current values.
        SetSystem()
    End Sub

    ''' <summary>
    ''' Builds the text BoardLatToDouble and BoardLonToDouble read: zero-padded whole degrees, then
    ''' minutes "00.0000". For example, 9.205 with "000" gives "009" &amp; "12.3000" = "00912.3000".
    ''' The minutes always use '.' as the decimal separator.
    ''' </summary>
    Private Function DoubleToBoardCoordinate(ByVal Degrees As Double, ByVal DegreesFormat As String) As String
        Dim Whole As Integer = CInt(Int(Degrees))
        Return Whole.ToString(DegreesFormat) & ((Degrees - Whole) * 60).ToString("00.0000", Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

End Class
