' Partial user control that holds the designer-built tab pages, labels, read-only combo boxes and
' numeric up-downs for general and delivery settings, including a satellite panel with frequency,
' symbol rate, orbital position, polarization, FEC, modulation and roll-off inputs. Private fields
' hold one value for each of these settings, and two public events are declared. The constructor
' builds the controls, and Dispose frees the component container before the base control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DvbOutputTables
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These two tab pages are not WithEvents, so no Handles clause can bind to their events.
    ''' </summary>
    Friend mtbGeneral As MyControls.MyTabControl.MyTabPage
    Friend mtbDelivery As MyControls.MyTabControl.MyTabPage
    Friend WithEvents cmbModulationT As MyControls.ReadOnlyComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents cmbBW As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbFecLP As MyControls.ReadOnlyComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents pnlDeliverySatellite As Panel
    Friend WithEvents cmbModulationSystem As MyControls.ReadOnlyComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents cmbRollOff As MyControls.ReadOnlyComboBox
    Friend WithEvents lblRollOff As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents nudFrequencyS As NumericUpDown
    Friend WithEvents cmbPolarization As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbModulationS As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbWestEast As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbFEC As MyControls.ReadOnlyComboBox
    Friend WithEvents nudOrbitalPosition As NumericUpDown
    Friend WithEvents nudSymbolRate As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents MyPanel1 As MyControls.MyPanel

    Private _ReadOnly As Boolean
    ''' <summary>
    ''' Declares 20 elements, indices 0 to 19, each starting at its type's default value.
    ''' </summary>
    Private RegionCodes(19) As RegionCode
    Private CountryCodes As New List(Of CountryDef)
    ''' <summary>
    ''' Seven slots, indices 0 to 6, each Nothing until a list is assigned.
    ''' </summary>
    Private ColourMap(6) As List(Of String)
    Private OldSystemType As SystemTypes
    ''' <summary>
    ''' UInt16 holds 0 to 65535.
    ''' </summary>
    Private OldOrigNetworkId As UInt16
    Private OldNetworkId As UInt16
    Private OldTransportStreamId As UInt16
    Private OldNetworkName As String
    Private OldHierarchical As String
    Private OldHierarchyParameter As String
    Private OldPriority As String
    Private OldChannelNumber As String
    Private OldBW As String
    Private OldModulationT As String
    Private OldTxMode As String
    Private OldFecHp As String
    Private OldFecLp As String
    Private OldGuardInterval As String
    Private OldOtherFrequency As String
    ''' <summary>
    ''' Decimal matches the type of NumericUpDown.Value.
    ''' </summary>
    Private OldFrequencyS As Decimal
    Private OldSymbolRate As Decimal
    Private OldOrbitalPosition As Decimal
    Private OldWestEast As String
    Private OldModulationS As String
    Private OldFec As String
    Private OldPolarization As String
    Private OldModulSystem As String
    Private OldRollOff As String

    Public Event ValuesChanged As ValuesChangedEventHandler
    Public Event Closed As ClosedEventHandler

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent creates it, so nothing may touch
    ''' the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
