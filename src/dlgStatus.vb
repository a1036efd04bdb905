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

    Private _AnimatedImage As Image

    Private Sub dlgStatus_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Starts the frame timer for the animated wait image; without it only the first frame
        ' shows.
        _AnimatedImage = pct.Image
        ImageAnimator.Animate(_AnimatedImage, AddressOf OnFrameChanged)
    End Sub

    Private Sub OnFrameChanged(o As System.Object, e As System.EventArgs)
        ' Forces a repaint so the picture box draws the frame that just advanced.
        pct.Invalidate()
    End Sub

    Private Sub dlgStatus_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the frame timer started in Shown, on the image it was started for, so the animator
        ' no longer holds this form.
        ImageAnimator.StopAnimate(_AnimatedImage, AddressOf OnFrameChanged)
    End Sub

#End Region

End Class
