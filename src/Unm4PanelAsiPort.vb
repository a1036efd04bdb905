''' <summary>
''' A user control that shows one port as a name panel with a direction arrow, state and bit-rate
''' labels, an output-active marker and a set button. Direction and SfpIndex together build the
''' VarName of both status labels: "R" or "T", then the index, then " state" or " BR". Direction and
''' RightToLeft together choose the arrow image. Changes to the state text drive OutputActive, which
''' only Tx ports accept, and each state update decides whether the bit-rate label shows. A
''' RightToLeft change mirrors the layout, and set button clicks are re-raised with the control as
''' sender.
''' </summary>
Public Class Unm4PanelAsiPort

#Region " Properties "

#Region " PortName "
    Public Property PortName As String
        Get
            ' When pnlPort does not exist, the getter returns an empty string and the setter does
            ' nothing.
            If pnlPort Is Nothing Then
                Return ""
            Else
                Return pnlPort.Text
            End If
        End Get
        Set(value As String)
            If pnlPort IsNot Nothing Then pnlPort.Text = value
        End Set
    End Property
#End Region

#Region " PortNamePadding "
    Public Property PortNamePadding() As Integer
        Get
            Return pnlPort.TextMarginHorizontal
        End Get
        Set(ByVal value As Integer)
            pnlPort.TextMarginHorizontal = value
            ' Keeps the arrow label right-aligned inside pnlPort with the same margin as the text.
            ' For example, a width of 100, a label width of 7 and padding of 4 give a Left of 89.
            lblDirection.Left = pnlPort.Width - lblDirection.Width - value
        End Set
    End Property
#End Region

#Region " SFPIndex "
    Private _SfpIndex As Integer = 1
    Public Property SfpIndex As Integer
        Get
            Return _SfpIndex
        End Get
        Set(value As Integer)
            _SfpIndex = value
            ' This rebinding matches the Direction setter, so the result does not depend on which
            ' property is set first. With SfpIndex 2 on an Rx port, the labels bind to "R2 state"
            ' and "R2 BR".
            If Direction = Unm4PanelAsiPortDirection.Rx Then
                slbState.VarName = "R" & value & " state"
                slbBR.VarName = "R" & value & " BR"
            Else
                slbState.VarName = "T" & value & " state"
                slbBR.VarName = "T" & value & " BR"
            End If
        End Set
    End Property
#End Region

#Region " Direction "
    Public Enum Unm4PanelAsiPortDirection
        Rx = 0
        Tx = 1
    End Enum
    Private _Direction As Unm4PanelAsiPortDirection = Unm4PanelAsiPortDirection.Rx
    Public Property Direction As Unm4PanelAsiPortDirection
        Get
            Return _Direction
        End Get
        Set(value As Unm4PanelAsiPortDirection)
            _Direction = value
            ' In a left-to-right layout an Rx arrow points right and a Tx arrow points left. Both
            ' flip when RightToLeft is Yes.
            If value = Unm4PanelAsiPortDirection.Rx Then
                If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                    lblDirection.Image = My.Resources.left7x7
                Else
                    lblDirection.Image = My.Resources.right7x7
                End If
                slbState.VarName = "R" & _SfpIndex & " state"
                slbBR.VarName = "R" & _SfpIndex & " BR"
            Else
                If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
                    lblDirection.Image = My.Resources.right7x7
                Else
                    lblDirection.Image = My.Resources.left7x7
                End If
                slbState.VarName = "T" & _SfpIndex & " state"
                slbBR.VarName = "T" & _SfpIndex & " BR"
            End If
        End Set
    End Property
#End Region

#Region " OutputActive "
    Private _OutputActive As Boolean = False
    Public Property OutputActive() As Boolean
        Get
            Return _OutputActive
        End Get
        Set(ByVal value As Boolean)
            ' Writes are dropped on Rx ports, so the field keeps whatever value it last held.
            If _Direction = Unm4PanelAsiPortDirection.Rx Then Exit Property
            Dim HasChanged As Boolean = value <> _OutputActive
            _OutputActive = value
            ' Visibility is touched only when the value actually changes.
            If HasChanged Then pnlOutputActive.Visible = value
        End Set
    End Property
#End Region

#Region " Enabled "
    ''' <summary>
    ''' Enables or disables only pnlInterface and its contents.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Return pnlInterface.Enabled
        End Get
        Set(ByVal value As Boolean)
            pnlInterface.Enabled = value
        End Set
    End Property
#End Region

#End Region

#Region " Private Methods "
    Private Sub slbState_AfterSet() Handles slbState.AfterSet
        ' For "cage empty" or "Disabled", the bit-rate label is hidden only while the state label
        ' reports an error. Every other state shows it.
        If slbState.Text = "cage empty" OrElse slbState.Text = "Disabled" Then
            slbBR.Visible = Not slbState.IsErrored
        Else
            slbBR.Visible = True
        End If
    End Sub


#End Region

#Region " Public Methods "

#End Region

#Region " Events "

#Region " SetButton "
    ''' <summary>
    ''' Handlers receive the port control itself, so a parent can tell which port was clicked.
    ''' </summary>
    Public Shadows Event SetButtonClick(sender As Unm4PanelAsiPort)

    Private Sub SetButton1_Click(sender As Object, e As EventArgs) Handles SetButton1.Click
        RaiseEvent SetButtonClick(Me)
    End Sub
#End Region

#Region " Unm4PanelAsiPort_RightToLeftChanged "
    Private Sub Unm4PanelAsiPort_RightToLeftChanged(sender As Object, e As EventArgs) Handles Me.RightToLeftChanged
        ' Children are placed end to end from x = 0. The left-to-right order is port, left line,
        ' interface, right line, and right-to-left reverses it. The arrow is chosen again by the
        ' same rule as in the Direction setter.
        If Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes Then
            Me.shpRightLine.Left = 0
            Me.pnlInterface.Left = shpRightLine.Right
            Me.shpLeftLine.Left = pnlInterface.Right
            Me.pnlPort.Left = shpLeftLine.Right
            If Me.Direction = Unm4PanelAsiPortDirection.Rx Then
                lblDirection.Image = My.Resources.left7x7
            Else
                lblDirection.Image = My.Resources.right7x7
            End If
        Else
            pnlPort.Left = 0
            Me.shpLeftLine.Left = pnlPort.Right
            Me.pnlInterface.Left = shpLeftLine.Right
            Me.shpRightLine.Left = pnlInterface.Right
            If Me.Direction = Unm4PanelAsiPortDirection.Rx Then
                lblDirection.Image = My.Resources.right7x7
            Else
                lblDirection.Image = My.Resources.left7x7
            End If
        End If
        ' The button stays 4 pixels inside the interface panel's left edge in both layouts.
        SetButton1.Left = pnlInterface.Left + 4
    End Sub
#End Region

#End Region

    Private Sub slbState_TextChanged(sender As Object, e As EventArgs) Handles slbState.TextChanged
        ' Any state other than "Disabled" counts as active, but the setter ignores this on Rx
        ' ports.
        OutputActive = (slbState.Text <> "Disabled")
    End Sub

End Class
