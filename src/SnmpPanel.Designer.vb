<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SnmpPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.trvMIB = New System.Windows.Forms.TreeView()
        Me.pnlMibButtons = New System.Windows.Forms.Panel()
        Me.btnGenerateMib = New System.Windows.Forms.Button()
        Me.btnAddTrap = New System.Windows.Forms.Button()
        Me.grpDetails = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSyntax = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAccess = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUnit = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.grpTraps = New System.Windows.Forms.GroupBox()
        Me.pnlTrapServiceState = New MyControls.MyPanel()
        Me.chkTrapServiceEnable = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstIpAddresses = New System.Windows.Forms.ListBox()
        Me.btnAddIpAddress = New System.Windows.Forms.Button()
        Me.btnRemoveIpAddress = New System.Windows.Forms.Button()
        Me.dgvTraps = New System.Windows.Forms.DataGridView()
        Me.btnRemoveTrap = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.colOid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVariable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colThreshold = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlMibButtons.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        Me.grpTraps.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 540)
        Me.SplitContainer1.Panel1.Controls.Add(Me.trvMIB)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlMibButtons)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpDetails)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpTraps)
        Me.SplitContainer1.SplitterDistance = 300
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'trvMIB
        '
        Me.trvMIB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvMIB.HideSelection = False
        Me.trvMIB.TabIndex = 0
        Me.trvMIB.Name = "trvMIB"
        '
        'pnlMibButtons
        '
        Me.pnlMibButtons.Controls.Add(Me.btnGenerateMib)
        Me.pnlMibButtons.Controls.Add(Me.btnAddTrap)
        Me.pnlMibButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMibButtons.TabIndex = 1
        Me.pnlMibButtons.Name = "pnlMibButtons"
        Me.pnlMibButtons.Size = New System.Drawing.Size(300, 32)
        '
        'btnGenerateMib
        '
        Me.btnGenerateMib.TabIndex = 0
        Me.btnGenerateMib.Text = "Generate MIB ..."
        Me.btnGenerateMib.Location = New System.Drawing.Point(4, 4)
        Me.btnGenerateMib.Name = "btnGenerateMib"
        Me.btnGenerateMib.Size = New System.Drawing.Size(110, 23)
        '
        'btnAddTrap
        '
        Me.btnAddTrap.Enabled = False
        Me.btnAddTrap.TabIndex = 1
        Me.btnAddTrap.Text = "Add to traps >>"
        Me.btnAddTrap.Location = New System.Drawing.Point(120, 4)
        Me.btnAddTrap.Name = "btnAddTrap"
        Me.btnAddTrap.Size = New System.Drawing.Size(110, 23)
        '
        'grpDetails
        '
        Me.grpDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDetails.Controls.Add(Me.Label1)
        Me.grpDetails.Controls.Add(Me.txtOID)
        Me.grpDetails.Controls.Add(Me.Label2)
        Me.grpDetails.Controls.Add(Me.txtSyntax)
        Me.grpDetails.Controls.Add(Me.Label3)
        Me.grpDetails.Controls.Add(Me.txtAccess)
        Me.grpDetails.Controls.Add(Me.Label4)
        Me.grpDetails.Controls.Add(Me.txtUnit)
        Me.grpDetails.Controls.Add(Me.Label6)
        Me.grpDetails.Controls.Add(Me.txtDescription)
        Me.grpDetails.TabIndex = 0
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Variable"
        Me.grpDetails.Visible = False
        Me.grpDetails.Location = New System.Drawing.Point(6, 3)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(480, 150)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OID:"
        Me.Label1.Location = New System.Drawing.Point(8, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        '
        'txtOID
        '
        Me.txtOID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOID.ReadOnly = True
        Me.txtOID.TabIndex = 1
        Me.txtOID.Location = New System.Drawing.Point(90, 18)
        Me.txtOID.Name = "txtOID"
        Me.txtOID.Size = New System.Drawing.Size(380, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Syntax:"
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        '
        'txtSyntax
        '
        Me.txtSyntax.ReadOnly = True
        Me.txtSyntax.TabIndex = 2
        Me.txtSyntax.Location = New System.Drawing.Point(90, 44)
        Me.txtSyntax.Name = "txtSyntax"
        Me.txtSyntax.Size = New System.Drawing.Size(150, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Access:"
        Me.Label3.Location = New System.Drawing.Point(8, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        '
        'txtAccess
        '
        Me.txtAccess.ReadOnly = True
        Me.txtAccess.TabIndex = 3
        Me.txtAccess.Location = New System.Drawing.Point(90, 70)
        Me.txtAccess.Name = "txtAccess"
        Me.txtAccess.Size = New System.Drawing.Size(150, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Unit:"
        Me.Label4.Location = New System.Drawing.Point(8, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        '
        'txtUnit
        '
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.TabIndex = 4
        Me.txtUnit.Location = New System.Drawing.Point(90, 96)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(150, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Description:"
        Me.Label6.Location = New System.Drawing.Point(8, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.TabIndex = 5
        Me.txtDescription.Location = New System.Drawing.Point(90, 122)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(380, 20)
        '
        'grpTraps
        '
        Me.grpTraps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTraps.Controls.Add(Me.pnlTrapServiceState)
        Me.grpTraps.Controls.Add(Me.chkTrapServiceEnable)
        Me.grpTraps.Controls.Add(Me.Label5)
        Me.grpTraps.Controls.Add(Me.lstIpAddresses)
        Me.grpTraps.Controls.Add(Me.btnAddIpAddress)
        Me.grpTraps.Controls.Add(Me.btnRemoveIpAddress)
        Me.grpTraps.Controls.Add(Me.dgvTraps)
        Me.grpTraps.Controls.Add(Me.btnRemoveTrap)
        Me.grpTraps.Controls.Add(Me.btnApply)
        Me.grpTraps.TabIndex = 1
        Me.grpTraps.TabStop = False
        Me.grpTraps.Text = "Trap Service"
        Me.grpTraps.Location = New System.Drawing.Point(6, 159)
        Me.grpTraps.Name = "grpTraps"
        Me.grpTraps.Size = New System.Drawing.Size(480, 374)
        '
        'pnlTrapServiceState
        '
        Me.pnlTrapServiceState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTrapServiceState.TabIndex = 0
        Me.pnlTrapServiceState.Text = "Trap Service Disabled"
        Me.pnlTrapServiceState.Location = New System.Drawing.Point(8, 18)
        Me.pnlTrapServiceState.Name = "pnlTrapServiceState"
        Me.pnlTrapServiceState.Size = New System.Drawing.Size(464, 24)
        '
        'chkTrapServiceEnable
        '
        Me.chkTrapServiceEnable.AutoSize = True
        Me.chkTrapServiceEnable.TabIndex = 1
        Me.chkTrapServiceEnable.Text = "Trap service enabled"
        Me.chkTrapServiceEnable.Location = New System.Drawing.Point(8, 50)
        Me.chkTrapServiceEnable.Name = "chkTrapServiceEnable"
        Me.chkTrapServiceEnable.Size = New System.Drawing.Size(140, 17)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Destinations:"
        Me.Label5.Location = New System.Drawing.Point(8, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        '
        'lstIpAddresses
        '
        Me.lstIpAddresses.TabIndex = 2
        Me.lstIpAddresses.Location = New System.Drawing.Point(90, 74)
        Me.lstIpAddresses.Name = "lstIpAddresses"
        Me.lstIpAddresses.Size = New System.Drawing.Size(150, 56)
        '
        'btnAddIpAddress
        '
        Me.btnAddIpAddress.TabIndex = 3
        Me.btnAddIpAddress.Text = "Add ..."
        Me.btnAddIpAddress.Location = New System.Drawing.Point(246, 74)
        Me.btnAddIpAddress.Name = "btnAddIpAddress"
        Me.btnAddIpAddress.Size = New System.Drawing.Size(75, 23)
        '
        'btnRemoveIpAddress
        '
        Me.btnRemoveIpAddress.TabIndex = 4
        Me.btnRemoveIpAddress.Text = "Remove"
        Me.btnRemoveIpAddress.Location = New System.Drawing.Point(246, 103)
        Me.btnRemoveIpAddress.Name = "btnRemoveIpAddress"
        Me.btnRemoveIpAddress.Size = New System.Drawing.Size(75, 23)
        '
        'dgvTraps
        '
        Me.dgvTraps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTraps.AllowUserToAddRows = False
        Me.dgvTraps.AllowUserToDeleteRows = False
        Me.dgvTraps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTraps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOid, Me.colVariable, Me.colEnabled, Me.colThreshold, Me.colGroup, Me.colNumber})
        Me.dgvTraps.RowHeadersVisible = False
        Me.dgvTraps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTraps.TabIndex = 5
        Me.dgvTraps.Location = New System.Drawing.Point(8, 136)
        Me.dgvTraps.Name = "dgvTraps"
        Me.dgvTraps.Size = New System.Drawing.Size(464, 200)
        '
        'btnRemoveTrap
        '
        Me.btnRemoveTrap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveTrap.TabIndex = 6
        Me.btnRemoveTrap.Text = "Remove"
        Me.btnRemoveTrap.Location = New System.Drawing.Point(8, 342)
        Me.btnRemoveTrap.Name = "btnRemoveTrap"
        Me.btnRemoveTrap.Size = New System.Drawing.Size(75, 23)
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "Apply"
        Me.btnApply.Location = New System.Drawing.Point(397, 342)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "*.mib|*.mib|*.xml|*.xml"
        '
        'colOid
        '
        Me.colOid.HeaderText = "OID"
        Me.colOid.ReadOnly = True
        Me.colOid.Width = 60
        Me.colOid.Name = "colOid"
        '
        'colVariable
        '
        Me.colVariable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colVariable.HeaderText = "Variable"
        Me.colVariable.ReadOnly = True
        Me.colVariable.Name = "colVariable"
        '
        'colEnabled
        '
        Me.colEnabled.HeaderText = "Trap"
        Me.colEnabled.Width = 40
        Me.colEnabled.Name = "colEnabled"
        '
        'colThreshold
        '
        Me.colThreshold.HeaderText = "Threshold"
        Me.colThreshold.Width = 80
        Me.colThreshold.Name = "colThreshold"
        '
        'colGroup
        '
        Me.colGroup.HeaderText = "Group"
        Me.colGroup.Width = 50
        Me.colGroup.Name = "colGroup"
        '
        'colNumber
        '
        Me.colNumber.HeaderText = "Number"
        Me.colNumber.Width = 55
        Me.colNumber.Name = "colNumber"
        '
        'SnmpPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 540)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "SnmpPanel"
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer1.PerformLayout()
        Me.pnlMibButtons.ResumeLayout(False)
        Me.pnlMibButtons.PerformLayout()
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        Me.grpTraps.ResumeLayout(False)
        Me.grpTraps.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents trvMIB As System.Windows.Forms.TreeView
    Friend WithEvents pnlMibButtons As System.Windows.Forms.Panel
    Friend WithEvents btnGenerateMib As System.Windows.Forms.Button
    Friend WithEvents btnAddTrap As System.Windows.Forms.Button
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSyntax As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAccess As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpTraps As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTrapServiceState As MyControls.MyPanel
    Friend WithEvents chkTrapServiceEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstIpAddresses As System.Windows.Forms.ListBox
    Friend WithEvents btnAddIpAddress As System.Windows.Forms.Button
    Friend WithEvents btnRemoveIpAddress As System.Windows.Forms.Button
    Friend WithEvents dgvTraps As System.Windows.Forms.DataGridView
    Friend WithEvents btnRemoveTrap As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents colOid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVariable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colThreshold As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
