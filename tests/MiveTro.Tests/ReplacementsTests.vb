Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports EGIS.ShapeFileLib
Imports MiveTro

Public Class ReplacementsTests

    ''' <summary>Writes a one-record polygon shapefile (a lon/lat square) with a NAME attribute.</summary>
    Private Shared Function WriteSquareShapefile(ByVal left As Double, ByVal bottom As Double, ByVal size As Double) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gis" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim pts() As Double = {left, bottom, left, bottom + size, left + size, bottom + size, left + size, bottom, left, bottom}
        Dim box() As Double = {left, bottom, left + size, bottom + size}
        Dim bigEndian = Function(v As Integer) BitConverter.GetBytes(IPAddress.HostToNetworkOrder(v))
        Using w As New BinaryWriter(File.Create(Path.Combine(folder, "land.shp")))
            w.Write(bigEndian(9994)) : w.Write(New Byte(19) {}) : w.Write(bigEndian(118))
            w.Write(1000) : w.Write(5)
            For Each d In box : w.Write(d) : Next
            w.Write(New Byte(31) {})
            w.Write(bigEndian(1)) : w.Write(bigEndian(64))
            w.Write(5)
            For Each d In box : w.Write(d) : Next
            w.Write(1) : w.Write(5) : w.Write(0)
            For Each d In pts : w.Write(d) : Next
        End Using
        Using w As New BinaryWriter(File.Create(Path.Combine(folder, "land.dbf")))
            w.Write(CByte(3)) : w.Write(New Byte() {126, 1, 1}) : w.Write(1) : w.Write(CShort(65)) : w.Write(CShort(21))
            w.Write(New Byte(19) {})
            w.Write(System.Text.Encoding.ASCII.GetBytes("NAME".PadRight(11, ChrW(0)))) : w.Write(AscW("C"c)) : w.Write(New Byte(3) {})
            w.Write(CByte(20)) : w.Write(New Byte(14) {})
            w.Write(CByte(&HD)) : w.Write(System.Text.Encoding.ASCII.GetBytes(" " & "Square".PadRight(20))) : w.Write(CByte(&H1A))
        End Using
        Return Path.Combine(folder, "land.shp")
    End Function

    <Fact>
    Public Sub MapDrawsTheShapefileItLoaded()
        Using map As New GisControl With {.Size = New Size(200, 200), .MapBackColor = Color.Blue}
            Dim shp As ShapeFile = map.OpenShapeFile(WriteSquareShapefile(10, 45, 1), "land", "NAME")
            Assert.Contains("NAME", shp.RenderSettings.DbfReader.GetFieldNames())
            shp.RenderSettings.FillColor = Color.Red
            map.AddShapeFile(shp)
            map.ZoomLevel = 50
            map.CentrePoint2D = New PointD(10.5, 45.5)
            Assert.Equal(0, map.IndexOfShapeFileByPath(shp.FilePath & ".shp"))
            Assert.False(RectangleF.Intersect(shp.GetActualExtent(), map.VisibleExtent).IsEmpty)

            Using bmp As New Bitmap(200, 200)
                map.DrawToBitmap(bmp, New Rectangle(0, 0, 200, 200))
                ' The square spans 50 px around the centre; the corner is sea.
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(100, 100).ToArgb())
                Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(5, 5).ToArgb())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AutoPanAndZoomBringsBothUnitsIntoView()
        Using map As New GisControl With {.Size = New Size(300, 200), .UseMercatorProjection = True}
            Dim icon As New HctPointImage(New Bitmap(8, 8), True)
            map.LocPoint = New WayPoint(icon)
            map.RemPoint = New WayPoint(icon)
            map.LocPoint.SetLatLon(45.2, 7.6)
            map.RemPoint.SetLatLon(45.9, 9.1)
            map.PerformAutoPanAndZoom()
            Assert.True(map.ClientRectangle.Contains(map.GisPointToPixelCoord(7.6, 45.2)))
            Assert.True(map.ClientRectangle.Contains(map.GisPointToPixelCoord(9.1, 45.9)))
            ' the local unit stays at the centre
            Dim centre As PointD = map.PixelCoordToGisPoint(150, 100)
            Assert.Equal(7.6, centre.X, 2)
            Assert.Equal(45.2, centre.Y, 1)
        End Using
    End Sub

    <Fact>
    Public Sub HctPanelDesignerReadsTheMapCentreResource()
        Dim rm As New Resources.ResourceManager("MiveTro.HCT4Panel", GetType(GisControl).Assembly)
        Dim centre As PointD = CType(rm.GetObject("GisControl.CentrePoint2D"), PointD)
        Assert.Equal(0.0, centre.X)
        Assert.Equal(0.0, centre.Y)
    End Sub

    <Fact>
    Public Sub NewServiceBoxesRefuseLettersAndOutOfRangeValues()
        Using dlg As New dlgNewEmptyPMT
            dlg.ntbServiceId.Text = "12"
            dlg.ntbServiceId.Text = "12a"
            Assert.Equal("12", dlg.ntbServiceId.Text)
            Assert.True(dlg.ntbServiceId.IsTextValid)
            ' PMT PIDs run from 32 to 8190
            dlg.ntbPmtPid.Text = "20"
            Assert.False(dlg.ntbPmtPid.IsTextValid)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalAnswersTheLoginWithTheGivenCredentials()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Using term As New WalburySoftware.TerminalControl
                term.Host = "127.0.0.1"
                term.Port = CUShort(CType(listener.LocalEndpoint, IPEndPoint).Port)
                term.UserName = "operator"
                term.Password = "secret"
                term.Connect()
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim s As NetworkStream = client.GetStream()
                    s.ReadTimeout = 5000
                    Dim r As New StreamReader(s)
                    Dim send = Sub(b() As Byte) s.Write(b, 0, b.Length)
                    ' a Telnet option request is refused before the prompt
                    send(New Byte() {255, 253, 24}.Concat(System.Text.Encoding.ASCII.GetBytes("login: ")).ToArray())
                    Dim refusal(2) As Byte
                    s.Read(refusal, 0, 3)
                    Assert.Equal(New Byte() {255, 252, 24}, refusal)
                    Assert.Equal("operator", r.ReadLine())
                    send(System.Text.Encoding.ASCII.GetBytes("Password: "))
                    Assert.Equal("secret", r.ReadLine())
                End Using
            End Using
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AlarmLogGroupsEventsByLocationAndVariableAndSurvivesSaving()
        ' read_log lines; the frame's controller logs under "Slot 6" here, and dates may lack the year
        Dim lines() As String = {"[3]" & vbTab & "2026/12/01 08:00:00" & vbTab & "Slot 6" & vbTab & "System boot",
                                 "[2]" & vbTab & "12/31 23:50:00" & vbTab & "Slot 4" & vbTab & "Alarm Status" & vbTab & "Actual",
                                 "[1]" & vbTab & "2026/12/02 09:00:00" & vbTab & "Slot 4" & vbTab & "Alarm Status" & vbTab & "None"}
        Using viewer As New LogViewer.LogViewer
            Dim done As Boolean
            AddHandler viewer.AddComplete, Sub() done = True
            viewer.AddLogAsync(lines, New Date(2026, 12, 14), "Site - Frame (127.0.0.1)", False, "Slot 6")
            Dim until As Date = Date.Now.AddSeconds(10)
            Do While Not done AndAlso Date.Now < until
                Application.DoEvents()
            Loop
            Dim log As LogViewer.StructuredLog = viewer.Logs.Single()
            Assert.Equal(3, log.TotalEvents)
            Dim alarm = log.Items.Single(Function(i) i.Slot = "Slot 4")
            ' a date without a year that would lie after today belongs to the year before
            Assert.Equal(New Date(2025, 12, 31, 23, 50, 0), alarm.Events(0).Date)
            Assert.Equal({"Actual", "None"}, alarm.Events.Select(Function(ev) ev.Value).ToArray())
            Assert.Equal("Main", log.Items.Single(Function(i) i.Variable = "System boot").Slot)

            Dim file As String = Path.GetTempFileName()
            log.Save(file)
            Using fs As FileStream = IO.File.OpenRead(file)
                Dim loaded As LogViewer.StructuredLog = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs)
                Assert.Equal(log.Name, loaded.Name)
                Assert.Equal(2, loaded.Items.Single(Function(i) i.Slot = "Slot 4").Events.Count)
            End Using
        End Using
    End Sub

End Class
