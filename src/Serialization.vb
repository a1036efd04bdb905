' Pairs transmitter information with a text label and collects such entries in a list-backed
' collection marked serializable.
Imports MyClasses.DTVStream.DVBTables
Imports System.Xml.Serialization


Module Serialization


    <Serializable()> _
    Public Class TxInfo
        Public txInfo As MyClasses.DTVStream.DVBTables.MIP.TransmitterInformations
        Public Label As String
    End Class

    <Serializable()> _
    Public Class TxInfoCollection
        Inherits CollectionBase
        ''' <summary>
        ''' Appends straight to the inner list, so duplicate entries and Nothing are accepted
        ''' without any check.
        ''' </summary>
        Public Sub Add(ByVal newItem As TxInfo)
            Me.InnerList.Add(newItem)
        End Sub

    End Class
End Module
