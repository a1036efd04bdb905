' Builds the router view's wiring when the panel is created: it scans pnlRouter's direct child
' controls, records each output and input port's name and hooks their click and mouse events, then
' hooks the SetClick event of the eight port interfaces. The ReadOnly property stores the flag in
' the base class and applies it to the six set buttons and eight interfaces at once.
Partial Public Class DTX2TPanel
    Inherits GraphicPanel

    ' Names of the router's ports
    Private OutputPortNames As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Like OutputPortNames, this list follows the order of pnlRouter.Controls, and only direct
    ''' children of that panel are collected.
    ''' </summary>
    Private InputPortNames As List(Of String) = New List(Of String)
    Private firstTime As Boolean = True

    Public Sub New(parent As SlotPanel)
        MyBase.New(parent)
        Me.internal = False
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Add the output port names to the list and handlers
        For Each ctrl As Control In Me.pnlRouter.Controls
            If TypeOf ctrl Is OutputPort Then
                ' The implicit narrowing from Control relies on the TypeOf check just above.
                Dim port As OutputPort = ctrl
                Me.OutputPortNames.Add(port.PortName)
                AddHandler port.PortClick, AddressOf OutputPort_PortClick
            End If
        Next
        ' Add the input port names to the list and handlers
        For Each ctrl As Control In Me.pnlRouter.Controls
            ' This second pass means every output name is collected before any input name.
            If TypeOf ctrl Is InputPort Then
                Dim port As InputPort = ctrl
                Me.InputPortNames.Add(port.PortName)
                AddHandler port.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler port.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler port.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next

        ' Handlers for the port interfaces
        AddHandler Me.Sfp1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        ' All four input interfaces share one handler, so that handler can tell them apart only by
        ' its sender.
        AddHandler Me.Sfp2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Me.Int1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Me.Int2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick

        ' The four output interfaces likewise share one handler.
        AddHandler Me.Sfp1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Me.Sfp2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Me.Int1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Me.Int2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick

        ' Cleaner front-end graphics
        Me.DoubleBufferControls(Me)
    End Sub

    Public Overrides Property [ReadOnly] As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(value As Boolean)
            MyBase.ReadOnly = value
            ' Disable/Enable the Set Buttons
            Me.sbtModulator.Enabled = Not value
            ' Each button's Enabled is the inverse of the flag, so setting ReadOnly to True
            ' disables every set button.
            Me.sbtPacketFilter.Enabled = Not value
            Me.sbtSFN.Enabled = Not value
            Me.sbtRfPart.Enabled = Not value
            Me.sbtPrecorrector.Enabled = Not value
            Me.sbtGPS.Enabled = Not value

            ' Disable/Enable the Ports
            Me.Sfp1InputPortInterface.ReadOnly = value
            ' The interfaces receive the flag itself rather than its inverse.
            Me.Sfp2InputPortInterface.ReadOnly = value
            Me.Int1InputPortInterface.ReadOnly = value
            Me.Int2InputPortInterface.ReadOnly = value

            Me.Sfp1OutputPortInterface.ReadOnly = value
            Me.Sfp2OutputPortInterface.ReadOnly = value
            Me.Int1OutputPortInterface.ReadOnly = value
            Me.Int2OutputPortInterface.ReadOnly = value
        End Set
    End Property
End Class
