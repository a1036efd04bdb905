''' <summary>
''' Modeless "please wait" box shown while a frame is read or written: the caller sets lbl.Text
''' and the PictureBox1 image, shows it and closes it when done.
''' </summary>
Public Class dlgConnecting

End Class
