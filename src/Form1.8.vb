' Records repeated runs of per-phase temperature and magnetic flux readings, summarises them per
' phase and plots them. The add-run handler copies column 5 of ListView3 and ListView8 into a new
' row of ListView10 and ListView11. It then recomputes each phase's mean, population standard
' deviation and standard error into ListView12. The plot handler reads those tables back and draws
' each phase with its standard error, temperature into Chart4 and flux into Chart3, while the
' reset handler empties the run tables and zeroes the summary. A zero finishing-phase mean in
' ListView12 row 3 means the runs have three phases instead of four, and this decides which chart
' series are cleared and filled.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text here picks which chart the plot handler fills: the temperature text fills Chart4,
    ''' the flux text fills Chart3, and "All" fills both. Any other text leaves both charts cleared.
    ''' </summary>
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox

    Private Sub Button15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        ' Any failure, such as non-numeric text or a missing row, ends plotting silently and keeps
        ' the points added so far.
        Try
            Dim n1, n2 As Integer
            ' The finishing-phase mean decides the phase count. A mean of 0 gives three phases:
            ' series 0 to 2 get error values and series 4 to 6 get labelled readings. Any other
            ' mean gives four phases: series 0 to 3 and 4 to 7. Text = 0 compares the text as a
            ' number.
            If ListView12.Items(3).SubItems(2).Text = 0 Then
                n1 = 2
                n2 = 6
            Else
                n1 = 3
                n2 = 7
            End If

            For row = 1 To n1 + 1
                Chart4.Series(row - 1).Points.Clear()
                Chart3.Series(row - 1).Points.Clear()
            Next
            ' Starting at 4 clears series 3 onward, so series 3 is emptied even for three phases,
            ' where nothing refills it.
            For row = 4 To n2 + 1
                Chart4.Series(row - 1).Points.Clear()
                Chart3.Series(row - 1).Points.Clear()


            Next

            If ComboBox9.Text = "Temperature vs Thermal Phase" Or ComboBox9.Text = "All" Then
                ' Series 0 to n1 take one point per run: X is the run number from column 0 and Y
                ' is the phase reading from column column + 1.
                For column = 0 To n1
                    For x = 1 To ListView10.Items.Count
                        Chart4.Series(column).SmartLabelStyle.MinMovingDistance = 25
                        ' Three Y values per point: the reading, reading plus and reading minus
                        ' column 6 of ListView12, the temperature standard error of the phase's
                        ' summary row; the flux chart below takes column 7.
                        Chart4.Series(column).Points.AddXY(ListView10.Items(x - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(x - 1).SubItems(column + 1).Text.ToString), CDbl(ListView10.Items(x - 1).SubItems(column + 1).Text.ToString) + CDbl(ListView12.Items(column).SubItems(6).Text.ToString), CDbl(ListView10.Items(x - 1).SubItems(column + 1).Text.ToString) - CDbl(ListView12.Items(column).SubItems(6).Text.ToString))
                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature" & "(" & Chr(176) & "C)"
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        ' NaN limits let the chart scale X automatically, while the Y limits come
                        ' from the text of TextBox17 (minimum) and TextBox18 (maximum) converted
                        ' to numbers; these settings are reapplied for every point.
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text

                    Next
                Next
                ' Series 4 onward repeat the same readings as labelled points, with series column
                ' reading column column - 3: series 5 reads column 2, the annealing reading.
                For column = 4 To n2
                    For x = 1 To ListView10.Items.Count
                        Chart4.Series(column).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.No
                        Chart4.Series(column).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Chart4.Series(column).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                        Chart4.Series(column).Points.AddXY(ListView10.Items(x - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(x - 1).SubItems(column - 3).Text))
                        ' Points(x - 1) is the point just added, because the series was cleared
                        ' above and gains one point per run, in order.
                        Chart4.Series(column).Points(x - 1).Label = FormatNumber(CDbl(ListView10.Items(x - 1).SubItems(column - 3).Text.ToString), 2) & Chr(176) & "C"
                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature" & "(" & Chr(176) & "C)"
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text

                    Next
                Next
            End If

         ' The flux chart mirrors the temperature chart but uses ListView11, takes the standard
         ' error from column 7, takes its Y limits from TextBox55 (minimum) and TextBox54
         ' (maximum), and labels points in "mG"; no Y title is set here.
         If ComboBox9.Text = "Flux Magnetic vs Thermal Phase" Or ComboBox9.Text = "All" Then

            For column = 0 To n1
                    For x = 1 To ListView11.Items.Count
                        Chart3.Series(column).SmartLabelStyle.MinMovingDistance = 25
                        Chart3.Series(column).Points.AddXY(ListView11.Items(x - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(x - 1).SubItems(column + 1).Text.ToString), CDbl(ListView11.Items(x - 1).SubItems(column + 1).Text.ToString) + CDbl(ListView12.Items(column).SubItems(7).Text.ToString), CDbl(ListView11.Items(x - 1).SubItems(column + 1).Text.ToString) - CDbl(ListView12.Items(column).SubItems(7).Text.ToString))

                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox54.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox55.Text

                    Next
                Next
                For column = 4 To n2
                    For x = 1 To ListView11.Items.Count
                        Chart3.Series(column).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.No
                        Chart3.Series(column).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Chart3.Series(column).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                        Chart3.Series(column).Points.AddXY(ListView11.Items(x - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(x - 1).SubItems(column - 3).Text))
                        Chart3.Series(column).Points(x - 1).Label = FormatNumber(CDbl(ListView11.Items(x - 1).SubItems(column - 3).Text.ToString), 2) & "mG"
                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox54.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox55.Text
                    Next
                Next
         End If

        Catch exception As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds one run and recomputes the ListView12 summary from every run so far. Each step sits in
    ''' its own Try, so a failure in one still lets the later steps run.
    ''' </summary>
    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim extensionTemp As Double = 0
        Dim extensionFlux As Double = 0

        Dim x As Integer
        Try

            ' The new row's text is the run number from TextBox7, and the row is then addressed as
            ' item TextBox7 - 1, so the counter must equal the row count plus one. Row y of
            ' ListView3 supplies phase y's reading from its column 5, which lands at subitem y +
            ' 1.
            ListView10.Items.Add(TextBox7.Text)
            For y = 0 To ListView3.Items.Count - 1
                ListView10.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView3.Items(y).SubItems(5).Text)
            Next
        Catch ex As Exception
        End Try

        Try
            ListView11.Items.Add(TextBox7.Text)
            For y = 0 To ListView8.Items.Count - 1
                ListView11.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView8.Items(y).SubItems(5).Text)
            Next
            ' Only the flux block advances the counter, after both new rows are filled.
            TextBox7.Text = Val(TextBox7.Text) + 1
        Catch ex As Exception
        End Try



        Dim fluxDeviation As Double = 0
        Dim tempDeviation As Double = 0

        Dim denaturationTemp As Double = 0
        Dim denaturationFlux As Double = 0

        Dim annealingTemp As Double = 0
        Dim annealingFlux As Double = 0

        Dim finishingTemp As Double = 0
        Dim finishingFlux As Double = 0

        Try
            ' On every click, each row gets one extra "0" subitem per column, so subitems 2 to 7
            ' exist before they are written. Existing values keep their places, and the rows grow
            ' longer with each run.
            For row = 1 To ListView12.Items.Count
                For column = 1 To ListView12.Columns.Count
                    ListView12.Items(row - 1).SubItems.Add(0)
                Next
            Next

            ' The loop's first pass replaces these with the first run's readings, because the old
            ' value is multiplied by 0. With no runs, these reads throw and the means and
            ' deviations are skipped.
            denaturationTemp = ListView10.Items(0).SubItems(1).Text
            denaturationFlux = ListView11.Items(0).SubItems(1).Text
            annealingTemp = ListView10.Items(0).SubItems(2).Text
            annealingFlux = ListView11.Items(0).SubItems(2).Text
            extensionTemp = ListView10.Items(0).SubItems(3).Text
            extensionFlux = ListView11.Items(0).SubItems(3).Text
            finishingTemp = ListView10.Items(0).SubItems(4).Text
            finishingFlux = ListView11.Items(0).SubItems(4).Text

            For run = 0 To ListView10.Items.Count - 1

                ' String + Double adds numerically. Each pass folds the next reading into the mean
                ' of the readings of the runs before it: readings 10, 20 and 30 give 10, 15, then 20.
                denaturationTemp = (ListView10.Items(run).SubItems(1).Text + denaturationTemp * run) / (run + 1)
                denaturationFlux = (ListView11.Items(run).SubItems(1).Text + denaturationFlux * run) / (run + 1)
                annealingTemp = (ListView10.Items(run).SubItems(2).Text + annealingTemp * run) / (run + 1)
                annealingFlux = (ListView11.Items(run).SubItems(2).Text + annealingFlux * run) / (run + 1)
                extensionTemp = (ListView10.Items(run).SubItems(3).Text + extensionTemp * run) / (run + 1)
                extensionFlux = (ListView11.Items(run).SubItems(3).Text + extensionFlux * run) / (run + 1)
                finishingTemp = (ListView10.Items(run).SubItems(4).Text + finishingTemp * run) / (run + 1)
                finishingFlux = (ListView11.Items(run).SubItems(4).Text + finishingFlux * run) / (run + 1)



            Next

            ' One mean per phase, rows 0 to 3.
            ListView12.Items(0).SubItems(2).Text = denaturationTemp
            ListView12.Items(0).SubItems(3).Text = denaturationFlux
            ListView12.Items(1).SubItems(2).Text = annealingTemp
            ListView12.Items(1).SubItems(3).Text = annealingFlux
            ListView12.Items(2).SubItems(2).Text = extensionTemp
            ListView12.Items(2).SubItems(3).Text = extensionFlux
            ListView12.Items(3).SubItems(2).Text = finishingTemp
            ListView12.Items(3).SubItems(3).Text = finishingFlux

            ' Row i uses reading column i + 1. A three-phase run holds 0 in the fourth column, so
            ' row 3's mean is 0.
            For i = 0 To 3
                tempDeviation = 0
                fluxDeviation = 0
                ' Each pass adds, under the root, the squared distance from the phase mean divided
                ' by the run count, so the result is the population standard deviation. Readings
                ' 10 and 30 with mean 20 give sqrt(50), then sqrt(50 + 50) = 10. The flux sum also
                ' divides by ListView10's count.
                For x = 0 To ListView10.Items.Count - 1
                    tempDeviation = Math.Sqrt(((Math.Pow(ListView10.Items(x).SubItems(i + 1).Text - ListView12.Items(i).SubItems(2).Text, 2)) / ListView10.Items.Count) + (Math.Pow((tempDeviation), 2)))
                    fluxDeviation = Math.Sqrt(((Math.Pow((ListView11.Items(x).SubItems(i + 1).Text - ListView12.Items(i).SubItems(3).Text), 2)) / ListView10.Items.Count) + (Math.Pow((fluxDeviation), 2)))
                Next

                ListView12.Items(i).SubItems(4).Text = tempDeviation
                ListView12.Items(i).SubItems(5).Text = fluxDeviation

            Next
        Catch ex As Exception

        End Try



        Try
            ' Columns 6 and 7 get the standard error, which is the deviation divided by the square
            ' root of the run count: a deviation of 10 over 4 runs gives 5. Rows 0 to 4 are
            ' visited, and a failure at any row ends the loop with the earlier rows kept.
            For y = 1 To 5
                ListView12.Items(y - 1).SubItems(6).Text = (ListView12.Items(y - 1).SubItems(4).Text) / (Math.Sqrt(ListView10.Items.Count))
                ListView12.Items(y - 1).SubItems(7).Text = (ListView12.Items(y - 1).SubItems(5).Text) / (Math.Sqrt(ListView11.Items.Count))
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Empties both run tables and zeroes the summary so that runs can be collected afresh.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ListView10.Items.Clear()
        ListView11.Items.Clear()
        ' The next run added is run 1 again, the first row of the emptied tables.
        TextBox7.Text = 1
        For row = 1 To ListView12.Items.Count
            ' Columns 0 and 1, which hold the row labels, keep their text.
            ListView12.Items(row - 1).SubItems(0).Text = ListView12.Items(row - 1).SubItems(0).Text
            ListView12.Items(row - 1).SubItems(1).Text = ListView12.Items(row - 1).SubItems(1).Text
            ' Every value cell the row holds is zeroed. Zeroing the mean in row 3 makes the plot
            ' handlers use three phases until it is set again.
            For column1 = 2 To ListView12.Items(row - 1).SubItems.Count - 1
                ListView12.Items(row - 1).SubItems(column1).Text = 0
            Next
        Next
    End Sub

    ''' <summary>
    ''' Clears the same chart series the plot handler would fill, using the same phase-count rule,
    ''' and plots nothing.
    ''' </summary>
    Private Sub Button23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim n1, n2 As Integer
        ' Before any run the summary row holds no mean, which counts as three phases.
        If ListView12.Items(3).SubItems.Count < 3 OrElse ListView12.Items(3).SubItems(2).Text = 0 Then
            n1 = 2
            n2 = 6
        Else
            n1 = 3
            n2 = 7
        End If

        For row = 1 To n1 + 1
            Chart4.Series(row - 1).Points.Clear()
            Chart3.Series(row - 1).Points.Clear()
        Next
        ' Like the plot handler, this clears series 3 even for three phases.
        For row = 4 To n2 + 1
            Chart4.Series(row - 1).Points.Clear()
            Chart3.Series(row - 1).Points.Clear()
        Next

    End Sub



End Class
