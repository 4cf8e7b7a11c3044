''' <summary>Jobs 15 to 25, on the form after Analyse has run on Db.Cycle.</summary>
<TestFixture>
Public Class AnalysisTests
    Inherits FormTest

    <SetUp>
    Public Sub Analyse()
        ' Each test starts from one full cycle that has already been analysed. Shown is cleared
        ' afterwards, so a test sees only the messages raised by its own clicks.
        Db.AddReadings(Db.Cycle)
        form.TextBox14.Text = "340"
        Ui.Click(form.Button28)
        Ui.Shown.Clear()
    End Sub

    <TearDown>
    Public Sub NoErrors()
        ' Any error that Ui caught during the test fails it, even if every assertion passed.
        Assert.That(Ui.Errors, [Is].Empty)
    End Sub

    ''' <summary>
    ''' Reads count cells from column first on and parses them with CDbl, so the parse follows the
    ''' current culture.
    ''' </summary>
    Private Shared Function Numbers(item As ListViewItem, first As Integer, count As Integer) As Double()
        Return Cells(item, first, count).Select(Function(s) CDbl(s)).ToArray()
    End Function

    ''' <summary>Job 15: the stages in order, the deltas and each phase's first and last reading.</summary>
    <Test>
    Public Sub AnalyseLabelsTheStagesAndFindsEachPhase()
        Dim rows = form.ListView1.Items.Cast(Of ListViewItem)
        Assert.That(rows.Select(Function(r) r.SubItems(6).Text).Distinct(), [Is].EqualTo({"Initial", "Denaturation", "Initial to Annealing", "Annealing",
            "Initial to Extension", "Extension", "Initial to Finishing", "Finishing", "End Point"}))
        ' One delta per row, 17 in all. The first row's delta is 0.
        Assert.That(rows.Select(Function(r) CDbl(r.SubItems(4).Text)), [Is].EqualTo({0, 0, 0.5, 34, 34, 1.5, -20.5, -15, -6, 2, 9, 6, 2, -43, -25, -2, -2}))
        Assert.That(rows.Select(Function(r) CDbl(r.SubItems(5).Text)).Distinct(), [Is].EqualTo({0, 10}))
        ' ListView6 holds each phase's first reading and ListView7 its last: name, temperature,
        ' flux, reading number and time. Denaturation runs from reading 5 to reading 6, one second
        ' apart.
        Assert.That(form.ListView6.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", Cells(i, 0, 5))),
                    [Is].EqualTo({"Denaturation 94 340 5 10:00:04", "Annealing 54 380 9 10:00:08", "Extension 71 410 12 10:00:11", "Finishing 5 440 15 10:00:14"}))
        Assert.That(form.ListView7.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", Cells(i, 0, 5))),
                    [Is].EqualTo({"Denaturation 95.5 350 6 10:00:05", "Annealing 56 390 10 10:00:09", "Extension 73 420 13 10:00:12", "Finishing 3 450 16 10:00:15"}))
    End Sub

    ''' <summary>
    ''' One phase of two readings a second apart: the average is their mean, the spread their
    ''' standard deviation and the error that over the square root of the sample count, 2.
    ''' </summary>
    Private Shared Function Expected(first As Double, last As Double, reference As Double) As Double()
        ' With two samples the mean lies halfway, so the distance from either end to the mean is
        ' their population standard deviation. For 94 and 95.5 this gives average 94.75, spread
        ' 0.75, range 1.5, offset -0.25 from 95 and error 0.75/√2.
        Dim average = (first + last) / 2, spread = Math.Abs(last - average)
        ' The order matches columns 2 to 10: duration 1, highest, lowest, average, spread, range,
        ' offset, error and run 1.
        Return {1, Math.Max(first, last), Math.Min(first, last), average, spread, Math.Abs(last - first), average - reference, spread / Math.Sqrt(2), 1}
    End Function

    ''' <summary>Job 16: duration, extremes, average, spread, offset, error and run of each phase.</summary>
    <Test>
    Public Sub PhaseStatisticsFollowTheHandlersFormulas()
        Dim temperatures = {Expected(94, 95.5, 95), Expected(54, 56, 55), Expected(71, 73, 72), Expected(5, 3, 4)}
        ' For flux the reference is 0, so the expected offset column equals the average.
        Dim fluxes = {Expected(340, 350, 0), Expected(380, 390, 0), Expected(410, 420, 0), Expected(440, 450, 0)}
        For row = 0 To 3
            ' The tolerance absorbs rounding from the division by √2.
            Assert.That(Numbers(form.ListView3.Items(row), 2, 9), [Is].EqualTo(temperatures(row)).Within(0.000000001), "ListView3 row " & row)
            Assert.That(Numbers(form.ListView8.Items(row), 2, 9), [Is].EqualTo(fluxes(row)).Within(0.000000001), "ListView8 row " & row)
        Next
        Assert.That(form.CheckBox1.Checked And form.CheckBox5.Checked And form.CheckBox4.Checked, [Is].True, "|94.75 - 95| < 2, |345 - 340| < 10, |4 - 4| < 2")
        Assert.That(form.CheckBox7.Checked, [Is].False)
    End Sub

    ''' <summary>
    ''' Jobs 15, 16 and 22 on a second cycle, after Reset Tables: the phases are found anew and the
    ''' run is added beside the first, with the summary and its error bars over both runs.
    ''' </summary>
    <Test>
    Public Sub ASecondAnalysisAddsItsRunBesideTheFirst()
        ' Raising reading 6 to 95.5|370 and lowering reading 5 to 90 leaves a single denaturation
        ' sample, reading 6. That is why spread, range and error are 0 and the offset is 95.5 - 95
        ' = 0.5.
        Dim second = Db.Cycle.ToArray()
        second(4) = "90|340"
        second(5) = "95.5|370"
        ' The table holds only the second cycle. Button41 then resets the phase tables before the
        ' second analysis.
        Db.Empty()
        Db.AddReadings(second)
        Ui.Click(form.Button41)
        Ui.Click(form.Button28)
        Assert.That(String.Join(" ", Cells(form.ListView6.Items(0), 0, 99)), [Is].EqualTo("Denaturation 95.5 370 6 10:00:05"))
        Assert.That(String.Join(" ", Cells(form.ListView7.Items(0), 0, 99)), [Is].EqualTo("Denaturation 95.5 370 6 10:00:05"))
        ' Run 1 keeps its denaturation average of 94.75 and run 2 adds 95.5. TextBox7 now shows
        ' the next run number, 3.
        Assert.That(form.ListView10.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", Cells(i, 0, 2))), [Is].EqualTo({"1 94.75", "2 95.5"}))
        Assert.That(form.TextBox7.Text, [Is].EqualTo("3"))
        ' Over the two runs, temperatures 94.75 and 95.5 average 95.125 with spread 0.375, and
        ' fluxes 345 and 370 average 357.5 with spread 12.5. Each standard error is spread/√2.
        Dim se = {0.375 / Math.Sqrt(2), 12.5 / Math.Sqrt(2)}
        Assert.That(Numbers(form.ListView12.Items(0), 2, 6), [Is].EqualTo({95.125, 357.5, 0.375, 12.5, se(0), se(1)}).Within(0.000000001))
        Assert.That(Numbers(form.ListView12.Items(1), 4, 4), [Is].EqualTo({0, 0, 0, 0}), "Annealing is the same in both runs")
        Assert.That(Numbers(form.ListView12.Items(3), 2, 6), [Is].EqualTo({4, 445, 0, 0, 0, 0}), "and so is Finishing")
        Assert.That(Numbers(form.ListView3.Items(0), 6, 4), [Is].EqualTo({0, 0, 0.5, 0}), "one denaturation sample: spread, range, offset, error")
        Assert.That(form.CheckBox1.Checked, [Is].True, "|95.5 - 95| < 2")
        Assert.That(form.CheckBox5.Checked, [Is].False, "|370 - 340| > 10")
        ' An error bar point holds the centre, the centre plus the standard error and the centre
        ' minus it. Point 1 is run 2.
        Assert.That(form.Chart4.Series(0).Points(1).YValues, [Is].EqualTo({95.5, 95.5 + se(0), 95.5 - se(0)}).Within(0.000000001))
        Assert.That(form.Chart3.Series(0).Points(1).YValues, [Is].EqualTo({370, 370 + se(1), 370 - se(1)}).Within(0.000000001))
    End Sub

    ''' <summary>Job 17: Plot charts the rows within the limits and each phase; Refresh redraws without doubling.</summary>
    <Test>
    Public Sub PlotAndRefreshCharts()
        Assert.That(form.Chart1.Series(0).Points.Count, [Is].EqualTo(17))
        Assert.That(form.Chart6.Series(0).Points.Select(Function(p) p.AxisLabel), [Is].EqualTo({"Denaturation(1)", "Annealing(1)", "Extension(1)", "Finishing(1)"}))
        ' Unlike the run charts, the phase chart's bar is the spread (0.75), not the standard
        ' error.
        Assert.That(form.Chart6.Series(0).Points(0).YValues, [Is].EqualTo({94.75, 94.75 + 0.75, 94.75 - 0.75}).Within(0.000000001))
        Assert.That(form.Chart7.Series(1).Points(0).Label, [Is].EqualTo("345.00 mG"))
        ' Lowering the upper temperature limit to 90 drops the two denaturation readings, so 15
        ' points remain. A second refresh that appended instead of redrawing would show more than
        ' 17.
        form.TextBox37.Text = "90"
        Ui.Click(form.Button10)
        Assert.That(form.Chart1.Series(0).Points.Count, [Is].EqualTo(15), "94 and 95.5 are past the upper limit")
        ' The flux chart is not filtered by the temperature limit, so it keeps all 17 points.
        Assert.That(form.Chart2.Series(0).Points.Count, [Is].EqualTo(17))
    End Sub

    ''' <summary>Jobs 18 and 19: Reset Tables keeps the four phase rows; Plot Phases redraws Chart6/Chart7 from them.</summary>
    <Test>
    Public Sub ResetTablesAndPlotPhases()
        ' Column 5 is the phase average. Plot Phases reads the edited table, so 90 appears in the
        ' label.
        form.ListView3.Items(0).SubItems(5).Text = "90"
        Ui.Click(form.Button20)
        Assert.That(form.Chart6.Series(1).Points.Select(Function(p) p.Label), [Is].EqualTo({"90.00°C", "55.00°C", "72.00°C", "4.00°C"}))
        Assert.That(form.Chart7.Series(0).Points.Count, [Is].EqualTo(4))
        Ui.Click(form.Button41)
        For Each list In {form.ListView3, form.ListView8}
            Assert.That(list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", Cells(i, 0, 99))),
                        [Is].EqualTo({"1 Denaturation", "2 Annealing", "3 Extension", "4 Finishing"}))
        Next
    End Sub

    ''' <summary>
    ''' Jobs 22 to 25: Add Run and Add Run and Plot append the phase averages and recompute the
    ''' summary; Plot Runs and Clear Run Charts; Clear Runs; Load from Runs.
    ''' </summary>
    <Test>
    Public Sub RunsAreAddedSummarisedPlottedClearedAndLoaded()
        ' The setup's analysis has already added run 1, so the next run number is 2.
        Assert.That(Cells(form.ListView10.Items(0), 0, 5), [Is].EqualTo({"1", "94.75", "55", "72", "4"}))
        Assert.That(form.TextBox7.Text, [Is].EqualTo("2"))
        Ui.Click(form.Button37)
        Assert.That(Ui.Shown, [Is].EqualTo({"there is no additional data"}))

        ' Only the tables are edited, so Add Run takes run 2 from these cells: denaturation 104.75
        ' °C and 365, finishing 6 °C.
        form.ListView3.Items(0).SubItems(5).Text = "104.75"
        form.ListView8.Items(0).SubItems(5).Text = "365"
        form.ListView3.Items(3).SubItems(5).Text = "6"
        Ui.Click(form.Button11)
        Assert.That(Cells(form.ListView10.Items(1), 0, 5), [Is].EqualTo({"2", "104.75", "55", "72", "6"}))
        Assert.That(form.TextBox7.Text, [Is].EqualTo("3"))
        ' 94.75 and 104.75 average 99.75 with spread 5. 345 and 365 average 355 with spread 10.
        Assert.That(Numbers(form.ListView12.Items(0), 2, 6), [Is].EqualTo({99.75, 355, 5, 10, 5 / Math.Sqrt(2), 10 / Math.Sqrt(2)}).Within(0.000000001))
        Assert.That(Numbers(form.ListView12.Items(1), 2, 6), [Is].EqualTo({55, 385, 0, 0, 0, 0}))
        ' Finishing 4 and 6 average 5 with spread 1, while its flux stays at 445 in both runs.
        Assert.That(Numbers(form.ListView12.Items(3), 2, 6), [Is].EqualTo({5, 445, 1, 0, 1 / Math.Sqrt(2), 0}).Within(0.000000001))

        ' The edited tables are still in place, so Add Run and Plot adds run 3 with the same
        ' values as run 2.
        Ui.Click(form.Button37)
        Assert.That(form.ListView11.Items.Count, [Is].EqualTo(3))
        Assert.That(form.TextBox7.Text, [Is].EqualTo("4"))
        ' One run at 94.75 and two at 104.75. Finishing becomes (4 + 6 + 6) / 3 = 16/3.
        Assert.That(Numbers(form.ListView12.Items(0), 2, 2), [Is].EqualTo({(94.75 + 2 * 104.75) / 3, (345 + 2 * 365) / 3}).Within(0.000000001))
        Assert.That(Numbers(form.ListView12.Items(3), 2, 1), [Is].EqualTo({16 / 3}).Within(0.000000001))
        Assert.That(form.Chart4.Series(0).Points.Count, [Is].EqualTo(3), "each run once")
        ErrorBarsAreThePhasesStandardErrors()
        ' A fourth run with the same values gives (94.75 + 3 × 104.75) / 4.
        Ui.Click(form.Button11)
        Assert.That(Numbers(form.ListView12.Items(0), 2, 2), [Is].EqualTo({(94.75 + 3 * 104.75) / 4, (345 + 3 * 365) / 4}).Within(0.000000001))

        For Each choice In {"Temperature vs Thermal Phase", "Flux Magnetic vs Thermal Phase", "All"}
            form.ComboBox9.Text = choice
            Ui.Click(form.Button15)
            ' Series 0 and 4 together hold 8 points on a plotted chart, 4 runs each. A chart that
            ' was not chosen holds none.
            Assert.That({form.Chart4, form.Chart3}.Select(Function(c) c.Series(0).Points.Count + c.Series(4).Points.Count),
                        [Is].EqualTo(If(choice = "All", {8, 8}, If(choice.StartsWith("Temperature"), {8, 0}, {0, 8}))), choice)
        Next
        ErrorBarsAreThePhasesStandardErrors()
        Ui.Click(form.Button23)
        ' Clear Run Charts empties every series of both run charts.
        Assert.That(form.Chart4.Series.Concat(form.Chart3.Series).Sum(Function(s) s.Points.Count), [Is].EqualTo(0))

        Ui.Click(form.Button5)
        ' The first three boxes take the denaturation averages of temperature and flux and the
        ' temperature spread. TextBox63 gets the finishing average after four runs, (4 + 6 + 6 +
        ' 6) / 4 = 5.5.
        Assert.That({form.TextBox60, form.TextBox69, form.TextBox14, form.TextBox63}.Select(Function(t) t.Text),
                    [Is].EqualTo({form.ListView12.Items(0).SubItems(2).Text, form.ListView12.Items(0).SubItems(4).Text, form.ListView12.Items(0).SubItems(3).Text, "5.5"}))

        ' Clear Runs zeroes the summary. The next Add Run restarts at run 1 with the values still
        ' in the tables, 104.75.
        Ui.Click(form.Button16)
        Assert.That(form.ListView10.Items.Count + form.ListView11.Items.Count, [Is].EqualTo(0))
        Assert.That(form.ListView12.Items.Cast(Of ListViewItem).SelectMany(Function(i) Cells(i, 2, 99)).Distinct(), [Is].EqualTo({"0"}))
        Ui.Click(form.Button11)
        Assert.That(Cells(form.ListView10.Items(0), 0, 2), [Is].EqualTo({"1", "104.75"}))
        Assert.That(form.TextBox7.Text, [Is].EqualTo("2"))
    End Sub

    ''' <summary>Run 2's denaturation point: its bar is the phase's standard error, temperature (column 6) or flux (7).</summary>
    Private Sub ErrorBarsAreThePhasesStandardErrors()
        ' Each tuple gives the chart, run 2's denaturation average and the summary column for its
        ' standard error: 6 for temperature, 7 for flux.
        For Each bar In {(form.Chart4, 104.75, 6), (form.Chart3, 365.0, 7)}
            Dim se = CDbl(form.ListView12.Items(0).SubItems(bar.Item3).Text)
            ' A positive error keeps the bar check from passing with zero-height bars.
            Assert.That(se, [Is].GreaterThan(0))
            Assert.That(bar.Item1.Series(0).Points(1).YValues, [Is].EqualTo({bar.Item2, bar.Item2 + se, bar.Item2 - se}).Within(0.000000001), bar.Item1.Name)
        Next
    End Sub

    Private Shared Function Saved(export As Button, excel As Boolean) As String()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & If(excel, ".tsv", ".txt"))
        Environment.SetEnvironmentVariable("WORKBENCH_EXCEL_OUT", file)
        Ui.SavePath = file
        Ui.Click(export)
        ' Pumping gives the form time to finish writing before the file is read.
        Ui.Pump(300)
        ' CRLF is listed before LF so a Windows line ending splits once, and text or sheet output
        ' match whichever ending was written.
        Return IO.File.ReadAllText(file).Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    Private Shared Function Joined(list As ListView, separator As String, count As Integer) As String()
        Dim head = String.Join(separator, list.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        ' The header line is followed by the first count rows, each row joined over every column.
        Return {head}.Concat(list.Items.Cast(Of ListViewItem).Take(count).Select(Function(i) String.Join(separator, Cells(i, 0, list.Columns.Count)))).ToArray()
    End Function

    ''' <summary>Job 20: the readings to a text file (nothing when the dialog is cancelled) and to a sheet.</summary>
    <Test>
    Public Sub ExportTheReadings()
        Dim text = Saved(form.Button21, False)
        Assert.That(text(0), [Is].EqualTo("No | Time | Temperature | Magnetization | dT | dM | Stage"))
        ' Each row writes only its first four cells, although the header names seven columns.
        Assert.That(text.Skip(1).Take(17), [Is].EqualTo(form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" | ", Cells(i, 0, 4)))))
        Assert.That(text(1), [Is].EqualTo("1 | 10:00:00 | 25 | 300"))
        ' A cancelled dialog must leave the number of files in the working directory unchanged.
        Dim before = IO.Directory.GetFiles(".").Length
        Ui.SavePath = Nothing
        Ui.Click(form.Button21)
        Assert.That(IO.Directory.GetFiles(".").Length, [Is].EqualTo(before))
        ' 18 lines: the header and all 17 rows.
        Assert.That(Saved(form.Button29, True).Take(18), [Is].EqualTo(Joined(form.ListView1, vbTab, 17)))
    End Sub

    ''' <summary>Job 21: both phase tables to a text file, and to a sheet from rows 1 and 7.</summary>
    <Test>
    Public Sub ExportThePhaseTables()
        Dim text = Saved(form.Button42, False)
        ' 13 lines: a title, a blank, the ListView3 header and three rows, then a blank, a title,
        ' the ListView8 header and three rows, and an empty last line.
        Assert.That(text.Take(13), [Is].EqualTo({"Temperature Calibration Data", " "}.Concat(Joined(form.ListView3, " | ", 3)).
            Concat({" ", "Magnetization Calibration Data"}).Concat(Joined(form.ListView8, " | ", 3)).Concat({""})))
        Dim sheet = Saved(form.Button40, True)
        Assert.That(sheet.Take(5), [Is].EqualTo(Joined(form.ListView3, vbTab, 4)))
        Assert.That(sheet.Skip(6).Take(5), [Is].EqualTo(Joined(form.ListView8, vbTab, 4)))
    End Sub
End Class
