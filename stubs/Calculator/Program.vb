' Stand-in for the outside bitrate calculator that MiveTro starts as Tools\Calculator\Calculator.exe:
' the useful bitrate of a DVB-T channel from its bandwidth, constellation, code rate and guard
' interval (EN 300 744: 6048 data carriers in 8k mode over a 896 us symbol at 8 MHz, 188/204 for
' Reed-Solomon), and the bandwidth that a wanted bitrate needs with the same settings.
Public Module Program

    Private ReadOnly Constellations As New Dictionary(Of String, Integer) From {{"QPSK", 2}, {"16-QAM", 4}, {"64-QAM", 6}}
    Private ReadOnly CodeRates() As String = {"1/2", "2/3", "3/4", "5/6", "7/8"}
    Private ReadOnly GuardIntervals() As String = {"1/4", "1/8", "1/16", "1/32"}

    Private Function Fraction(ByVal s As String) As Double
        Return CDbl(s.Split("/"c)(0)) / CDbl(s.Split("/"c)(1))
    End Function

    ''' <summary>Useful bitrate in Mb/s; for 8 MHz, 64-QAM, 2/3, 1/4 it is 19.91.</summary>
    Public Function Bitrate(ByVal bandwidthMHz As Double, ByVal bitsPerCarrier As Integer, ByVal codeRate As Double, ByVal guard As Double) As Double
        Dim symbolSeconds As Double = 896.0E-6 * 8 / bandwidthMHz * (1 + guard)
        Return 6048 * bitsPerCarrier * codeRate * 188 / 204 / symbolSeconds / 1000000.0
    End Function

    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        Dim form As New Form With {.Text = "Bitrate Bandwidth Calculator", .Size = New Size(360, 260), .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False}
        Dim y As Integer = 12
        Dim AddRow = Function(label As String, ctl As Control) As Control
                         form.Controls.Add(New Label With {.Text = label, .Location = New Point(12, y + 3), .AutoSize = True})
                         ctl.Location = New Point(170, y)
                         ctl.Width = 160
                         form.Controls.Add(ctl)
                         y += 30
                         Return ctl
                     End Function
        Dim cmbBandwidth = CType(AddRow("Bandwidth (MHz)", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}), ComboBox)
        cmbBandwidth.Items.AddRange({"5", "6", "7", "8"})
        Dim cmbConstellation = CType(AddRow("Constellation", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}), ComboBox)
        cmbConstellation.Items.AddRange(Constellations.Keys.ToArray())
        Dim cmbCodeRate = CType(AddRow("Code rate", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}), ComboBox)
        cmbCodeRate.Items.AddRange(CodeRates)
        Dim cmbGuard = CType(AddRow("Guard interval", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}), ComboBox)
        cmbGuard.Items.AddRange(GuardIntervals)
        Dim txtWanted = CType(AddRow("Wanted bitrate (Mb/s)", New TextBox), TextBox)
        Dim lblResult = CType(AddRow("", New Label With {.AutoSize = False, .Height = 40}), Label)
        lblResult.Location = New Point(12, lblResult.Top)
        lblResult.Width = 320

        Dim Recalculate = Sub()
                              If cmbBandwidth.SelectedIndex < 0 OrElse cmbConstellation.SelectedIndex < 0 OrElse cmbCodeRate.SelectedIndex < 0 OrElse cmbGuard.SelectedIndex < 0 Then Return
                              Dim perMHz As Double = Bitrate(1, Constellations(cmbConstellation.Text), Fraction(cmbCodeRate.Text), Fraction(cmbGuard.Text))
                              lblResult.Text = "Useful bitrate: " & (perMHz * CDbl(cmbBandwidth.Text)).ToString("0.000") & " Mb/s"
                              Dim wanted As Double
                              If Double.TryParse(txtWanted.Text, wanted) AndAlso wanted > 0 Then
                                  lblResult.Text &= vbCrLf & "Bandwidth needed: " & (wanted / perMHz).ToString("0.000") & " MHz"
                              End If
                          End Sub
        For Each c As Control In form.Controls
            If TypeOf c Is ComboBox Then AddHandler CType(c, ComboBox).SelectedIndexChanged, Sub() Recalculate()
        Next
        AddHandler txtWanted.TextChanged, Sub() Recalculate()
        cmbBandwidth.SelectedItem = "8"
        cmbConstellation.SelectedItem = "64-QAM"
        cmbCodeRate.SelectedItem = "2/3"
        cmbGuard.SelectedItem = "1/4"
        Application.Run(form)
    End Sub

End Module
