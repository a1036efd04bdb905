''' <summary>
''' Holds the contents of an update package: a name, loose files, a fixed number of slot entries and
''' an EKMFR2 set of file names. Each slot entry lists its FPGA, ramdisk and DSP images. The
''' constructor sizes Slots from the slot count and fills every entry with an empty Slot, so callers
''' can index any slot directly and add devices to its lists. Each folder path kept in File, Device
''' and EKMFR2 is made to end in a backslash, so a full path is formed by appending a file name.
''' </summary>
Public Class UpdatePackage
    Public Name As String
    Public Files As List(Of File)
    ''' <summary>
    ''' Starts as an empty array and is sized by the constructor.
    ''' </summary>
    Public Slots(-1) As Slot
    Public Mfr2 As New EKMFR2

    Public Sub New(ByVal SlotCount As Integer)
        Files = New List(Of File)
        ' SlotCount 6 gives indices 0 to 5. SlotCount 0 leaves the array empty.
        ReDim Preserve Slots(SlotCount - 1)
        For i As Integer = 0 To SlotCount - 1
            Slots(i) = New Slot
        Next
    End Sub

    ''' <summary>
    ''' Being a Structure, a File read out of Files is a copy, so changing its fields does not
    ''' change the entry in the list.
    ''' </summary>
    Public Structure File
        Public Name As String
        Public ContainerFolder As String
        Public DestinationPath As String
        Public Sub New(ByVal name As String, ByVal containerFolder As String, ByVal destinationPath As String)
            Me.Name = name
            Me.ContainerFolder = containerFolder
            ' containerFolder must not be Nothing; "C:\pkg" is stored as "C:\pkg\".
            If Not Me.ContainerFolder.EndsWith("\") Then Me.ContainerFolder &= "\"
            Me.DestinationPath = destinationPath
        End Sub
    End Structure

    Public Class Slot
        Public BoardName As String
        Public Version As String
        Public Revision As String
        Public SwOption As String
        Public Fpga As List(Of FPGA)
        Public Ramdisk As List(Of Ramdisk)
        Public Dsp As List(Of DSP)
        Public Sub New()
            Fpga = New List(Of FPGA)
            Ramdisk = New List(Of Ramdisk)
            Dsp = New List(Of DSP)
        End Sub
    End Class

    ''' <summary>
    ''' Shared fields for the device images listed under a Slot. Flash and Invert are stored exactly
    ''' as given.
    ''' </summary>
    Public Class Device
        Public DeviceName As String
        Public FileName As String
        Public ContainerFolder As String
        Public Flash As Integer
        Public Invert As Boolean
        Public Sub New(ByVal deviceName As String, ByVal fileName As String, ByVal containerFolder As String, ByVal flash As Integer, ByVal invert As Boolean)
            Me.DeviceName = deviceName
            Me.FileName = fileName
            Me.ContainerFolder = containerFolder
            If Not Me.ContainerFolder.EndsWith("\") Then Me.ContainerFolder &= "\"
            Me.Flash = flash
            Me.Invert = invert
        End Sub
    End Class

    Public Class FPGA
        Inherits Device
        Public Sub New(ByVal deviceName As String, ByVal fileName As String, ByVal containerFolder As String, ByVal flash As Integer, ByVal invert As Boolean)
            MyBase.New(deviceName, fileName, containerFolder, flash, invert)
        End Sub
    End Class

    Public Class Ramdisk
        Inherits Device
        Public Sub New(ByVal deviceName As String, ByVal fileName As String, ByVal containerFolder As String, ByVal flash As Integer, ByVal invert As Boolean)
            MyBase.New(deviceName, fileName, containerFolder, flash, invert)
        End Sub
    End Class

    ''' <summary>
    ''' Adds Offset and LUT to the common device fields.
    ''' </summary>
    Public Class DSP
        Inherits Device
        Public Offset As Integer
        Public LUT As Boolean
        Public Sub New(ByVal deviceName As String, ByVal fileName As String, ByVal containerFolder As String, ByVal flash As Integer, ByVal invert As Boolean, ByVal offset As Integer, ByVal LUT As Boolean)
            MyBase.New(deviceName, fileName, containerFolder, flash, invert)
            Me.Offset = offset
            Me.LUT = LUT
        End Sub
    End Class

    ''' <summary>
    ''' Only ContainerFolder is normalized; the three file names are stored unchanged.
    ''' </summary>
    Public Class EKMFR2
        Private _KernelFile As String
        Private _FileSystemFile As String
        Private _MatrixFile As String
        Private _ContainerFolder As String

        Public Property KernelFile As String
            Get
                Return _KernelFile
            End Get
            Set(ByVal value As String)
                _KernelFile = value
            End Set
        End Property

        Public Property FileSystemFile As String
            Get
                Return _FileSystemFile
            End Get
            Set(ByVal value As String)
                _FileSystemFile = value
            End Set
        End Property

        Public Property MatrixFile As String
            Get
                Return _MatrixFile
            End Get
            Set(ByVal value As String)
                _MatrixFile = value
            End Set
        End Property

        Public Property ContainerFolder As String
            Get
                Return _ContainerFolder
            End Get
            Set(ByVal value As String)
                _ContainerFolder = value
                ' Setting Nothing makes EndsWith throw, and "D:\mfr" is stored as "D:\mfr\".
                If Not _ContainerFolder.EndsWith("\") Then _ContainerFolder &= "\"
            End Set
        End Property
    End Class

End Class
