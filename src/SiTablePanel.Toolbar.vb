' A Windows Forms control that edits table settings for one slot board. The constructor fills
' lookup fields and combo boxes from three text files beside the executable. The toolbar handlers
' disable the panel and show a progress dialog around Save, Download and Upload. Program tabs and
' the ProgPanels list are kept in the same order, so an index means the same program in both. The
' PAT, NIT and SDT check boxes switch related controls on each program tab, then call the CheckFor
' routines.
Imports System.IO
Imports System.ComponentModel

Partial Public Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Filled in the same loop as cmbCountries, so combo index i is list index i.
    ''' </summary>
    Dim CountryCodes As New List(Of CountryInfo)
    ''' <summary>
    ''' Twenty entries, one per line of RegionCodes.txt, in the same order as cmbRegions.
    ''' </summary>
    Dim RegionCodes(19) As RegionCode
    ''' <summary>
    ''' Seven lists, one per line of ColourMap.txt; lists after a short line stay empty.
    ''' </summary>
    Dim ColourMap(6) As List(Of String)

    Public ProgPanels As New List(Of ProgPanel)
    Public stream As New MyClasses.DTVStream.OutputStream

    ''' <summary>
    ''' Backing field for ReadOnly; it only affects three toolbar buttons.
    ''' </summary>
    Dim _ReadOnly As Boolean = False

    Public Sub New(parent As SlotPanel, type As SlotPanel.BoardType)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentSlotPanel = parent
        _Type = type

        ' PST boards lock NIT on and PAT and SDT off, so the user cannot change these tables.
        If _Type = SlotPanel.BoardType.PST Then
            chkNIT.Checked = True
            chkNIT.Enabled = False
            chkPAT.Checked = False
            chkPAT.Enabled = False
            chkSDT.Checked = False
            chkSDT.Enabled = False
        End If

        For i As Integer = 0 To 6
            ColourMap(i) = New List(Of String)
        Next

        ' The loop reads lines(0) to lines(6) directly, so the file needs at least seven lines.
        Dim lines As String() = File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\SiTable\ColourMap.txt"))
        For i As Integer = 0 To 6
            ' A line of 8 characters or fewer ends the loop and skips every later line.
            If lines(i).Length > 8 Then
                ' Columns are read from position 10 on. A 9-character line gives Substring(9) =
                ' "", which splits into one empty entry.
                For Each col As String In lines(i).Substring(Math.Min(10, lines(i).Length)).Split(",")
                    ColourMap(i).Add(col.Trim)
                Next
            Else
                Exit For
            End If
        Next

        Dim list As New List(Of String)
        lines = File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\SiTable\CountryCodes.txt"))
        For Each line As String In lines
            ' Fixed-width layout: name 0-47, alpha-3 code at 56, number at 64, winter hours and
            ' minutes at 72 and 76, summer at 83 and 87. 89 characters reach the end of the last
            ' field; shorter lines are skipped.
            If line.Length >= 89 Then
                Dim c As New CountryInfo
                c.country = line.Substring(0, 48).Trim
                c.A3 = line.Substring(56, 3)
                ' CUShort throws on non-numeric text, which stops the constructor.
                c.code = CUShort(line.Substring(64, 3))
                ' The hour and minute text is converted to Integer and the minutes take the sign of
                ' the hours. So "-03" and "30" give -3:30.
                c.WinterOffset = ParseOffset(line.Substring(72, 3), line.Substring(76, 2))
                c.SummerOffset = ParseOffset(line.Substring(83, 3), line.Substring(87, 2))

                CountryCodes.Add(c)
                cmbCountries.Items.Add(c.country)

            End If
        Next
        ' The default is an exact match on "ITALY"; with no match, nothing is selected.
        For i As Integer = 0 To cmbCountries.Items.Count - 1
            If cmbCountries.Items(i) = "ITALY" Then
                cmbCountries.SelectedIndex = i
                Exit For
            End If
        Next

        lines = File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MfrManager\Control Panel\Function Panels\SiTable\RegionCodes.txt"))
        ' Each line must read "name:min-max", so "A:100-199" gives Minimum 100 and Maximum 199.
        ' Fewer than twenty lines throws.
        For i As Integer = 0 To 19
            RegionCodes(i) = New RegionCode
            Dim reg As String = lines(i).Split(":")(0)
            RegionCodes(i).Region = reg
            RegionCodes(i).Minimum = CUShort(lines(i).Split(":")(1).Split("-")(0))
            RegionCodes(i).Maximum = CUShort(lines(i).Split(":")(1).Split("-")(1))
            cmbRegions.Items.Add(reg)
        Next

        cmbRegions.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The sign comes from the hours text, not its value. "-00" with "30" gives CInt = 0 and
    ''' minutes -30, so the result is -0:30 rather than +0:30.
    ''' </summary>
    Friend Shared Function ParseOffset(ByVal hours As String, ByVal minutes As String) As TimeSpan
        Dim m As Integer = CInt(minutes)
        If hours.Trim.StartsWith("-") Then m = -m
        Return New TimeSpan(CInt(hours), m, 0)
    End Function

    ''' <summary>
    ''' Open, Save and Download stay enabled when ReadOnly is True.
    ''' </summary>
    Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            tsbUpload.Enabled = Not value
            tsbAddProgram.Enabled = Not value
            tsbRemoveProgram.Enabled = Not value
        End Set
    End Property

    ReadOnly Property ParentSlotPanel() As SlotPanel
        Get
            Return _ParentSlotPanel
        End Get
    End Property
    ''' <summary>
    ''' Changing Type later does not redo the PST check box locking done in the constructor.
    ''' </summary>
    Property Type() As SlotPanel.BoardType
        Get
            Return _Type
        End Get
        Set(ByVal value As SlotPanel.BoardType)
            _Type = value
        End Set
    End Property
    ReadOnly Property TablesLoaded() As Boolean
        Get
            Return _TablesLoaded
        End Get
    End Property

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        If SaveFileDialog1.ShowDialog() <> vbCancel Then

            ' DoEvents and the modeless dialog let the screen repaint before Save blocks the UI
            ' thread.
            Application.DoEvents()
            Dim dlg As New dlgConnecting
            dlg.Left = _ParentSlotPanel.ParentManager.Left + (_ParentSlotPanel.ParentManager.Width - dlg.Width) / 2
            dlg.Top = _ParentSlotPanel.ParentManager.Top + (_ParentSlotPanel.ParentManager.Height - dlg.Height) / 2
            dlg.lbl.Text = "Generating the tables ..."
            dlg.PictureBox1.Image = My.Resources.wait
            dlg.Show(Me)
            ' Disabling the panel keeps the toolbar from being clicked again while Save runs.
            Me.Enabled = False
            Save(SaveFileDialog1.FileName)
            Me.Enabled = True
            dlg.Close()

            MsgBox("Tables successfully saved.", MsgBoxStyle.Information)

        End If

    End Sub

    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click

        If OpenFileDialog1.ShowDialog() <> vbCancel Then

            Open(OpenFileDialog1.FileName)

        End If

    End Sub

    ''' <summary>
    ''' Download also disables the parent manager's menu, so no other operation can start during the
    ''' read.
    ''' </summary>
    Private Sub tsbDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDownload.Click

        Dim dlg As New dlgConnecting
        dlg.Left = _ParentSlotPanel.ParentManager.Left + (_ParentSlotPanel.ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentSlotPanel.ParentManager.Top + (_ParentSlotPanel.ParentManager.Height - dlg.Height) / 2
        dlg.lbl.Text = "Reading tables ..."
        dlg.PictureBox1.Image = My.Resources.download
        dlg.Show(Me)
        Me.Enabled = False
        _ParentSlotPanel.ParentManager.DisableMenu()
        ' Lets the dialog paint before the blocking Download call.
        Application.DoEvents()
        Download()

        Me.Enabled = True
        _ParentSlotPanel.ParentManager.EnableMenu()
        dlg.Close()

    End Sub

    Private Sub tsbUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUpload.Click

        ' Any text containing "Choose" counts as no selection. The last tab is shown first, then
        ' the message.
        If cmbCountries.Text.Contains("Choose") Then
            TabControl1.SelectedIndex = TabControl1.TabCount - 1
            MsgBox("Please choose a Country from the list.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cmbRegions.Text.Contains("Choose") Then
            TabControl1.SelectedIndex = TabControl1.TabCount - 1
            MsgBox("Please choose a Region from the list.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Unlike Save and Download, this dialog is centred on this control using screen
        ' coordinates.
        Dim formloc As Point = Me.PointToScreen(New Point(0, 0))

        Dim dlg As New dlgConnecting
        dlg.Top = formloc.Y + (Me.Height - dlg.Height) / 2
        dlg.Left = formloc.X + (Me.Width - dlg.Width) / 2
        dlg.lbl.Text = "Making tables ..."
        dlg.PictureBox1.Image = My.Resources.wait
        dlg.Show(Me)
        Me.Enabled = False
        _ParentSlotPanel.ParentManager.DisableMenu()

        ' Upload runs only if GenerateStream returns True. Either way, the panel and menu are
        ' enabled again.
        If GenerateStream() Then

            dlg.lbl.Text = "Writing tables ..."
            dlg.PictureBox1.Image = My.Resources.upload
            Application.DoEvents()
            Upload()
        End If

        Me.Enabled = True
        _ParentSlotPanel.ParentManager.EnableMenu()

        dlg.Close()

    End Sub


#Region " Program Methods "

    Private Sub tsbAddProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddProgram.Click

        AddProgram()
        ' Selects the second-to-last page, for example index 2 when there are four pages.
        TabControl1.SelectedIndex = (TabControl1.TabPages.Count - 2)

    End Sub

    Private Sub tsbRemoveProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRemoveProgram.Click

        If MsgBox("Remove " + TabControl1.SelectedTab.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' Removing the same index from ProgPanels and the tabs keeps the two in step.
            ProgPanels.RemoveAt(TabControl1.SelectedIndex)
            TabControl1.TabPages.Remove(TabControl1.SelectedTab)
        End If

    End Sub


#End Region

#Region " PAT "

    Private Sub chkPAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPAT.CheckedChanged

        ' Visits every tab except the last and stops at the first page with no controls.
        For i As Integer = 0 To TabControl1.TabCount - 2
            If TabControl1.TabPages(i).Controls.Count = 0 Then Exit Sub

            Dim p As ProgPanel = TabControl1.TabPages(i).Controls(0)
            ' Only the first nine pages (i from 0 to 8) have chkOnlyRefInPAT toggled.
            ' sender.checked is resolved late-bound at run time.
            If i < 9 Then p.chkOnlyRefInPAT.Enabled = sender.checked
        Next
        CheckForGeneral()

    End Sub

#End Region

#Region " NIT "


    Private Sub chkNIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNIT.CheckedChanged

        ' The NIT group box follows the check box. The CheckFor routines then re-evaluate the
        ' fields that depend on it.
        gbxNIT.Enabled = sender.checked
        CheckForOrigNetId()
        CheckForNetId()
        CheckForGeneral()

    End Sub

#End Region

#Region " SDT "

    Private Sub chkSDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSDT.CheckedChanged

        ' Same tab walk as the PAT handler; service and provider name fields follow the SDT box on
        ' every program page.
        For i As Integer = 0 To TabControl1.TabCount - 2

            If TabControl1.TabPages(i).Controls.Count = 0 Then Exit Sub
            Dim p As ProgPanel = TabControl1.TabPages(i).Controls(0)
            p.txtServiceName.Enabled = sender.checked
            p.lblServiceName.Enabled = sender.checked
            p.txtProviderName.Enabled = sender.checked
            p.lblProviderName.Enabled = sender.checked

        Next

        CheckForOrigNetId()
        CheckForGeneral()

    End Sub

#End Region

End Class
