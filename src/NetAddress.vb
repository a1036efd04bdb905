''' <summary>
''' An IPv4 address that can be saved in a project (System.Net.IPAddress cannot), with the subnet
''' arithmetic that sites use. It converts to and from System.Net.IPAddress.
''' </summary>
<Serializable()> _
Public Class NetAddress

    Private _Address As Byte()

    ''' <summary>The address in dotted form, e.g. "10.0.0.1".</summary>
    Public Sub New(ByVal address As String)
        _Address = Net.IPAddress.Parse(address.Trim).GetAddressBytes()
        If _Address.Length <> 4 Then Throw New FormatException("'" & address & "' is not an IPv4 address.")
    End Sub

    Public Sub New(ByVal address As Byte())
        If address.Length <> 4 Then Throw New ArgumentException("An IPv4 address has 4 bytes.")
        _Address = CType(address.Clone, Byte())
    End Sub

    ''' <summary>The four bytes, most significant first.</summary>
    Public Function GetAddressBytes() As Byte()
        Return CType(_Address.Clone, Byte())
    End Function

    ''' <summary>The subnet this address lies in under the given mask (the address And the mask).</summary>
    Public Function GetSubnet(ByVal mask As NetAddress) As NetAddress
        Dim m As Byte() = mask.GetAddressBytes()
        Return New NetAddress(New Byte() {_Address(0) And m(0), _Address(1) And m(1), _Address(2) And m(2), _Address(3) And m(3)})
    End Function

    ''' <summary>The address one above this one (10.0.0.255 gives 10.0.1.0).</summary>
    Public ReadOnly Property NextAddress As NetAddress
        Get
            Dim b As Byte() = GetAddressBytes()
            For i As Integer = 3 To 0 Step -1
                If b(i) < 255 Then b(i) = CByte(b(i) + 1) : Exit For
                b(i) = 0
            Next
            Return New NetAddress(b)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return String.Join(".", _Address)
    End Function

    Public Shared Widening Operator CType(ByVal address As NetAddress) As Net.IPAddress
        If address Is Nothing Then Return Nothing
        Return New Net.IPAddress(address._Address)
    End Operator

    Public Shared Widening Operator CType(ByVal address As Net.IPAddress) As NetAddress
        If address Is Nothing Then Return Nothing
        Return New NetAddress(address.GetAddressBytes())
    End Operator

End Class
