' Lets the user define a board and save it as a serialized board-definition file, or load one back
' for editing. Each row in pnlPorts is a BMPort describing one port, and eight pin combos D0–D7
' are built at first load next to cmbClk and cmbRef. When a row raises ParameterChanged,
' RefreshComboItems rebuilds the labels offered in every pin combo from the rows' names, data
' counts, clock flags and types. btnMakeFile maps each row back to the pins whose selected label
' names it, builds a BoardDef and writes it with BinaryFormatter to an .rdf file whose name
' encodes the board fields. btnLoadFile parses that name, recreates the rows, then reselects the
' pin labels from the stored pin names.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.Application

Public Class frmBoardManager
    Private backupOutputs As Byte
    Private backupInputs As Byte
    ''' <summary>
    ''' Eight slots, indexes 0 to 7, one per pin D0..D7; the index is the digit written into the "D"
    ''' pin names on save and parsed back on load.
    ''' </summary>
    Private cmbDx(7) As MyControls.ReadOnlyComboBox
    Private NumberOfOutput As Byte
    Private NumberOfInput As Byte
    ''' <summary>
    ''' Entry 0 means no clock, and entries 1–3 are frequencies. cmbClk always begins with these
    ''' four fixed items while each cmbDx begins with only "-", which is why RefreshComboItems maps
    ''' cmbDx index idx to cmbClk index idx + 3.
    ''' </summary>
    Private ItemsOfcmbClk() As String = {"-", "10 MHz", "25 MHz", "50 MHz"}
    Private ItemsOfcmbRef() As String = {"No", "Yes"}
    ''' <summary>
    ''' Folder offered by the save dialog; set to the Board Defs folder on each Load, then updated
    ''' by every save and by the parent folder of every loaded file.
    ''' </summary>
    Private SelectedFolder As String = ""
    ''' <summary>
    ''' Stays Nothing unless the form was opened through the ShowDialog below with a
    ''' MatrixManagerPanel owner.
    ''' </summary>
    Private parentPanel As MatrixManagerPanel

    ''' <summary>
    ''' Shadows is not virtual, so the owner is captured only when this overload is called on a
    ''' frmBoardManager reference, not through a plain Form reference.
    ''' </summary>
    Public Shadows Function ShowDialog(owner As IWin32Window) As DialogResult
        If TypeOf owner Is MatrixManagerPanel Then parentPanel = DirectCast(owner, MatrixManagerPanel)
        Return MyBase.ShowDialog(owner)
    End Function

    Private Sub frmMakeBoardFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectedFolder = Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs"
        Me.Location = frmMain.Location + New Point(frmMain.Width / 2 - Me.Width / 2, frmMain.Height / 2 - Me.Height / 2)
        ' The form instance can be shown again, so rows left from an earlier showing are disposed
        ' before the new session.
        ClearPorts()
        Dim i As Byte
        ' The pin combos and the cmbRef items are created only on the first Load; later loads only
        ' reset them, which keeps AddRange from duplicating the Yes/No entries.
        If cmbDx(0) Is Nothing Then
            For i = 0 To cmbDx.Length - 1
                cmbDx(i) = New MyControls.ReadOnlyComboBox
                With cmbDx(i)
                    .ReadOnly = True
                    ' Each combo sits in cmbClk's column, 2 px above label lblHS0..lblHS7; those
                    ' labels must exist, because GetControlByName returns Nothing otherwise and
                    ' .Top would then fail.
                    .Location = New Point(cmbClk.Left, GetControlByName("lblHS" & CStr(i)).Top - 2)
                    .Size = cmbClk.Size
                    .Items.AddRange(ItemsOfcmbClk)
                    .SelectedIndex = 0
                    .Tag = i
                    pnlPins.Controls.Add(cmbDx(i))
                End With
            Next
            cmbRef.Items.AddRange(ItemsOfcmbRef)
        Else
            ClearCombo()
        End If
        cmbRef.SelectedIndex = 0
        ' Any duplicate clock entries this may leave are discarded when RefreshComboItems clears
        ' and rebuilds cmbClk a few lines below.
        cmbClk.Items.AddRange(ItemsOfcmbClk)
        cmbClk.SelectedIndex = 0
        txtName.Text = ""
        txtVersion.Text = ""
        txtFpgaVersion.Text = ""
        RefreshComboItems()
        DoEvents()
    End Sub

    ''' <summary>
    ''' Attached to every BMPort row created by btnAdd and btnLoadFile, so any row change rebuilds
    ''' all pin lists.
    ''' </summary>
    Private Sub BMPort_ParameterChanged()
        RefreshComboItems()
    End Sub

    Private Sub ClearPorts()
        ' Runs backwards because disposing a control removes it from its parent's collection,
        ' which would make a forward index skip the next row.
        For i As Integer = pnlPorts.Controls.Count - 1 To 0 Step -1
            Dim ctl As Control = pnlPorts.Controls(i)
            ' Detaches the handler first so the disposed row holds no reference back to this form.
            If TypeOf ctl Is BMPort Then RemoveHandler DirectCast(ctl, BMPort).ParameterChanged, AddressOf BMPort_ParameterChanged
            ctl.Dispose()
        Next
        pnlPorts.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Resets every pin combo to the single "-" entry, cmbClk to its fixed items and cmbRef to
    ''' "No", giving btnLoadFile an empty starting state.
    ''' </summary>
    Private Sub ClearCombo()
        Dim i As Byte
        For i = 0 To 7
            cmbDx(i).Items.Clear()
            cmbDx(i).Items.Add("-")
            cmbDx(i).SelectedIndex = 0
        Next
        cmbClk.Items.Clear()
        cmbClk.Items.AddRange(ItemsOfcmbClk)
        cmbClk.SelectedIndex = 0
        cmbRef.SelectedItem = "No"
    End Sub

    ''' <summary>
    ''' Every call discards the current pin selections and rebuilds all lists. A row with one data
    ''' pin (cmbData index 0) gives the label "Name", or "Name - Data" if it has a clock. Index n
    ''' gives "Name - Data0" to "Name - Datan", and the clock flag adds "Name - Clock". Example: row
    ''' "ADC" with cmbData index 1 and clock adds "ADC - Data0", "ADC - Data1" and "ADC - Clock" to
    ''' each of D0..D7. cmbClk gets these labels only once, on the k = 0 pass.
    ''' </summary>
    Private Sub RefreshComboItems()
        Dim i, k As Byte
        Dim j, idx As Integer
        Dim val, tval As String

        For i = 0 To 7
            cmbDx(i).Items.Clear()
            cmbDx(i).Items.Add("-")
            cmbDx(i).SelectedIndex = 0
        Next
        cmbClk.Items.Clear()
        cmbClk.Items.AddRange(ItemsOfcmbClk)
        cmbClk.SelectedIndex = 0

        ' The loop casts every control in pnlPorts to BMPort, so only BMPort rows may be added to
        ' that panel.
        For Each BMPp As BMPort In pnlPorts.Controls
            If BMPp.cmbType.SelectedIndex <> -1 Then
                ' Rows are handled in panel order. An Input row can mark an earlier Output row's
                ' identical label, but an Output row that comes after an Input row is never
                ' marked.
                If BMPp.cmbType.SelectedItem = "Output" Then
                    For k = 0 To 7
                        If BMPp.cmbData.SelectedIndex = 0 Then
                            val = BMPp.txtName.Text
                            If val.Length = 0 Then
                                ' A single-pin row with an empty name leaves the k loop, so it
                                ' contributes no label to any pin, not even its clock label.
                                Exit For
                            End If
                            If BMPp.chkClock.Checked Then val &= " - Data"
                            cmbDx(k).Items.Add(val)
                            If k = 0 Then cmbClk.Items.Add(val)
                        Else
                            For j = 0 To BMPp.cmbData.SelectedIndex
                                cmbDx(k).Items.Add(BMPp.txtName.Text & " - Data" & j)
                                If k = 0 Then cmbClk.Items.Add(BMPp.txtName.Text & " - Data" & j)
                            Next
                        End If
                        If BMPp.chkClock.Checked Then
                            cmbDx(k).Items.Add(BMPp.txtName.Text & " - Clock")
                            If k = 0 Then cmbClk.Items.Add(BMPp.txtName.Text & " - Clock")
                        End If
                    Next
                ElseIf BMPp.cmbType.SelectedItem = "Input" Then
                    For k = 0 To 7
                        If BMPp.cmbData.SelectedIndex = 0 Then
                            val = BMPp.txtName.Text
                            If val.Length = 0 Then
                                Exit For
                            End If
                            If BMPp.chkClock.Checked Then val &= " - Data"
                            ' A matching label from an earlier Output row is renamed with "
                            ' (Out)", and this row's copy gets " (In)". Example: Output "ADC" then
                            ' Input "ADC" leaves "ADC (Out)" and "ADC (In)" in each pin list.
                            idx = cmbDx(k).Items.IndexOf(val)
                            If idx <> -1 Then
                                cmbDx(k).Items(idx) &= " (Out)"
                                ' With the +3 offset, an output label at cmbDx index 2 is found at
                                ' cmbClk index 5. The EndsWith test stops the suffix from being
                                ' appended once for each of the eight passes over k.
                                If Not cmbClk.Items(idx + 3).ToString.EndsWith("(Out)") Then cmbClk.Items(idx + 3) &= " (Out)"
                                val &= " (In)"
                            End If
                            cmbDx(k).Items.Add(val)
                            If k = 0 Then cmbClk.Items.Add(val)
                        Else
                            For j = 0 To BMPp.cmbData.SelectedIndex
                                tval = BMPp.txtName.Text & " - Data" & j
                                idx = cmbDx(k).Items.IndexOf(tval)
                                If idx <> -1 Then
                                    cmbDx(k).Items(idx) &= " (Out)"
                                    If Not cmbClk.Items(idx + 3).ToString.EndsWith("(Out)") Then cmbClk.Items(idx + 3) &= " (Out)"
                                    tval &= " (In)"
                                End If
                                cmbDx(k).Items.Add(tval)
                                If k = 0 Then cmbClk.Items.Add(tval)
                            Next
                        End If
                        If BMPp.chkClock.Checked Then
                            val = BMPp.txtName.Text & " - Clock"
                            idx = cmbDx(k).Items.IndexOf(val)
                            If idx <> -1 Then
                                cmbDx(k).Items(idx) &= " (Out)"
                                If Not cmbClk.Items(idx + 3).ToString.EndsWith("(Out)") Then cmbClk.Items(idx + 3) &= " (Out)"
                                val &= " (In)"
                            End If
                            cmbDx(k).Items.Add(val)
                            If k = 0 Then cmbClk.Items.Add(val)
                        End If
                    Next
                Else
                    ' Rows of any other type add plain labels with no direction marking.
                    For k = 0 To 7
                        If BMPp.cmbData.SelectedIndex = 0 Then
                            val = BMPp.txtName.Text
                            If val.Length = 0 Then
                                Exit For
                            End If
                            If BMPp.chkClock.Checked Then val &= " - Data"
                            cmbDx(k).Items.Add(val)
                            If k = 0 Then cmbClk.Items.Add(val)
                        Else
                            For j = 0 To BMPp.cmbData.SelectedIndex
                                tval = BMPp.txtName.Text & " - Data" & j
                                cmbDx(k).Items.IndexOf(tval)
                                cmbDx(k).Items.Add(tval)
                                If k = 0 Then cmbClk.Items.Add(tval)
                            Next
                        End If
                        If BMPp.chkClock.Checked Then
                            tval = BMPp.txtName.Text & " - Clock"
                            cmbDx(k).Items.IndexOf(tval)
                            cmbDx(k).Items.Add(tval)
                            If k = 0 Then cmbClk.Items.Add(tval)
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    Private Sub btnMakeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeFile.Click
        ' The name needs at least three characters because btnLoadFile reads the first three
        ' characters of the name part back as the board name and the rest as the version.
        If txtName.Text.Length < 3 OrElse txtVersion.Text.Length = 0 Then
            MsgBox("Inserire il nome della scheda.", MsgBoxStyle.Exclamation)
            Return
        End If

        Dim text As String
        Dim lenght As Integer
        Dim k, i As Integer
        Dim FileName As String
        Dim FileStr As FileStream
        d.SelectedPath = SelectedFolder
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SelectedFolder = d.SelectedPath
            'creare file scheda
            'creiamo l'istanza della board
            Dim BoardDef As New BoardDef
            'passiamo le porte gestite dalla grafica corrente
            For Each BMP As BMPort In pnlPorts.Controls
                ' A single-data row claims the first D pin whose selected label, after removing "
                ' - Data" and then the direction suffix that matches the row type, equals the row
                ' name. Example: D3 showing "ADC - Data (Out)" is cut at " - Data" to "ADC", so an
                ' Output row "ADC" gets "D3".
                Dim PortDef As New Ports.PortDef
                PortDef.Name = BMP.txtName.Text
                'attenzione ai nomi dei pins per master
                'se è Data non va bene
                If BMP.cmbData.SelectedIndex = 0 Then
                    For k = 0 To 7
                        text = cmbDx(k).Text
                        lenght = cmbDx(k).Text.IndexOf(" - Data")
                        If lenght <> -1 Then text = text.Substring(0, lenght)
                        lenght = -1
                        If BMP.cmbType.SelectedItem = "Output" Then
                            ' An Input row compares against " (In)" only, so a label still ending
                            ' in " (Out)" does not equal its name and is not claimed by it.
                            lenght = text.IndexOf(" (Out)")
                        ElseIf BMP.cmbType.SelectedItem = "Input" Then
                            lenght = text.IndexOf(" (In)")
                        End If
                        If lenght <> -1 Then text = text.Substring(0, lenght)
                        If text = PortDef.Name Then
                            PortDef.DataPins.Add("D" & k)
                            Exit For
                        End If
                    Next
                    'lasciamo il CK senza indice
                    text = cmbClk.Text
                    lenght = cmbClk.Text.IndexOf(" - Data")
                    If lenght <> -1 Then text = text.Substring(0, lenght)
                    lenght = -1
                    If BMP.cmbType.SelectedItem = "Output" Then
                        lenght = text.IndexOf(" (Out)")
                    ElseIf BMP.cmbType.SelectedItem = "Input" Then
                        lenght = text.IndexOf(" (In)")
                    End If
                    If lenght <> -1 Then text = text.Substring(0, lenght)
                    If text = PortDef.Name Then
                        PortDef.DataPins.Add("CK")
                    End If
                Else
                    ' With several data pins, each index i records at most one D pin plus CK,
                    ' comparing the full label text exactly with no suffix removal.
                    For i = 0 To BMP.cmbData.SelectedIndex
                        For k = 0 To 7
                            If cmbDx(k).Text = PortDef.Name & " - Data" & i Then
                                PortDef.DataPins.Add("D" & k)
                                Exit For
                            End If
                        Next
                        If cmbClk.Text = PortDef.Name & " - Data" & i Then
                            PortDef.DataPins.Add("CK")
                        End If
                    Next
                End If
                ' The clock uses the same stripping as the data pins. If cmbClk also shows this
                ' clock, "CK" overwrites any D pin found in the loop.
                If BMP.chkClock.Checked Then
                    'dobbiamo aggiungere il clock
                    For k = 0 To 7
                        text = cmbDx(k).Text
                        lenght = cmbDx(k).Text.IndexOf(" - Clock")
                        If lenght <> -1 Then text = text.Substring(0, lenght)
                        lenght = -1
                        If BMP.cmbType.SelectedItem = "Output" Then
                            lenght = text.IndexOf(" (Out)")
                        ElseIf BMP.cmbType.SelectedItem = "Input" Then
                            lenght = text.IndexOf(" (In)")
                        End If
                        If lenght <> -1 Then text = text.Substring(0, lenght)
                        If text = PortDef.Name Then
                            PortDef.ClockPin = "D" & k
                            Exit For
                        End If
                    Next
                    'lasciamo il CK senza indice
                    text = cmbClk.Text
                    lenght = cmbClk.Text.IndexOf(" - Clock")
                    If lenght <> -1 Then text = text.Substring(0, lenght)
                    lenght = -1
                    If BMP.cmbType.SelectedItem = "Output" Then
                        lenght = text.IndexOf(" (Out)")
                    ElseIf BMP.cmbType.SelectedItem = "Input" Then
                        lenght = text.IndexOf(" (In)")
                    End If
                    If lenght <> -1 Then text = text.Substring(0, lenght)
                    If text = PortDef.Name Then
                        PortDef.ClockPin = "CK"
                    End If
                End If

                PortDef.ShowSpeed = True
                ' The combo index is stored as the type; the load code treats 0 as an output.
                PortDef.Type = BMP.cmbType.SelectedIndex
                BoardDef.Ports.Add(PortDef)
            Next
            BoardDef.Ref = cmbRef.SelectedItem
            ' Clk is assigned only when a frequency entry is selected; with "-" or a port label it
            ' keeps whatever BoardDef holds by default.
            If cmbClk.SelectedItem.ToString.Contains("MHz") Then BoardDef.Clk = cmbClk.SelectedItem
            ' Example: name "ABC", version "12", option "X" and FPGA version "3" give
            ' "EK-ABC12-Xver3.rdf", the pattern btnLoadFile splits apart again.
            FileName = "EK-" & txtName.Text & txtVersion.Text

            If txtOption.TextLength <> 0 Then FileName &= "-" & txtOption.Text
            FileName &= "ver" & txtFpgaVersion.Text & ".rdf"

            ' FileMode.Create overwrites an existing file of the same name.
            FileStr = New FileStream(SelectedFolder & "\" & FileName, FileMode.Create)
            Dim BinForm As New BinaryFormatter()
            'serializza scheda
            BinForm.Serialize(FileStr, BoardDef)
            FileStr.Close()

            ' Calls the owner panel's SetComboList only when the form was opened with a
            ' MatrixManagerPanel owner.
            If parentPanel IsNot Nothing Then parentPanel.SetComboList()
            MsgBox("File successfully created.")
        End If
    End Sub

    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "*.rdf|*.rdf"
        ofd.InitialDirectory = Application.StartupPath & "\MfrManager\Matrix Manager\Board Defs"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SelectedFolder = My.Computer.FileSystem.GetParentPath(ofd.FileName)
            ' Rows and selections are cleared before deserializing, so a file that fails to load
            ' leaves the form empty.
            ClearPorts()
            ClearCombo()
            Dim BoardDef As BoardDef
            Dim FileStr As New FileStream(ofd.FileName, FileMode.Open)
            Dim BinForm As New BinaryFormatter()
            BinForm.Binder = New MyClasses.OwnTypesBinder
            Try
                'deserializza scheda
                BoardDef = BinForm.Deserialize(FileStr)
            Catch ex As Exception
                MsgBox("The file is not a board definition: " & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            Finally
                FileStr.Close()
            End Try
            Dim finfo As New FileInfo(ofd.FileName)
            ' Example: "EK-ABC12-Xver3.rdf" loses its extension, and "ver" becomes "!", giving
            ' {"EK-ABC12-X", "3"}. Splitting the first part on "-" gives {"EK", "ABC12", "X"}:
            ' name "ABC", version "12", option "X", FPGA version "3". The file name must follow
            ' the pattern btnMakeFile writes.
            Dim vec() As String = finfo.Name.Substring(0, finfo.Name.Length - finfo.Extension.Length).Replace("ver", "!").Split("!"c)
            Dim boardVec() As String = vec(0).Split("-"c)
            txtName.Text = boardVec(1).Substring(0, 3)
            txtVersion.Text = boardVec(1).Substring(3)
            If boardVec.Length = 3 Then
                txtOption.Text = boardVec(2)
            Else
                txtOption.Clear()
            End If
            txtFpgaVersion.Text = vec(1)
            For Each Port As Ports.PortDef In BoardDef.Ports
                Dim BMP As New BMPort
                AddHandler BMP.ParameterChanged, AddressOf BMPort_ParameterChanged
                ' Rows are stacked 24 px apart starting at y = 3, using the current row count as
                ' the slot, the same as btnAdd.
                BMP.Location = New Point(0, 3 + (24 * pnlPorts.Controls.Count))
                ' The row is added and its handler attached before its fields are set, so any
                ' ParameterChanged raised while populating rebuilds the pin lists with this row
                ' included.
                pnlPorts.Controls.Add(BMP)
                'popola
                BMP.txtName.Text = Port.Name
                ' Reverses the save convention, where cmbData index n means n + 1 data pins.
                BMP.cmbData.SelectedIndex = Port.DataPins.Count - 1
                If Port.ClockPin Is Nothing Then
                    BMP.chkClock.Checked = False
                Else
                    BMP.chkClock.Checked = True
                End If
                BMP.chkShowSpeed.Checked = Port.ShowSpeed
                BMP.cmbType.SelectedIndex = Port.Type
            Next
            Dim val As String
            ' A second pass, run after all rows exist, so the pin lists already hold every port's
            ' labels. When the plain label is missing, the direction suffix added by
            ' RefreshComboItems is assumed: " (Out)" for type 0 and " (In)" for Input.
            For Each Port As Ports.PortDef In BoardDef.Ports
                If Port.ClockPin IsNot Nothing Then
                    If Port.ClockPin = "CK" Then
                        val = Port.Name & " - Clock"
                        If cmbClk.Items.IndexOf(val) = -1 Then
                            If Port.Type = 0 Then
                                val &= " (Out)"
                            ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                val &= " (In)"
                            End If
                        End If
                        cmbClk.SelectedItem = val
                    Else
                        Dim index As Integer
                        ' Example: "D5" drops its first character, and 5 selects cmbDx(5).
                        index = CInt(Port.ClockPin.Substring(1))
                        val = Port.Name & " - Clock"
                        If cmbDx(index).Items.IndexOf(val) = -1 Then
                            If Port.Type = 0 Then
                                val &= " (Out)"
                            ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                val &= " (In)"
                            End If
                        End If
                        cmbDx(index).SelectedItem = val
                    End If
                End If
                ' One data pin uses the label without an index, "Name" or "Name - Data", matching
                ' how RefreshComboItems builds single-pin labels.
                If Port.DataPins.Count = 1 Then
                    val = Port.Name
                    If Port.ClockPin IsNot Nothing Then val &= " - Data"
                    If Port.DataPins(0) = "CK" Then
                        If cmbClk.Items.IndexOf(val) = -1 Then
                            If Port.Type = 0 Then
                                val &= " (Out)"
                            ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                val &= " (In)"
                            End If
                        End If
                        cmbClk.SelectedItem = val
                    Else
                        Dim index As Integer
                        index = CInt(Port.DataPins(0).Substring(1))
                        If cmbDx(index).Items.IndexOf(val) = -1 Then
                            If Port.Type = 0 Then
                                val &= " (Out)"
                            ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                val &= " (In)"
                            End If
                        End If
                        cmbDx(index).SelectedItem = val
                    End If
                Else
                    ' Several data pins use indexed labels, with DataPins(i) giving the pin for
                    ' "Name - Datai".
                    For i As Integer = 0 To Port.DataPins.Count - 1
                        val = Port.Name & " - Data" & i
                        If Port.DataPins(i) = "CK" Then
                            If cmbClk.Items.IndexOf(val) = -1 Then
                                If Port.Type = 0 Then
                                    val &= " (Out)"
                                ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                    val &= " (In)"
                                End If
                            End If
                            cmbClk.SelectedItem = val
                        Else
                            Dim index As Integer
                            index = CInt(Port.DataPins(i).Substring(1))
                            If cmbDx(index).Items.IndexOf(val) = -1 Then
                                If Port.Type = 0 Then
                                    val &= " (Out)"
                                ElseIf Port.Type = Ports.PortDef.PortType.Input Then
                                    val &= " (In)"
                                End If
                            End If
                            cmbDx(index).SelectedItem = val
                        End If
                    Next
                End If
            Next
            ' Restores the Ref choice last, after ClearCombo reset it to "No".
            cmbRef.SelectedItem = BoardDef.Ref
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds an empty row in the next 24 px slot and wires it to the refresh handler, like the rows
    ''' created by btnLoadFile.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim BMP As New BMPort
        Dim i As Integer = pnlPorts.Controls.Count
        BMP.Location = New Point(0, 3 + (24 * i))
        AddHandler BMP.ParameterChanged, AddressOf BMPort_ParameterChanged
        pnlPorts.Controls.Add(BMP)
    End Sub

    ''' <summary>
    ''' Finds an instance field named "_" followed by the given name, ignoring case and visibility,
    ''' and returns its value as a Control, or Nothing when no such field exists.
    ''' </summary>
    Private Function GetControlByName(ByVal [Name] As String) As Control
        Dim fld As FieldInfo = Me.GetType().GetField("_" & [Name], BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        'VERIFIES THAT A CONTROL WITH THE SPECIFED NAME EXISTS.
        If fld Is Nothing Then Return Nothing
        'RETURNS THE CONTROL AS A FUNCTION RETURN VALUE.
        Return DirectCast(fld.GetValue(Me), Control)
    End Function
End Class
