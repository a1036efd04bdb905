Imports System.Drawing.Imaging


Public Class dlgStatus

    '*************************************************************************
    '*                                                                       *
    '*   Purpose: This form is used as a dialog box to display the program   *
    '*            current status                                             *
    '*                                                                       *
    '*************************************************************************

    Public Property Message_FirstLine() As String
        Get
            Return lbl.Text
        End Get
        Set(ByVal value As String)
            lbl.Text = value
            ' DoEvents pumps pending messages so the new text paints even while the caller keeps
            ' the UI thread busy.
            Application.DoEvents()
        End Set
    End Property

    Public Property Message_SecondLine() As String
        Get
            Return lbl2.Text
        End Get
        Set(ByVal value As String)
            lbl2.Text = value
            Application.DoEvents()
        End Set
    End Property

#Region "Private Subs"

    Private Sub dlgStatus_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Starts the frame timer for the animated wait image; without it only the first frame
        ' shows.
        ImageAnimator.Animate(pct.Image, AddressOf OnFrameChanged)
    End Sub

    Private Sub OnFrameChanged(o As System.Object, e As System.EventArgs)
        ' Forces a repaint so the picture box draws the frame that just advanced.
        pct.Invalidate()
    End Sub

#End Region

End Class
