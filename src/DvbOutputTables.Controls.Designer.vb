Partial Class DvbOutputTables
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyTabControl1 As MyControls.MyTabControl
    Private WithEvents pnlGeneralTerrestrial As MyControls.MyPanel
    Friend WithEvents lblTsId As System.Windows.Forms.Label
    Friend WithEvents txtNetIdRange As System.Windows.Forms.TextBox
    Friend WithEvents txtTsIdRange As System.Windows.Forms.TextBox
    Friend WithEvents nudNetworkIdT As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTransportStreamIdT As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNetworkIdT As System.Windows.Forms.Label
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblOrigNetId As System.Windows.Forms.Label
    Friend WithEvents cmbRegions As MyControls.ReadOnlyComboBox
    Friend WithEvents txtOriginalNetworkIdT As System.Windows.Forms.TextBox
    Friend WithEvents lblNetworkType As System.Windows.Forms.Label
    Friend WithEvents cmbNetworkType As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbCountries As MyControls.ComboBoxResizable
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNetworkName As System.Windows.Forms.TextBox
    Friend WithEvents rdbTerrestrial As System.Windows.Forms.RadioButton
    Friend WithEvents lblNetworkName As System.Windows.Forms.Label
    Friend WithEvents rdbSatellite As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Private WithEvents pnlGeneralSatellite As MyControls.MyPanel
    Friend WithEvents nudNetworkIdS As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudOriginalNetworkIdS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNetworkIdS As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudTransportStreamIdS As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOriginalNetworkIdS As System.Windows.Forms.Label
    Friend WithEvents pnlDeliveryTerrestrial As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbHierarchyParameter As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbPriority As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbHierarchical As MyControls.ReadOnlyComboBox
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblHierarchyParameter As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTxMode As MyControls.ReadOnlyComboBox
    Friend WithEvents cmbFecHP As MyControls.ReadOnlyComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbChannelNumber As MyControls.ReadOnlyComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbOtherFrequency As MyControls.ReadOnlyComboBox
    Friend WithEvents lblFecLp As System.Windows.Forms.Label
    Friend WithEvents cmbGuardInterval As MyControls.ReadOnlyComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
