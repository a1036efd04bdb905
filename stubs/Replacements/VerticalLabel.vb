' Stands in for the outside vertical label control randz.CustomControls.VerticalLabel (not served by
' any registry): a label whose text reads bottom to top.
Namespace randz.CustomControls

    Public Enum DrawMode
        Normal
        Antialias
    End Enum

    Public Class VerticalLabel
        Inherits Control

        Public Property TextDrawMode As DrawMode = DrawMode.Normal

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.TextRenderingHint = If(TextDrawMode = DrawMode.Antialias, Drawing.Text.TextRenderingHint.AntiAlias, Drawing.Text.TextRenderingHint.SystemDefault)
            Dim size As SizeF = e.Graphics.MeasureString(Text, Font)
            e.Graphics.TranslateTransform((Width - size.Height) / 2, (Height + size.Width) / 2)
            e.Graphics.RotateTransform(-90)
            Using b As New SolidBrush(ForeColor)
                e.Graphics.DrawString(Text, Font, b, 0, 0)
            End Using
        End Sub
    End Class

End Namespace
