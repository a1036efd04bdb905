' Unpacks an update package archive into a destination folder and builds an UpdatePackage from the
' "instr" index file inside it, while a progress dialog is shown. The folder is created if needed
' and its top-level files are deleted before extraction. The index is then read as random-access
' records, one value per record, with rec advanced after each read. The first record holds a
' version that must equal 3.6. After it, each key selects a File entry, a Slot block with its
' images, or an EK-MFR/2 block. On each failure path the dialog is closed and this form
' reactivated before the exception propagates.
Imports MyClasses

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function ExtractUpdatePackage(ByVal UpdatePackageFile As String, ByVal DestinationFolder As String) As UpdatePackage
        Dim dlg As New dlgUpdate()
        dlg.Text = "Updating " & Me.Text
        ' The dialog is centred over this form; with Left 100, Width 800 and a dialog width of
        ' 400, Left becomes 100 + 200 = 300.
        dlg.Left = CInt(Me.Left + (Me.Width - dlg.Width) / 2)
        dlg.Top = CInt(Me.Top + (Me.Height - dlg.Height) / 2)
        dlg.lbl1.Text = "Collecting data ..."
        dlg.lbl2.Text = ""
        dlg.pct.Image = My.Resources.wait
        dlg.pct.Visible = True
        dlg.pBar.Visible = True
        dlg.pBar.Style = ProgressBarStyle.Marquee
        ShowUpdateDialog(dlg)
        ' Lets the dialog paint before the blocking file work starts.
        Application.DoEvents()

        ' All trailing backslashes are removed so the later joins with "\instr" and "\slot" give a
        ' single separator.
        If DestinationFolder.EndsWith("\") Then
            DestinationFolder = DestinationFolder.TrimEnd("\"c)
        End If
        Try
            If Not Directory.Exists(DestinationFolder) Then
                Directory.CreateDirectory(DestinationFolder)
            End If
        Catch ex As Exception
            CloseForm(dlg)
            ActivateForm(Me)
            Throw
        End Try

        Dim package As UpdatePackage
        Dim updateFolder As New DirectoryInfo(DestinationFolder)
        Dim fileNum As Integer

        ' Only files directly in the folder are deleted, not subfolders; the first deletion
        ' failure silently ends the clean-up and extraction still goes ahead.
        Try
            For Each existingFile As FileInfo In updateFolder.GetFiles()
                File.Delete(existingFile.FullName)
            Next
        Catch ex As Exception
        End Try

        Dim zip As ZIP40 = Nothing
        Try
            zip = ZIP40.Open(UpdatePackageFile, FileAccess.Read)
            zip.Extract(DestinationFolder)
        Catch ex As Exception
            CloseForm(dlg)
            ActivateForm(Me)
            ' Only the inner message is kept, prefixed with the package file name.
            Throw New Exception("Error extracting data from " & My.Computer.FileSystem.GetName(UpdatePackageFile) & ": " & ex.Message)
        Finally
            ' The archive is closed on both the success and the failure path.
            If zip IsNot Nothing Then zip.Close()
        End Try

        fileNum = FreeFile()
        Dim rec As Integer
        Dim key As String
        Dim versionText As String = Nothing
        Dim packageVersion As Double
        Dim fileName As String
        Dim fileValue As String
        Dim slot As Byte
        Dim boardName As String
        Dim boardVersion As String
        Dim boardRevision As String
        Dim swOption As String
        Dim imageName As String
        Dim imageFile As String
        Dim imageInfo As String
        Dim imageNumber As Integer
        Dim imageFlag As Boolean
        Dim dspNumber As Integer
        Dim dspFlag As Boolean
        Dim mfrValue As Integer

        Try
            FileOpen(fileNum, DestinationFolder & "\instr", OpenMode.Random, OpenAccess.Read, OpenShare.Default, -1)
            rec = 1
            key = ""
            FileGetObject(fileNum, versionText, rec)
            rec += 1
            ' Parsed with the en-US culture so a dot decimal separator is read whatever the system
            ' locale; a failed parse leaves 0, which fails the version check.
            Double.TryParse(versionText, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), packageVersion)
            If packageVersion <> 3.6 Then
                FileClose(fileNum)
                CloseForm(dlg)
                ActivateForm(Me)
                Throw New Exception("Version " & packageVersion & " of update package is not compatible with this version of eNMS.")
            End If

            ' The slot list is sized from the frame being updated, so slot numbers in the index
            ' are used directly as positions in it.
            package = New UpdatePackage(UpdatingFrame.AssociatedFrame.Slots.Count)
            package.Name = My.Computer.FileSystem.GetName(UpdatePackageFile)

            ' Each pass reads one key record; an unknown key consumes only that record.
            Do While Not EOF(fileNum)
                key = Nothing
                FileGetObject(fileNum, key, rec)
                rec += 1
                If key = "File" Then
                    fileName = Nothing
                    FileGetObject(fileNum, fileName, rec)
                    rec += 1
                    fileValue = Nothing
                    FileGetObject(fileNum, fileValue, rec)
                    rec += 1
                    package.Files.Add(New UpdatePackage.File(fileName, DestinationFolder, fileValue))
                ElseIf key.Contains("Slot") Then
                    ' The slot number is the text after "Slot", so "Slot3" gives 3.
                    slot = CByte(key.Substring(4))
                    FileGetObject(fileNum, boardName, rec)
                    rec += 1
                    package.Slots(slot).BoardName = boardName
                    FileGetObject(fileNum, boardVersion, rec)
                    rec += 1
                    package.Slots(slot).Version = boardVersion
                    FileGetObject(fileNum, boardRevision, rec)
                    rec += 1
                    package.Slots(slot).Revision = boardRevision
                    FileGetObject(fileNum, swOption, rec)
                    rec += 1
                    package.Slots(slot).SwOption = swOption
                    ' Image entries are read until a record starting with "Slot" or "EK-" appears.
                    ' Decrementing rec un-reads that record so the outer loop takes it as the next
                    ' key. An image takes five records, or seven when its name contains "DSP".
                    Do While Not EOF(fileNum)
                        FileGetObject(fileNum, imageName, rec)
                        rec += 1
                        If imageName.StartsWith("Slot") OrElse imageName.StartsWith("EK-") Then
                            rec -= 1
                            Exit Do
                        End If
                        FileGetObject(fileNum, imageFile, rec)
                        rec += 1
                        FileGetObject(fileNum, imageInfo, rec)
                        rec += 1
                        FileGetObject(fileNum, imageNumber, rec)
                        rec += 1
                        FileGetObject(fileNum, imageFlag, rec)
                        rec += 1
                        If imageName.Contains("DSP") Then
                            FileGetObject(fileNum, dspNumber, rec)
                            rec += 1
                            FileGetObject(fileNum, dspFlag, rec)
                            rec += 1
                        End If
                        ' RAMDISK is tested first, so a name containing both RAMDISK and DSP
                        ' becomes a Ramdisk; any other name is an FPGA image.
                        If imageName.Contains("RAMDISK") Then
                            package.Slots(slot).Ramdisk.Add(New UpdatePackage.Ramdisk(imageName, imageFile, DestinationFolder & "\slot" & slot, imageNumber, imageFlag))
                        ElseIf imageName.Contains("DSP") Then
                            package.Slots(slot).Dsp.Add(New UpdatePackage.DSP(imageName, imageFile, DestinationFolder & "\slot" & slot, imageNumber, imageFlag, dspNumber, dspFlag))
                        Else
                            package.Slots(slot).Fpga.Add(New UpdatePackage.FPGA(imageName, imageFile, DestinationFolder & "\slot" & slot, imageNumber, imageFlag))
                        End If
                    Loop
                ElseIf key = "EK-MFR/2" Then
                    ' This block is five records; the second and fourth are read into mfrEntry and
                    ' discarded. An empty file name leaves the matching Mfr2 property unchanged.
                    FileGetObject(fileNum, mfrValue, rec)
                    rec += 1
                    Dim mfrEntry As String = Nothing
                    FileGetObject(fileNum, mfrEntry, rec)
                    rec += 1
                    Dim fileSystemFile As String = Nothing
                    FileGetObject(fileNum, fileSystemFile, rec)
                    rec += 1
                    mfrEntry = Nothing
                    FileGetObject(fileNum, mfrEntry, rec)
                    rec += 1
                    Dim kernelFile As String = Nothing
                    FileGetObject(fileNum, kernelFile, rec)
                    rec += 1
                    package.Mfr2.ContainerFolder = DestinationFolder
                    If Not String.IsNullOrEmpty(fileSystemFile) Then
                        package.Mfr2.FileSystemFile = fileSystemFile
                    End If
                    If Not String.IsNullOrEmpty(kernelFile) Then
                        package.Mfr2.KernelFile = kernelFile
                    End If
                End If
            Loop
        Catch ex As Exception
            FileClose(fileNum)
            CloseForm(dlg)
            ActivateForm(Me)
            Throw
        End Try

        FileClose(fileNum)
        CloseForm(dlg)
        ActivateForm(Me)
        mdlWait.Wait(500)
        Return package
    End Function

End Class
