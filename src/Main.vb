''' <summary>
''' Starts the Windows Forms message loop with visual styles, running frmMain as main form.
''' </summary>
Module Main
    Public Sub Main()
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)
        System.Windows.Forms.Application.Run(frmMain)
    End Sub
End Module
