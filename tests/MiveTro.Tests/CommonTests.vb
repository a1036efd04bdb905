' Tests for the shared helpers in Common, MyMath and MyClasses: firmware revision ordering, IPv4
' address arithmetic, BinaryFormatter round trips, crypt-style password hashes, ZIP archiving,
' user access types, device credentials, the scheduler's choice of next event and byte-order
' helpers. Each test builds its own inputs, except the settings and scheduler tests, which touch
' Common's shared state. The settings test only reads that state. The scheduler test swaps
' Common.Scheduler for its own and puts the old one back in a Finally block.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports MiveTro
Imports MyClasses
Imports MyClasses.EKSecurity

Public Class CommonTests

    <Fact>
    Public Sub RevisionsComparePartByPartAsNumbers()
        ' Parts are compared as integers, not as text: as strings "1.138" sorts before "1.99", but
        ' part by part 138 > 99, so the revision counts as newer.
        Dim rev As New FirmwareRevision("1.138")
        Assert.True(rev.IsGreaterOrEqualsTo("1.99"))
        Assert.True(rev.IsGreaterThen(New FirmwareRevision("1.99")))
        Assert.False(rev.IsLowerThen("1.99"))
        ' The same rule puts "10.2" below "10.16", because 2 < 16.
        Assert.True(New FirmwareRevision("10.2").IsLowerThen("10.16"))
        ' A missing trailing part is expected to compare like 0: "1.5" and "1.5.0" are equal, so
        ' greater-or-equal holds and strictly greater does not.
        Assert.True(New FirmwareRevision("1.5").IsGreaterOrEqualsTo("1.5.0"))
        Assert.False(New FirmwareRevision("1.5").IsGreaterThen("1.5.0"))
        Assert.True(FirmwareRevision.Empty().IsEmpty)
    End Sub

    <Fact>
    Public Sub SubnetAndNextAddressFollowTheMask()
        Dim addr As New NetAddress("10.1.2.200")
        ' The subnet is the address ANDed with the mask: 200 is 11001000 and .192 is 11000000, so
        ' the last octet becomes 192 and the first three pass through unchanged.
        Assert.Equal("10.1.2.192", addr.GetSubnet(New NetAddress("255.255.255.192")).ToString)
        ' Index 3 is the last octet, in the order the address is written.
        Assert.Equal(200, addr.GetAddressBytes(3))
        Assert.Equal("10.1.3.0", New NetAddress("10.1.2.255").NextAddress.ToString)
        Assert.Equal(8, Common.GetM())
        ' NetAddress converts to and from System.Net.IPAddress implicitly, and the round trip must
        ' give back the same text.
        Dim ip As Net.IPAddress = addr
        Dim back As NetAddress = ip
        Assert.Equal(addr.ToString, back.ToString)
    End Sub

    <Fact>
    Public Sub NetAddressSurvivesTheProjectFormat()
        Dim bf As New BinaryFormatter
        Using ms As New MemoryStream
            bf.Serialize(ms, New NetAddress("172.16.0.9"))
            ms.Position = 0
            Assert.Equal("172.16.0.9", bf.Deserialize(ms).ToString)
        End Using
    End Sub

    <Fact>
    Public Sub UnixCryptMatchesCrypt3()
        ' Values from crypt(3) (glibc's libcrypt through Python's crypt module).
        Assert.Equal("ab6TRGT20sY26", UnixCrypt.Crypt("root", "ab"))
        Assert.Equal("xyFKMr.0FhQOg", UnixCrypt.Crypt("operator", "xy"))
        Assert.Equal("./xZjzHv5vzVE", UnixCrypt.Crypt("password123", "./"))
        ' Without a salt argument Crypt picks one itself. The result is 13 characters and its
        ' first two are the salt, so hashing the same password again with them reproduces the
        ' whole string.
        Dim random As String = UnixCrypt.Crypt("root")
        Assert.Equal(13, random.Length)
        Assert.Equal(random, UnixCrypt.Crypt("root", random.Substring(0, 2)))
    End Sub

    <Fact>
    Public Sub ZipRoundTripKeepsFoldersAndFiles()
        ' A unique folder under the temp path keeps repeated or parallel runs apart, and the
        ' Finally block removes it with everything below it.
        Dim root As String = Path.Combine(Path.GetTempPath(), "ziptest_" & Guid.NewGuid.ToString("N"))
        Dim src As String = Path.Combine(root, "src")
        Directory.CreateDirectory(Path.Combine(src, "etc", "init.d"))
        File.WriteAllText(Path.Combine(src, "etc", "passwd"), "root:x:0:0::/root:/bin/sh" & vbLf)
        ' 5000 bytes cycling 0..6 (i Mod 7) give a file big and repetitive enough to go through
        ' Deflate, and the byte-exact comparison below catches any change.
        File.WriteAllBytes(Path.Combine(src, "etc", "init.d", "rcS"), Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 7)).ToArray)
        File.WriteAllText(Path.Combine(src, "Permissions.txt"), "-rw-r--r-- passwd")
        Dim zipPath As String = Path.Combine(root, "backup.zip")
        Try
            Dim zip As ZIP40 = ZIP40.Create(zipPath)
            ' AddFolder keeps the folder's own name in the archive, so extraction is expected to
            ' recreate dest\etc\passwd and dest\etc\init.d\rcS. AddFile places Permissions.txt at
            ' the archive root.
            zip.AddFolder(Path.Combine(src, "etc"), ZIP40.Compression.Deflate)
            zip.AddFile(Path.Combine(src, "Permissions.txt"))
            zip.Close()

            Dim dest As String = Path.Combine(root, "dest")
            ' The archive is closed before the same path is opened again for reading through a new
            ' ZIP40 object.
            zip = ZIP40.Open(zipPath, FileAccess.Read)
            zip.Extract(dest)
            zip.Close()
            Assert.Equal(File.ReadAllText(Path.Combine(src, "etc", "passwd")), File.ReadAllText(Path.Combine(dest, "etc", "passwd")))
            Assert.Equal(File.ReadAllBytes(Path.Combine(src, "etc", "init.d", "rcS")), File.ReadAllBytes(Path.Combine(dest, "etc", "init.d", "rcS")))
            Assert.True(File.Exists(Path.Combine(dest, "Permissions.txt")))
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub BothSpellingsOfUserTypesAreOneValue()
        Dim users As New UserCollection
        ' Full and Read are the names written here. After the BinaryFormatter round trip the test
        ' expects them to equal Admin and Operator, which makes each pair one enum value under two
        ' names.
        users.Add(New User With {.Username = "alice", .Password = "a", .AccessType = User.UserType.Full})
        users.Add(New User With {.Username = "bob", .Password = "b", .AccessType = User.UserType.Read})
        Dim bf As New BinaryFormatter
        Using ms As New MemoryStream
            bf.Serialize(ms, users)
            ms.Position = 0
            users = CType(bf.Deserialize(ms), UserCollection)
        End Using
        Assert.Equal(User.UserType.Admin, users.User("alice").AccessType)
        Assert.Equal(User.UserType.Operator, users.User("bob").AccessType)
        ' Looking up a name that is not in the collection returns Nothing rather than throwing.
        Assert.Null(users.User("carol"))
        ' The security dialog shows AccessType.ToString and reads "Full" back.
        Assert.Equal("Full", users.User("alice").AccessType.ToString)
    End Sub

    <Fact>
    Public Sub DeviceCredentialsComeFromTheSettings()
        ' Read only: other tests log in to frames with these settings at the same time.
        Dim settings = MiveTro.My.MySettings.Default
        Assert.Equal(settings.DeviceUsername, Common.SyremexUsername)
        Assert.Equal(settings.DevicePassword, Common.SyremexPassword)
        ' Both password properties are expected to read the same DevicePassword setting.
        Assert.Equal(settings.DevicePassword, Common.Mfr2SyremexPassword)
    End Sub

    <Fact>
    Public Sub SchedulerPicksTheEarliestEnabledEvents()
        ' The target time is 90 minutes ahead with the seconds cut off, because events carry only
        ' an hour and a minute. For example, at 10:47:33 t becomes 12:17:00.
        Dim t As Date = Date.Now.AddMinutes(90)
        t = New Date(t.Year, t.Month, t.Day, t.Hour, t.Minute, 0)
        ' DayOfWeek gives Sunday as 0, and the test writes it as 7 before storing it in Days.
        ' Event 2 is limited to the weekday two days after t, so it cannot fire at t.
        Dim later As Integer = CInt(t.Date.AddDays(2).DayOfWeek)
        If later = 0 Then later = 7
        Dim s As New SchedulerCls
        s.Events(0) = New SchedulerEventCollection.SchedulerEvent With {.Enabled = True, .TimeHour = t.Hour, .TimeMinute = t.Minute}
        ' Event 1 is earlier, 30 minutes ahead, but disabled, so it must be skipped.
        s.Events(1) = New SchedulerEventCollection.SchedulerEvent With {.Enabled = False, .TimeHour = Date.Now.AddMinutes(30).Hour, .TimeMinute = Date.Now.AddMinutes(30).Minute}
        s.Events(2) = New SchedulerEventCollection.SchedulerEvent With {.Enabled = True, .Days = later, .TimeHour = t.Hour, .TimeMinute = t.Minute}
        s.Events(3) = New SchedulerEventCollection.SchedulerEvent With {.Enabled = True, .TimeHour = t.Hour, .TimeMinute = t.Minute}
        ' Common.Scheduler is shared by the whole process, so the original is restored in Finally
        ' and other tests see it unchanged.
        Dim saved As SchedulerCls = Common.Scheduler
        Try
            Common.Scheduler = s
            Common.CalculateNextEvent()
            Assert.Equal(t, Common.NextEventTime)
            ' Events 0 and 3 tie for the earliest time, and both are expected in NextEventIndices
            ' in index order.
            Assert.Equal(New Integer() {0, 3}, Common.NextEventIndices.ToArray)
        Finally
            Common.Scheduler = saved
        End Try
    End Sub

    <Fact>
    Public Sub FrameFilesStoreTheLowByteFirst()
        ' Index 0 selects the lowest byte: for &H82000000, byte 0 is &H00 and byte 3 is &H82. The
        ' next line calls the same method as an extension.
        Assert.Equal(&H0, MyMath.GetBytesFromUInt32(&H82000000UI, 0))
        Assert.Equal(&H82, &H82000000UI.GetBytesFromUInt32(3))
        ' With True, GetBytesFromUInt16 is expected to return the high byte (&H12 of &H1234), and
        ' FormatUInt16 takes the high byte first.
        Assert.Equal(&H12, MyMath.GetBytesFromUInt16(&H1234US, True))
        Assert.Equal(&H1234US, MyMath.FormatUInt16(&H12, &H34))
        ' Decimal 35 packed as two BCD digits is one byte, &H35, with one nibble per digit.
        Assert.Equal(New Byte() {&H35}, MyMath.ToBCDbytes(35, 2))
    End Sub

End Class
