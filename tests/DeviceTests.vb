<TestFixture>
Public Class DeviceTests
    Inherits FormTest

    <TearDown>
    Public Sub StopDevice()
        Device.Stop()
    End Sub

    Private Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", Cells(i, 2, 99))).ToArray()
    End Function

    ''' <summary>Job 6: Scan Ports lists the device's port and selects the first port found.</summary>
    <Test>
    Public Sub ScanPortsListsTheDevice()
        Device.Start("25|300")
        Ui.Click(form.Button35)
        Assert.That(form.CmbScanPort.Items, Does.Contain("/dev/ttyUSB0"))
        Assert.That(form.CmbScanPort.SelectedIndex, [Is].EqualTo(0))
    End Sub

    ''' <summary>Job 7: Clear Port and Clear Fields empty their boxes.</summary>
    <Test>
    Public Sub ClearPortAndClearFieldsEmptyTheirBoxes()
        form.CmbBaud.SelectedItem = "9600"
        Ui.Click(form.Button36)
        Assert.That(form.CmbBaud.Text, [Is].Empty)
        form.ComboBox11.Text = "Magnetic (mG)"
        Ui.Click(form.Button1)
        Assert.That({form.TextBox37, form.TextBox44, form.TextBox36, form.TextBox43, form.TextBox28, form.TextBox10}.Select(Function(t) t.Text).Concat({form.ComboBox11.Text}).Distinct(), [Is].EqualTo({""}))
    End Sub

    ''' <summary>Job 8: Write Config fills ListView5's column 2 in its fixed row order.</summary>
    <Test>
    Public Sub WriteConfigFillsListView5()
        form.CmbBaud.SelectedItem = "19200"
        form.ComboBox11.Text = "Temperature (Deg C)"
        form.TextBox10.Text = "3"
        Ui.Click(form.Button39)
        Assert.That(form.ListView5.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text),
                    [Is].EqualTo({"", "19200", "OFF", "120", "1000", "0", "0", "Temperature (Deg C)", "100", "3"}))
    End Sub

    ''' <summary>
    ''' Job 10: in master mode each reading within the limits becomes a row, a database row and a
    ''' point on both charts; one outside is dropped; one past the alarm limit stops both timers.
    ''' </summary>
    <Test>
    Public Sub MasterModeKeepsReadingsWithinTheLimitsUntilOverheating()
        Device.Start("25.5|300", "0|300", "95|310", "101|320", "30|330")
        Device.Configure(form, "Temperature (Deg C)")
        form.ComboBox1.Text = "Master Calibration"
        Ui.Click(form.Button17)
        Device.WaitFor(Function() Ui.Shown.Contains("Overheating occured"), 20)
        Assert.That(form.Timer1.Enabled Or form.Timer2.Enabled, [Is].False)
        Assert.That(Rows(form.ListView1), [Is].EqualTo({"25.5 300", "95 310"}))
        Assert.That(Db.Execute("SELECT GROUP_CONCAT(Temperature ORDER BY Nomor) FROM Temperature"), [Is].EqualTo("25.5,95"))
        Assert.That(form.Chart1.Series(0).Points.Select(Function(p) p.YValues(0)), [Is].EqualTo({25.5, 95}))
        Assert.That(form.Chart2.Series(0).Points.Select(Function(p) p.YValues(0)), [Is].EqualTo({300, 310}))
        Assert.That(form.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow), [Is].EqualTo(2))
    End Sub

    ''' <summary>Job 10: a magnetization past the alarm limit raises the flux alarm.</summary>
    <Test>
    Public Sub MasterModeStopsOnOverMagneticFlux()
        Device.Start("25|150")
        Device.Configure(form, "Magnetic (mG)")
        form.ComboBox1.Text = "Master Calibration"
        Ui.Click(form.Button17)
        Device.WaitFor(Function() Ui.Shown.Contains("Over Magnetic flux"), 10)
        Assert.That(form.Timer1.Enabled, [Is].False)
        Assert.That(form.ListView1.Items.Count, [Is].EqualTo(0))
    End Sub

    ''' <summary>Jobs 12 and 26: a tick shows the time; Stop in master mode stops Timer1 and closes the port.</summary>
    <Test>
    Public Sub StopStopsTimer1AndClosesThePort()
        Device.Start("25|300", "26|300")
        Device.Configure(form, "Temperature (Deg C)")
        form.ComboBox1.Text = "Master Calibration"
        Ui.Click(form.Button17)
        Device.WaitFor(Function() form.SerialPort1.IsOpen, 5)
        Assert.That(form.Label57.Text, Does.Match("^\d\d:\d\d:\d\d  (AM|PM)$"))
        Ui.Click(form.Button8)
        Assert.That(form.Timer1.Enabled, [Is].False)
        Assert.That(form.SerialPort1.IsOpen, [Is].False)
    End Sub

    ''' <summary>Job 13: Send 0 and Send 1 reach the device.</summary>
    <Test>
    Public Sub SendZeroAndOneReachTheDevice()
        Dim log = Device.Start("25|300")
        Device.Configure(form, "Temperature (Deg C)")
        Ui.Click(form.Button26)
        Ui.Click(form.Button27)
        Device.WaitFor(Function() IO.File.ReadAllText(log).Length = 2, 5)
        Assert.That(IO.File.ReadAllText(log), [Is].EqualTo("01"))
    End Sub

    ''' <summary>Job 14: Clear empties ListView1, and so does Start in the "Clear data" mode, without polling.</summary>
    <Test>
    Public Sub ClearEmptiesTheReadings()
        form.ListView1.Items.Add("1")
        Ui.Click(form.Button18)
        Assert.That(form.ListView1.Items.Count, [Is].EqualTo(0))
        form.ListView1.Items.Add("1")
        form.ComboBox1.Text = "Clear data"
        Ui.Click(form.Button17)
        Assert.That(form.ListView1.Items.Count, [Is].EqualTo(0))
        Assert.That(form.Timer1.Enabled, [Is].False)
        Assert.That(form.ListView5.Items(2).SubItems(2).Text, [Is].EqualTo("Clear"))
    End Sub
End Class
