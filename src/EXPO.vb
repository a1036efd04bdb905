''' <summary>
''' A user control holding a linked output and input port, each set up with speed hidden and a
''' single data pin named "EXPO". The ReadOnly and VisiblePorts setters store their value and push
''' it straight to both port controls. On resize, the slot label is repositioned from the panel
''' widths.
''' </summary>
Public Class EXPO
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value

            ' The setter passes the flag to both ports together, so they never differ.
            Me.Output1.ReadOnly = value
            Me.Input1.ReadOnly = value
        End Set
    End Property
    Private _ReadOnly As Boolean = False

    Public Enum PortVisible
        None
        Both
        Output
        Input
    End Enum

    Public Property VisiblePorts As PortVisible
        Get
            Return Me._VisiblePorts
        End Get
        Set(value As PortVisible)
            Me._VisiblePorts = value
            ' With no Case Else, an undefined enum value is stored but leaves visibility
            ' unchanged.
            Select Case value
                Case PortVisible.None
                    Me.Output1.Visible = False
                    Me.Input1.Visible = False
                Case PortVisible.Both
                    Me.Output1.Visible = True
                    Me.Input1.Visible = True
                Case PortVisible.Output
                    Me.Output1.Visible = True
                    Me.Input1.Visible = False
                Case PortVisible.Input
                    Me.Output1.Visible = False
                    Me.Input1.Visible = True
            End Select
        End Set
    End Property
    Private _VisiblePorts As PortVisible

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Output1.Properties = New Ports.PortDef
        Me.Output1.Properties.ShowSpeed = False
        Me.Output1.Properties.DataPins.Add("EXPO")

        Me.Input1.Properties = New Ports.PortDef
        Me.Input1.Properties.ShowSpeed = False
        Me.Input1.Properties.DataPins.Add("EXPO")
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)

        ' Treats column 0's width as a percentage, e.g. a 400-wide panel at 25 gives 100.
        Dim w As Integer = Me.TableLayoutPanel1.Width * Me.TableLayoutPanel1.ColumnStyles(0).Width / 100
        ' With MyPanel21 300, MyPanel22 100 and a 40-wide label, Left = 100 + (100 - 40) / 2 =
        ' 130.
        Me.lblSlot.Left = w + ((Me.MyPanel21.Width - Me.MyPanel22.Width) / 2 - Me.lblSlot.Width) / 2

    End Sub

End Class
