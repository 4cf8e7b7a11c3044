' Computes statistics for one run of phases, files them as a new run row, then aggregates all runs
' and redraws the charts and tolerance boxes, all in the Button43 click handler. ListView6 gives
' each phase's start and ListView7 its end: column 4 holds an h:m:s time and column 3 a 1-based
' ListView1 row. ListView1 columns 2 and 3 feed ListView3 and ListView8, whose phase averages
' become one row of ListView10 and ListView11, numbered by TextBox7. ListView12 then holds the
' cross-run mean, deviation and standard error per phase, which Chart4 and Chart3 plot. Each stage
' has its own Try with an empty Catch, so a failure ends only that stage and later stages work on
' whatever the tables hold.
Imports Microsoft.VisualBasic
Imports System.IO.Ports
Imports MySql.Data.MySqlClient
Imports System
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stages run in a fixed order: durations, padding, phase statistics, run rows, cross-run
    ''' statistics, then charts and checks. Each stage reads cells that the stage before it writes.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Try
            ' Series 0 to 7 cover every series index the chart code below uses, so no points from
            ' an earlier click survive.
            For i = 0 To 7
                Chart4.Series(i).Points.Clear()
                Chart3.Series(i).Points.Clear()
            Next

            ' A phase's duration in seconds is its end time minus its start time, and it is
            ' appended as a new cell to the phase's ListView3 and ListView8 rows. Start 00:01:30
            ' and end 00:03:00 give 180 − 90 = 90. The loop counts ListView6 rows but uses the
            ' same index for ListView7, ListView3 and ListView8. A time without three
            ' colon-separated parts, or with a non-numeric part, throws into the Catch, and the
            ' later phases get no duration cell.
            For i = 1 To ListView6.Items.Count
                Dim hr1, min1, sec1 As String
                Dim aryDate_1() As String = Split(ListView7.Items(i - 1).SubItems(4).Text, ":")
                hr1 = aryDate_1(0)
                min1 = aryDate_1(1)
                sec1 = aryDate_1(2)


                Dim hr, min, sec As String
                Dim secondsDt2 As Integer
                Dim aryDate() As String = Split(ListView6.Items(i - 1).SubItems(4).Text, ":")
                hr = aryDate(0)
                min = aryDate(1)
                sec = aryDate(2)

                Dim secondsDt21 As Integer
                secondsDt21 = (CInt(hr1) * 60 * 60) + (CInt(min1) * 60) + CInt(sec1)

                secondsDt2 = (CInt(hr) * 60 * 60) + (CInt(min) * 60) + CInt(sec)
                ' The integer difference goes into SubItems.Add, which stores it as its text.
                ListView3.Items(i - 1).SubItems.Add(secondsDt21 - secondsDt2)
                ListView8.Items(i - 1).SubItems.Add(secondsDt21 - secondsDt2)
            Next

        Catch ex As Exception


        End Try

        ' Pads every phase row with 0 cells, one per ListView3 column, so the fixed indexes 3 to 10
        ' written below and read by the run tables exist. The padded 0 is also the starting value
        ' of the spread.
        For j As Integer = 1 To ListView3.Items.Count
            For i As Integer = 1 To ListView3.Columns.Count
                ListView3.Items(j - 1).SubItems.Add(0)
                ListView8.Items(j - 1).SubItems.Add(0)
            Next
        Next

        Try
            For j As Integer = 1 To ListView3.Items.Count
                ' Column 3 of ListView6 and of ListView7 give the first and last ListView1 rows of the
                ' phase, 1-based and inclusive. A missing row or a non-numeric cell throws into the Catch,
                ' and the phases before it keep their results.
                Dim setD_1 As Integer = ListView6.Items(j - 1).SubItems(3).Text
                Dim setO_1 As Integer = ListView7.Items(j - 1).SubItems(3).Text

                ' Every ListView1 row from the start row to the end row is one sample of the
                ' phase. Column 2 feeds the ListView3 statistics and column 3 the ListView8
                ' statistics.
                For i As Integer = setD_1 To setO_1
                    ' Column 3 holds the running maximum. An empty cell takes the sample's text as
                    ' it is.
                    If ListView3.Items(j - 1).SubItems(3).Text = "" Then
                        ListView3.Items(j - 1).SubItems(3).Text = ListView1.Items(i - 1).SubItems(2).Text
                        ListView8.Items(j - 1).SubItems(3).Text = ListView1.Items(i - 1).SubItems(3).Text
                    Else
                        ' The emptiness tests come first and AndAlso skips the conversions of an empty cell.
                        If ListView1.Items(i - 1).SubItems(2).Text.ToString <> "" AndAlso ListView3.Items(j - 1).SubItems(3).Text <> "" AndAlso CDec(ListView1.Items(i - 1).SubItems(2).Text) > CDec(ListView3.Items(j - 1).SubItems(3).Text) Then
                            ListView3.Items(j - 1).SubItems(3).Text = CDec(ListView1.Items(i - 1).SubItems(2).Text)
                        Else
                            ' When the sample is not larger, the current maximum is written back
                            ' through CDec, which rewrites the same value as decimal text.
                            ListView3.Items(j - 1).SubItems(3).Text = CDec(ListView3.Items(j - 1).SubItems(3).Text)
                        End If

                        ' The flux sample follows the same maximum rule against ListView8 column
                        ' 3.
                        If ListView1.Items(i - 1).SubItems(3).Text.ToString <> "" AndAlso ListView8.Items(j - 1).SubItems(3).Text <> "" AndAlso CDec(ListView1.Items(i - 1).SubItems(3).Text.ToString) > CDec(ListView8.Items(j - 1).SubItems(3).Text) Then
                            ListView8.Items(j - 1).SubItems(3).Text = CDec(ListView1.Items(i - 1).SubItems(3).Text.ToString)
                        Else
                            ListView8.Items(j - 1).SubItems(3).Text = CDec(ListView8.Items(j - 1).SubItems(3).Text)
                        End If

                    End If

                    ' The phase's first sample sets the minimum, so a real reading of 0 stays the minimum.
                    If i = setD_1 Then
                        ListView3.Items(j - 1).SubItems(4).Text = ListView1.Items(i - 1).SubItems(2).Text
                        ListView8.Items(j - 1).SubItems(4).Text = ListView1.Items(i - 1).SubItems(3).Text
                    Else
                        ' Column 4 holds the running minimum. The sample replaces it only when
                        ' both cells are non-empty and the sample is smaller.
                        If ListView1.Items(i - 1).SubItems(2).Text.ToString <> "" AndAlso ListView3.Items(j - 1).SubItems(4).Text <> "" AndAlso CDec(ListView1.Items(i - 1).SubItems(2).Text.ToString) < CDec(ListView3.Items(j - 1).SubItems(4).Text) Then
                            ListView3.Items(j - 1).SubItems(4).Text = CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString)
                        Else
                            ListView3.Items(j - 1).SubItems(4).Text = CDbl(ListView3.Items(j - 1).SubItems(4).Text)
                        End If

                        If ListView1.Items(i - 1).SubItems(3).Text.ToString <> "" AndAlso ListView8.Items(j - 1).SubItems(4).Text <> "" AndAlso CDec(ListView1.Items(i - 1).SubItems(3).Text.ToString) < CDec(ListView8.Items(j - 1).SubItems(4).Text) Then
                            ListView8.Items(j - 1).SubItems(4).Text = CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString)
                        Else
                            ListView8.Items(j - 1).SubItems(4).Text = CDbl(ListView8.Items(j - 1).SubItems(4).Text)
                        End If
                        ' Column 7 is the range, maximum minus minimum, so a maximum of 26 and a
                        ' minimum of 24 give 2. It is refreshed only from the phase's second
                        ' sample on.
                        ListView8.Items(j - 1).SubItems(7).Text = CDbl(ListView8.Items(j - 1).SubItems(3).Text) - CDbl(ListView8.Items(j - 1).SubItems(4).Text)
                        ListView3.Items(j - 1).SubItems(7).Text = CDbl(ListView3.Items(j - 1).SubItems(3).Text) - CDbl(ListView3.Items(j - 1).SubItems(4).Text)
                    End If

                    ' The phase average is the mean of the samples so far: the average of the i - setD_1
                    ' earlier samples times their count, plus this sample, over i - setD_1 + 1. Samples
                    ' 10, 20 and 30 give 10, 15 and 20.
                    ListView3.Items(j - 1).SubItems(5).Text = CDbl((ListView1.Items(i - 1).SubItems(2).Text)) + CDbl(ListView3.Items(j - 1).SubItems(5).Text) * (i - setD_1)
                    ' Between these two writes the cell holds the running sum as text. This line
                    ' reads that sum back and divides it by the sample count so far.
                    ListView3.Items(j - 1).SubItems(5).Text = CDbl((ListView3.Items(j - 1).SubItems(5).Text) / (i - setD_1 + 1))

                    ListView8.Items(j - 1).SubItems(5).Text = CDbl((ListView1.Items(i - 1).SubItems(3).Text)) + CDbl(ListView8.Items(j - 1).SubItems(5).Text) * (i - setD_1)
                    ListView8.Items(j - 1).SubItems(5).Text = CDbl((ListView8.Items(j - 1).SubItems(5).Text) / (i - setD_1 + 1))
                    ' The spread builds up as sqrt(prev² + (x − previous average)(x − average) / N), N
                    ' the phase's sample count, so after the last sample it equals sqrt(Σ(x − avg)² / N).
                    ' The product is (x − average)² times k / (k − 1) for the k-th sample, and 0 for the first.
                    ListView3.Items(j - 1).SubItems(6).Text = CDbl(System.Math.Sqrt(System.Math.Pow((CDec(ListView1.Items(i - 1).SubItems(2).Text) - CDec(ListView3.Items(j - 1).SubItems(5).Text)), 2) * (i - setD_1 + 1) / System.Math.Max(i - setD_1, 1) / (CInt(ListView7.Items(j - 1).SubItems(3).Text) - CInt(ListView6.Items(j - 1).SubItems(3).Text) + 1) + System.Math.Pow((ListView3.Items(j - 1).SubItems(6).Text), 2)))
                    ListView8.Items(j - 1).SubItems(6).Text = CDbl(System.Math.Sqrt(System.Math.Pow((CDec(ListView1.Items(i - 1).SubItems(3).Text) - CDec(ListView8.Items(j - 1).SubItems(5).Text)), 2) * (i - setD_1 + 1) / System.Math.Max(i - setD_1, 1) / (CInt(ListView7.Items(j - 1).SubItems(3).Text) - CInt(ListView6.Items(j - 1).SubItems(3).Text) + 1) + System.Math.Pow((ListView8.Items(j - 1).SubItems(6).Text), 2)))
                    ' Column 8 is the phase average minus the value in ListView9 row j, column 2
                    ' for ListView3 and column 3 for ListView8. An average of 95.3 against 95
                    ' gives about 0.3.
                    ListView3.Items(j - 1).SubItems(8).Text = CDbl(ListView3.Items(j - 1).SubItems(5).Text) - CDbl(ListView9.Items(j - 1).SubItems(2).Text)
                    ListView8.Items(j - 1).SubItems(8).Text = CDbl(ListView8.Items(j - 1).SubItems(5).Text) - CDbl(ListView9.Items(j - 1).SubItems(3).Text)
                    ' Standard error is the spread over the square root of the same sample count N, so
                    ' 0.6 over 9 samples gives 0.2.
                    ListView3.Items(j - 1).SubItems(9).Text = CDbl(ListView3.Items(j - 1).SubItems(6).Text) / System.Math.Sqrt(CInt(ListView7.Items(j - 1).SubItems(3).Text) - CInt(ListView6.Items(j - 1).SubItems(3).Text) + 1)
                    ListView8.Items(j - 1).SubItems(9).Text = CDbl(ListView8.Items(j - 1).SubItems(6).Text) / System.Math.Sqrt(CInt(ListView7.Items(j - 1).SubItems(3).Text) - CInt(ListView6.Items(j - 1).SubItems(3).Text) + 1)

                    ' Column 10 records the run number that these statistics belong to.
                    ListView3.Items(j - 1).SubItems(10).Text = TextBox7.Text
                    ListView8.Items(j - 1).SubItems(10).Text = TextBox7.Text
                Next
            Next
        Catch ex As Exception

        End Try

        Try
            ' The run tables keep the earlier runs, so this Add makes the row of run TextBox7 and
            ' CInt(TextBox7.Text) - 1 reaches it.
            ListView10.Items.Add(TextBox7.Text)

            For i As Integer = 0 To ListView3.Items.Count - 1
                ' Each phase's average from column 5 becomes the next cell of the run row, so
                ' column k of a run row is the average of phase row k − 1.
                ListView10.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView3.Items(i).SubItems(5).Text)
            Next
        Catch ex As Exception

        End Try


        Try
            ' The flux averages from ListView8 are filed the same way, one ListView11 row per run.
            ListView11.Items.Add(TextBox7.Text)

            For i As Integer = 0 To ListView8.Items.Count - 1
                ListView11.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView8.Items(i).SubItems(5).Text)
            Next

            ' The run number advances only when the flux row was filed without error. Val reads
            ' leading digits, so an empty box gives 0 and the next run becomes 1.
            TextBox7.Text = Val(TextBox7.Text) + 1
        Catch ex As Exception

        End Try

        Dim tempDeviation As Double = 0
        Dim fluxDeviation As Double = 0

        Try

            ' ListView12 has one row per phase. The zero cells make columns 2 to 7, written below,
            ' exist even before any result is stored.
            For j As Integer = 1 To ListView12.Items.Count
                For J1 As Integer = 1 To ListView12.Columns.Count
                    ListView12.Items(j - 1).SubItems.Add(0)
                Next
            Next

            Dim denaturationTemp, annealingTemp, extensionTemp As Double
            Dim denaturationFlux, annealingFlux, extensionFlux As Double

            ' Each pass folds run i into the mean of the runs before it, weighted by their count, so
            ' the seed from row 0 drops out on the first pass. Runs 20, 30, 40 give 30.
            denaturationTemp = ListView10.Items(0).SubItems(1).Text
            denaturationFlux = ListView11.Items(0).SubItems(1).Text

            annealingTemp = ListView10.Items(0).SubItems(2).Text
            annealingFlux = ListView11.Items(0).SubItems(2).Text

            extensionTemp = ListView10.Items(0).SubItems(3).Text
            extensionFlux = ListView11.Items(0).SubItems(3).Text

            ' Finishing is the fourth phase, column 4 of each run row. A run row with fewer phase
            ' cells throws here, before anything is written to ListView12. The padded 0 then stays
            ' in row 3, and the chart stage reads that as a three-phase run.
            Dim finishingTemp As Double = ListView10.Items(0).SubItems(4).Text
            Dim finishingFlux As Double = ListView11.Items(0).SubItems(4).Text

            For i As Integer = 0 To ListView10.Items.Count - 1
                ' A text cell plus a Double is numeric addition in Visual Basic, so the cell's
                ' number is added, not its text.
                denaturationTemp = ((ListView10.Items(i).SubItems(1).Text) + denaturationTemp * i) / (i + 1)
                denaturationFlux = ((ListView11.Items(i).SubItems(1).Text) + denaturationFlux * i) / (i + 1)

                annealingTemp = ((ListView10.Items(i).SubItems(2).Text) + annealingTemp * i) / (i + 1)
                annealingFlux = ((ListView11.Items(i).SubItems(2).Text) + annealingFlux * i) / (i + 1)

                extensionTemp = ((ListView10.Items(i).SubItems(3).Text) + extensionTemp * i) / (i + 1)
                extensionFlux = ((ListView11.Items(i).SubItems(3).Text) + extensionFlux * i) / (i + 1)

                finishingTemp = ((ListView10.Items(i).SubItems(4).Text) + finishingTemp * i) / (i + 1)
                finishingFlux = ((ListView11.Items(i).SubItems(4).Text) + finishingFlux * i) / (i + 1)
            Next
            ' Rows 0 to 3 take the means of the four phases, with temperature in column 2 and flux
            ' in column 3.
            ListView12.Items(0).SubItems(2).Text = denaturationTemp
            ListView12.Items(0).SubItems(3).Text = denaturationFlux

            ListView12.Items(1).SubItems(2).Text = annealingTemp
            ListView12.Items(1).SubItems(3).Text = annealingFlux

            ListView12.Items(2).SubItems(2).Text = extensionTemp
            ListView12.Items(2).SubItems(3).Text = extensionFlux

            ListView12.Items(3).SubItems(2).Text = finishingTemp
            ListView12.Items(3).SubItems(3).Text = finishingFlux

            ' For each phase, the deviation across runs builds up as sqrt(prev² + (x − mean)² /
            ' R), where R is the ListView10 run count, so it ends as the population standard
            ' deviation. Runs 20, 30 and 40 with mean 30 give sqrt(200 / 3) ≈ 8.16. Both sums
            ' restart at 0 for each phase.
            For i As Integer = 0 To 3
                tempDeviation = 0
                fluxDeviation = 0
                For j As Integer = 0 To ListView10.Items.Count - 1

                    tempDeviation = System.Math.Sqrt(System.Math.Pow((ListView10.Items(j).SubItems(i + 1).Text) - (ListView12.Items(i).SubItems(2).Text), 2) / ListView10.Items.Count + System.Math.Pow(tempDeviation, 2))
                    fluxDeviation = System.Math.Sqrt(System.Math.Pow((ListView11.Items(j).SubItems(i + 1).Text) - (ListView12.Items(i).SubItems(3).Text), 2) / ListView10.Items.Count + System.Math.Pow(fluxDeviation, 2))

                Next
                ' Column 4 holds the temperature deviation and column 5 the flux deviation.
                ListView12.Items(i).SubItems(4).Text = tempDeviation
                ListView12.Items(i).SubItems(5).Text = fluxDeviation
            Next

        Catch ex As Exception

        End Try

        Try

            For i As Integer = 1 To 4

                ' The standard error across runs is the deviation over the square root of the run
                ' count, so 8.16 over 3 runs gives about 4.71. The flux error divides by the
                ' ListView11 count, which equals the ListView10 count when both run rows were
                ' filed.
                ListView12.Items(i - 1).SubItems(6).Text = CDbl(ListView12.Items(i - 1).SubItems(4).Text) / Math.Sqrt(ListView10.Items.Count)
                ListView12.Items(i - 1).SubItems(7).Text = CDbl(ListView12.Items(i - 1).SubItems(5).Text) / Math.Sqrt(ListView11.Items.Count)
            Next

        Catch ex As Exception

        End Try

        Try
            Dim cha As Integer
            Dim cha1 As Integer

            ' A finishing-phase mean of 0 plots only three phases, using error-bar series 0 to 2
            ' and labelled series 4 to 6. Any other value plots series 0 to 3 and 4 to 7.
            If CDbl(ListView12.Items(3).SubItems(2).Text) = 0 Then
                cha = 2
                cha1 = 6
            Else
                cha = 3
                cha1 = 7
            End If

            For i As Integer = 1 To cha + 1

                Chart4.Series(i - 1).Points.Clear() '-----clear chart----
                Chart3.Series(i - 1).Points.Clear() '-----clear chart----
            Next

            ' Because of the i − 1 index this loop clears series 3 to cha1, so series 3 is cleared
            ' by both loops.
            For i As Integer = 4 To cha1 + 1

                Chart4.Series(i - 1).Points.Clear() '-----clear chart----
                Chart3.Series(i - 1).Points.Clear() '-----clear chart----
            Next

            ' The temperature chart is redrawn only for its own choice or for All. Otherwise its
            ' plotted series stay empty after the clearing above.
            If ComboBox9.Text = "Temperature vs Thermal Phase" Or ComboBox9.Text = "All" Then
                For j As Integer = 0 To cha
                    For i As Integer = 1 To ListView10.Items.Count
                        Chart4.Series(j).SmartLabelStyle.MinMovingDistance = 25

                        ' Each point carries three Y values: the reading, then the reading plus
                        ' and minus the phase's temperature standard error, column 6 of ListView12.
                        Chart4.Series(j).Points.AddXY(ListView10.Items(i - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(i - 1).SubItems(j + 1).Text.ToString), CDbl(ListView10.Items(i - 1).SubItems(j + 1).Text.ToString) + CDbl(ListView12.Items(j).SubItems(6).Text.ToString), CDbl(ListView10.Items(i - 1).SubItems(j + 1).Text.ToString) - CDbl(ListView12.Items(j).SubItems(6).Text.ToString))
                        ' The axis settings are applied again for every point. The Y limits come
                        ' from TextBox18 and TextBox17, and NaN lets the X axis scale itself to
                        ' the run labels.
                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature(" & Chr(176) & "C)"
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text
                    Next

                Next
                ' Series 4 to cha1 show the same phase values without error bars, with series j
                ' reading run column j − 3, so series 4 matches series 0.
                For j As Integer = 4 To cha1
                    For i As Integer = 1 To ListView10.Items.Count

                        ' These settings keep the point labels inside the plot area, off the
                        ' markers, and move them to the right.
                        Chart4.Series(j).SmartLabelStyle.AllowOutsidePlotArea = DataVisualization.Charting.LabelOutsidePlotAreaStyle.No
                        Chart4.Series(j).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Chart4.Series(j).SmartLabelStyle.MovingDirection = DataVisualization.Charting.LabelAlignmentStyles.Right

                        Chart4.Series(j).Points.AddXY(ListView10.Items(i - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(i - 1).SubItems(j - 3).Text))
                        ' Points(i − 1) is the point just added, because the series was cleared
                        ' above. The label shows the value to two decimals with a degree sign.
                        Chart4.Series(j).Points(i - 1).Label = FormatNumber(CDbl(ListView10.Items(i - 1).SubItems(j - 3).Text.ToString), 2) & Chr(176) & "C"

                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature(" & Chr(176) & "C)"
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text
                    Next
                Next
            End If

            ' The flux chart follows the temperature chart, but takes its Y limits from TextBox54
            ' and TextBox55, sets no axis title, and labels its points in mG.
            If ComboBox9.Text = "Flux Magnetic vs Thermal Phase" Or ComboBox9.Text = "All" Then

                For j As Integer = 0 To cha
                    For i As Integer = 1 To ListView11.Items.Count
                        Chart3.Series(j).SmartLabelStyle.MinMovingDistance = 25

                        ' The error-bar values use the flux standard error from ListView12 column
                        ' 7.
                        Chart3.Series(j).Points.AddXY(ListView11.Items(i - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(i - 1).SubItems(j + 1).Text.ToString), CDbl(ListView11.Items(i - 1).SubItems(j + 1).Text.ToString) + CDbl(ListView12.Items(j).SubItems(7).Text.ToString), CDbl(ListView11.Items(i - 1).SubItems(j + 1).Text.ToString) - CDbl(ListView12.Items(j).SubItems(7).Text.ToString))
                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox54.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox55.Text
                    Next

                Next


                For j As Integer = 4 To cha1

                    For i As Integer = 1 To ListView11.Items.Count


                        Chart3.Series(j).SmartLabelStyle.AllowOutsidePlotArea = DataVisualization.Charting.LabelOutsidePlotAreaStyle.No
                        Chart3.Series(j).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Chart3.Series(j).SmartLabelStyle.MovingDirection = DataVisualization.Charting.LabelAlignmentStyles.Right

                        Chart3.Series(j).Points.AddXY(ListView11.Items(i - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(i - 1).SubItems(j - 3).Text))
                        Chart3.Series(j).Points(i - 1).Label = FormatNumber(CDbl(ListView11.Items(i - 1).SubItems(j - 3).Text.ToString), 2) & "mG"


                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox54.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox55.Text

                    Next
                Next
            End If

            ' Each box shows whether this run's average is within its tolerance, so a failing run
            ' clears a tick from an earlier one. The test is strict, so an average exactly at the
            ' tolerance clears its box. The text operands convert to numbers implicitly, and a
            ' non-numeric box throws into the Catch and skips every later check.
            CheckBox1.Checked = System.Math.Abs((ListView3.Items(0).SubItems(5).Text - TextBox60.Text)) < TextBox69.Text
            CheckBox3.Checked = System.Math.Abs((ListView3.Items(1).SubItems(5).Text - TextBox61.Text)) < TextBox71.Text
            CheckBox2.Checked = System.Math.Abs((ListView3.Items(2).SubItems(5).Text - TextBox62.Text)) < TextBox68.Text
            CheckBox4.Checked = System.Math.Abs((ListView3.Items(3).SubItems(5).Text - TextBox63.Text)) < TextBox70.Text
            ' The flux boxes compare the ListView8 phase averages with their own target and
            ' tolerance boxes, under the same strict test.
            CheckBox5.Checked = System.Math.Abs((ListView8.Items(0).SubItems(5).Text - TextBox14.Text)) < TextBox23.Text
            CheckBox7.Checked = System.Math.Abs((ListView8.Items(1).SubItems(5).Text - TextBox19.Text)) < TextBox26.Text
            CheckBox6.Checked = System.Math.Abs((ListView8.Items(2).SubItems(5).Text - TextBox20.Text)) < TextBox21.Text
            CheckBox8.Checked = System.Math.Abs((ListView8.Items(3).SubItems(5).Text - TextBox27.Text)) < TextBox35.Text

        Catch ex As Exception

        End Try


    End Sub


End Class
