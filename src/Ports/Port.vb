' Abstract panel base for port tiles. It holds the port's PortDef, the connection and read-only
' flags, the appearance colors and corner curvature, and a ToolTip that subclasses use for hints.
' Subclasses set lConnected, and others read it through Connected. The appearance setters repaint
' only in design mode. adjustedCurve limits Curvature to the tile's size for building paths.
Imports System.ComponentModel

Namespace Ports


Public MustInherit Class Port

    Inherits Panel

#Region "Appearance Properties"
    Private _BackColour1 As Color = Color.FromArgb(188, 199, 216)  'Gradient start color
    Private _BackColour2 As Color = Color.FromArgb(188, 199, 216)  'Gradient end color
    Private _BorderColour As Color = Color.Khaki
    Private _Curvature As Integer = 4
#End Region

#Region "Declarations"
    'Other Declarations
    Private TTipText_Released As String = "Select this Output"
    Private TTipText_Selected As String = "Release this Output"

#End Region

#Region "Locals"
    Private lSelected As Boolean
    'Indicates whether this input/output has been connected
    Protected lConnected As Boolean
    Private lSlot As SByte
    Private lIndex As SByte
    Private lProperties As New PortDef

    'The ToolTip control
    Protected tTip As New ToolTip
#End Region

#Region "Property Accessors"
    Protected Const GradientPointPercentage As Integer = 100
    Protected _ReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Walks four Parent levels up and returns that control as Object. If any level has no parent,
    ''' this throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property ParentSlot()
        Get
            Return Me.Parent.Parent.Parent.Parent
        End Get
    End Property
    Public Property Properties() As PortDef
        Get
            Return lProperties
        End Get
        Set(ByVal sv As PortDef)
            lProperties = sv
        End Set
    End Property

    Public ReadOnly Property Connected() As Boolean
        Get
            Return lConnected
        End Get
    End Property

    Public Property BackColor1() As System.Drawing.Color
        Get
            Return _BackColour1
        End Get
        Set(ByVal value As Color)
            _BackColour1 = value

            ' The repaint happens only in the designer. At runtime the new color appears on the
            ' next repaint caused by something else.
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Property BackColor2() As System.Drawing.Color
        Get
            Return _BackColour2
        End Get
        Set(ByVal value As Color)
            _BackColour2 = value

            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get returns the default value None and Set discards the value, and the property is hidden
    ''' from the editor.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
Public Shadows Property BorderStyle() As BorderStyle
        Get
        End Get
        Set(ByVal value As BorderStyle)
        End Set
    End Property

    <DefaultValue(GetType(Color), "Khaki")>
    Public Property BorderColor() As System.Drawing.Color
        Get
            Return _BorderColour
        End Get
        Set(ByVal value As Color)
            _BorderColour = value

            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    <DefaultValue(GetType(Int32), "4")>
    Public Property Curvature() As Integer
        Get
            Return _Curvature
        End Get
        Set(ByVal value As Integer)
            _Curvature = value

            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

#End Region

#Region "Constructor"


    Public Sub New()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' Double buffering with user painting lets subclasses draw everything in OnPaintBackground
        ' without flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, False)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        SuspendLayout()
        ' Set through MyBase so the base panel color is applied directly.
        MyBase.BackColor = Color.FromArgb(41, 57, 85)
        Me.BorderStyle = Windows.Forms.BorderStyle.None
        ResumeLayout(False)
        tTip.InitialDelay = 0
        tTip.UseFading = False

        ' Replaces the PortDef created by the field initializer with a fresh one.
        Properties = New PortDef
    End Sub

    Friend ReadOnly Property adjustedCurve() As Integer
        Get
            Dim c As Integer = 0
            ' Limits the curve to half the width, then to half the height, with a minimum of 1.
            ' For example, Curvature 4 on 120x18 stays 4, on 120x6 it becomes 3, and Curvature 0
            ' becomes 1.
            If _Curvature > Me.ClientRectangle.Width / 2 Then
                c = DoubleToInt(Me.ClientRectangle.Width / 2)
            Else
                c = _Curvature
            End If
            If c > Me.ClientRectangle.Height / 2 Then c = DoubleToInt(Me.ClientRectangle.Height / 2)
            If c = 0 Then c = 1
            Return c
        End Get
    End Property

    Private Shared Function DoubleToInt(ByVal value As Double) As Integer
        ' Floors a value by going through its text form as a Decimal, so 9.5 becomes 9.
        Return Decimal.ToInt32(Decimal.Floor(Decimal.Parse(value.ToString())))
    End Function

#End Region

#Region "Control Event Handlers"
    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            ' Default tile size is 120x18, the size used in the drawing examples.
            Return New Size(120, 18)
        End Get
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            If (Me.BackColor = Color.Transparent) Then
                Dim cp As CreateParams = MyBase.CreateParams
                ' Adds extended style bit 32 to the window only when BackColor is Transparent.
                cp.ExStyle = (cp.ExStyle Or 32)
                Return cp
            End If
            Return MyBase.CreateParams
        End Get
    End Property
#End Region

End Class

End Namespace
