<TestFixture>
Public Class DatabaseTests
    Inherits FormTest

    ''' <summary>Job 2: Connect, with the right password and a wrong one.</summary>
    <Test>
    Public Sub ConnectReportsSuccessOrTheConnectorsMessage()
        form.Button2.PerformClick()
        Ui.Pump(100)
        Db.Login(form, "wrong")
        form.Button2.PerformClick()
        Ui.Pump(100)
        Assert.That(Ui.Shown(0), [Is].EqualTo("Connection Successfull"))
        Assert.That(Ui.Shown(1), Does.Contain("Access denied for user 'workbench'"))
    End Sub

    ''' <summary>Job 3: Load Table shows the Temperature rows in the grid.</summary>
    <Test>
    Public Sub LoadTableShowsTheRows()
        Db.AddReadings("25|300", "26|310")
        Ui.Click(form.Button3)
        Assert.That(form.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(2).Value).ToArray(),
                    [Is].EqualTo({"25", "26"}))
    End Sub

    ''' <summary>Job 4: Insert saves the typed row; a bad number gets the server's message and no row.</summary>
    <Test>
    Public Sub InsertSavesTheRowOrShowsTheServersMessage()
        form.TextBox4.Text = "7" : form.TextBox3.Text = "10:00:07" : form.TextBox5.Text = "94.5" : form.TextBox34.Text = "350"
        Ui.Click(form.Button4)
        Assert.That(Ui.Shown.Last(), [Is].EqualTo("Data Saved"))
        Assert.That(Db.Execute("SELECT CONCAT_WS('|', Nomor, Waktu, Temperature, Magnetization) FROM Temperature"), [Is].EqualTo("7|10:00:07|94.5|350"))
        form.TextBox4.Text = "seven"
        Ui.Click(form.Button4)
        Assert.That(Ui.Shown.Last(), Does.Contain("Incorrect integer value"))
        Assert.That(Db.Count("Temperature"), [Is].EqualTo(1))
    End Sub

    ''' <summary>Job 5: Delete Table Data empties Temperature.</summary>
    <Test>
    Public Sub DeleteTableDataEmptiesTemperature()
        Db.AddReadings("25|300")
        Ui.Click(form.Button6)
        Assert.That(Ui.Shown.Last(), [Is].EqualTo("Previous data deleted"))
        Assert.That(Db.Count("Temperature"), [Is].EqualTo(0))
    End Sub

    ''' <summary>Job 9: Save Config keeps one Config row per ListView5 row; Delete Config empties both.</summary>
    <Test>
    Public Sub SaveAndDeleteConfig()
        Ui.Click(form.Button39)
        Ui.Click(form.Button13)
        Ui.Click(form.Button13)
        Assert.That(Db.Count("Config"), [Is].EqualTo(10))
        Assert.That(Db.Execute("SELECT Codes FROM Config WHERE Config = 'Temperature Upper Limit'"), [Is].EqualTo("120"))
        Ui.Click(form.Button14)
        Assert.That(Db.Count("Config"), [Is].EqualTo(0))
        Assert.That(form.ListView5.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).Distinct(), [Is].EqualTo({""}))
        Db.Login(form, "wrong")
        Ui.Click(form.Button13)
        Assert.That(Ui.Shown.Last(), Does.Contain("Access denied for user 'workbench'"))
    End Sub

    ''' <summary>
    ''' Jobs 11 and 12: slave calibration needs a written configuration; started, it saves Config,
    ''' empties Temperature and re-analyses the table on each Timer2 tick, empty or holding part of a
    ''' cycle at first; Stop saves it again "OFF".
    ''' </summary>
    <Test>
    Public Sub SlaveCalibrationRunsOnTimer2AndStopSavesTheConfigurationOff()
        form.ComboBox1.Text = "Slave Calibration"
        Ui.Click(form.Button17)
        Assert.That(Ui.Shown.Last(), [Is].EqualTo("Configuration is empty"))
        Assert.That(form.Timer2.Enabled, [Is].False)

        Db.AddReadings("25|300")
        Ui.Click(form.Button39)
        Ui.Click(form.Button17)
        Assert.That(Db.Count("Config"), [Is].EqualTo(10))
        Assert.That(Db.Count("Temperature"), [Is].EqualTo(0))
        Ui.Pump(1300)
        Assert.That(form.Timer2.Enabled, [Is].True)
        Assert.That(Ui.Errors, [Is].Empty)

        Db.AddReadings(Db.Cycle.Take(7).ToArray())
        Ui.Pump(1100)
        Assert.That(form.ListView1.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(6).Text).Distinct(), [Is].EqualTo({"Initial", "Denaturation", "Initial to Annealing"}))
        Db.AddReadings(Db.Cycle.Skip(7).ToArray())
        Ui.Pump(1100)
        Assert.That(form.ListView1.Items(16).SubItems(6).Text, [Is].EqualTo("End Point"))
        Assert.That(form.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow), [Is].EqualTo(Db.Cycle.Length))
        Assert.That(Enumerable.Range(0, 3).Select(Function(r) form.ListView3.Items(r).SubItems(3).Text & " " & form.ListView8.Items(r).SubItems(3).Text),
                    [Is].EqualTo({"95.5 350", "56 390", "73 420"}), "each phase's highest temperature and flux")

        Ui.Click(form.Button8)
        Assert.That(form.Timer2.Enabled, [Is].False)
        Assert.That(Db.Count("Config"), [Is].EqualTo(20))
        Assert.That(Db.Execute("SELECT GROUP_CONCAT(Codes) FROM Config WHERE Config = 'Status'"), [Is].EqualTo("ON,OFF"))
        Assert.That(Ui.Errors, [Is].Empty)
    End Sub

    ''' <summary>
    ''' Job 15 on readings that hold no full cycle yet, with a blank and a null reading among them: the
    ''' rows it has are labelled and the form runs on; a wrong password gets the connector's message.
    ''' </summary>
    <Test>
    Public Sub AnalyseOnAPartialCycleLabelsTheRowsItHas()
        Db.AddReadings("25|300", "26|301", "|", "94|340", "95|345")
        Db.Execute("INSERT INTO Temperature VALUES (6, '10:00:05', NULL, '350')")
        Db.Login(form, "wrong")
        Ui.Click(form.Button28)
        Assert.That(Ui.Shown.Last(), Does.Contain("Access denied for user 'workbench'"))
        Db.Login(form)
        Ui.Click(form.Button28)
        Assert.That(form.ListView1.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(6).Text), [Is].EqualTo({"Initial", "Initial", "Denaturation", "Denaturation"}))
        Assert.That(form.Visible, [Is].True)
    End Sub
End Class
