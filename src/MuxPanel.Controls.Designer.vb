Partial Class MuxPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents lblMuxManagerState As Label
    Friend WithEvents TabStrip1 As MyControls.TabStripControl
    Friend WithEvents tsbASI1 As MyControls.TabStripButton
    Friend WithEvents tsbASI2 As MyControls.TabStripButton
    Friend WithEvents tsbASI3 As MyControls.TabStripButton
    Friend WithEvents tsbASI4 As MyControls.TabStripButton
    Friend WithEvents tsbInt1 As MyControls.TabStripButton
    Friend WithEvents tsbInt2 As MyControls.TabStripButton
    Friend WithEvents tstInputs As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbInputCollapsePMTs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInputPidAscending As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkShowRates As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkInputShowDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents MyPanel21 As MyControls.MyPanel
    Friend WithEvents ASI2InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents ASI4InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents Int1InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents Int2InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents ASI3InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents ASI1InputSW As MyControls.StreamView.InputStreamView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents OutputSW As MyControls.StreamView.OutputStreamView
    Friend WithEvents tstOutput As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbOutputCollapsePMTs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOutputPidAscending As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOutputProgAscending As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkOutputShowDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRemovePMT As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRemoveElementaryStream As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClonePMT As ToolStripButton
    Friend WithEvents tsbCreateEmptyPMT As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbEditPID As ToolStripButton
    Friend WithEvents tsbEditProgN As ToolStripButton
    Friend WithEvents tsbEditLCN As ToolStripButton
    Friend WithEvents tsbEditService As ToolStripButton
    Friend WithEvents tsbEditProvider As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
End Class
