' Collects one calibration run per click into ListView10 and ListView11 by copying column 5 of
' every row of ListView3 and ListView8. It then recomputes statistics across all stored runs into
' ListView12 and redraws Chart4 and Chart3 from them. Column c of a run row feeds row c-1 of
' ListView12, where subitems 2 and 3 hold the two means, 4 and 5 the standard deviations, and 6
' and 7 the standard errors. TextBox7 carries the next run number between clicks. A second handler
' writes ListView3 and ListView8 to a pipe-separated text file.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the number given to the next run; it is both the text of a new run row and, less one,
    ''' that row's index.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One row per run: the run number, then column 5 of each ListView8 row in order.
    ''' </summary>
    Friend WithEvents ListView11 As System.Windows.Forms.ListView
    ''' <summary>
    ''' One row per run: the run number, then column 5 of each ListView3 row in order.
    ''' </summary>
    Friend WithEvents ListView10 As System.Windows.Forms.ListView
    Friend WithEvents Chart4 As System.Windows.Forms.DataVisualization.Charting.Chart
    ''' <summary>
    ''' Statistics table: rows 0 to 3 match run columns 1 to 4, and subitems 2 to 7 hold the means,
    ''' deviations and standard errors of ListView10 and ListView11.
    ''' </summary>
    Friend WithEvents ListView12 As System.Windows.Forms.ListView
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' Each stage below sits in its own Try with an empty Catch, so a failing stage stops silently
    ''' and later stages work on whatever was stored before it.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click

        ' The number of runs is capped by the value in column 10 of the fourth-from-last row of
        ' ListView3, and a row without that column has no statistics to add. VB converts that text
        ' for the comparison, so non-numeric text there throws before any run is added.
        If ListView3.Items(ListView3.Items.Count - 4).SubItems.Count <= 10 OrElse ListView10.Items.Count = ListView3.Items(ListView3.Items.Count - 4).SubItems(10).Text Then
            MsgBox("there is no additional data")
        Else

            'chart4 setting
            Try
                ' The new row is reached through TextBox7 less one, which assumes the run number
                ' equals the row count; with TextBox7 at "3" the values go to the third row.
                ListView10.Items.Add(TextBox7.Text)
                For i = 0 To (ListView3.Items.Count - 1)
                    ListView10.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView3.Items(i).SubItems(5).Text)
                Next
            Catch Ex As Exception
            End Try

            'chart3 setting
            Try

                ' Fills ListView11 the same way as ListView10, reusing the run number before it is
                ' advanced.
                ListView11.Items.Add(TextBox7.Text)
                For i = 0 To (ListView8.Items.Count - 1)
                    ListView11.Items(CInt(TextBox7.Text) - 1).SubItems.Add(ListView8.Items(i).SubItems(5).Text)
                Next
                ' The counter advances only here, so a throw while filling ListView11 leaves the
                ' same run number for the next click.
                TextBox7.Text = Val(TextBox7.Text) + 1
            Catch Ex As Exception
            End Try

            ' Reused across phases and reset to zero before each one, since both values build on
            ' their own previous value.
            Dim tempDeviation As Double
            Dim fluxDeviation As Double

            tempDeviation = 0
            fluxDeviation = 0

            'stdev equation setting as well as [calculate mean, standard deviation, standard error mean]
            Try
                For k = 1 To ListView12.Items.Count
                    For l = 1 To ListView12.Columns.Count
                        ' Pads every row with one zero subitem per column, so the writes to
                        ' subitems 2 to 7 below have entries to land in; a row still short of them
                        ' throws and ends this stage.
                        ListView12.Items(k - 1).SubItems.Add(0)
                    Next l
                Next k

                'calculate mean: each pass folds run j into the mean of the j runs before it
                Dim mean1 As Double
                Dim mean2 As Double
                Dim mean3 As Double
                mean1 = ListView10.Items(0).SubItems(1).Text
                mean2 = ListView11.Items(0).SubItems(1).Text
                mean3 = ListView10.Items(0).SubItems(2).Text
                Dim mean4 As Double
                mean4 = ListView11.Items(0).SubItems(2).Text
                Dim mean6 As Double
                Dim mean7 As Double
                mean6 = ListView10.Items(0).SubItems(3).Text
                mean7 = ListView11.Items(0).SubItems(3).Text
                Dim mean8 As Double
                Dim mean9 As Double
                mean8 = ListView10.Items(0).SubItems(4).Text
                mean9 = ListView11.Items(0).SubItems(4).Text
                ' At j = 0 the seed value is multiplied by zero, so each mean starts from the
                ' first run's reading. For readings 2, 4 and 6: 2, then (4 + 2*1)/2 = 3, then (6 +
                ' 3*2)/3 = 4.
                For j = 0 To (ListView10.Items.Count - 1)
                    mean1 = (ListView10.Items(j).SubItems(1).Text + mean1 * j) / (j + 1)
                    mean2 = (ListView11.Items(j).SubItems(1).Text + mean2 * j) / (j + 1)
                    mean3 = (ListView10.Items(j).SubItems(2).Text + mean3 * j) / (j + 1)
                    mean4 = (ListView11.Items(j).SubItems(2).Text + mean4 * j) / (j + 1)
                    mean6 = (ListView10.Items(j).SubItems(3).Text + mean6 * j) / (j + 1)
                    mean7 = (ListView11.Items(j).SubItems(3).Text + mean7 * j) / (j + 1)
                    mean8 = (ListView10.Items(j).SubItems(4).Text + mean8 * j) / (j + 1)
                    mean9 = (ListView11.Items(j).SubItems(4).Text + mean9 * j) / (j + 1)
                Next
                ' Row r receives the means of run column r+1: subitem 2 from ListView10 and
                ' subitem 3 from ListView11.
                ListView12.Items(0).SubItems(2).Text = mean1
                ListView12.Items(0).SubItems(3).Text = mean2
                ListView12.Items(1).SubItems(2).Text = mean3
                ListView12.Items(1).SubItems(3).Text = mean4
                ListView12.Items(2).SubItems(2).Text = mean6
                ListView12.Items(2).SubItems(3).Text = mean7
                ListView12.Items(3).SubItems(2).Text = mean8
                ListView12.Items(3).SubItems(3).Text = mean9

                'calculate standard deviation
                For i = 0 To 3
                    tempDeviation = 0
                    fluxDeviation = 0
                    For j = 0 To (ListView10.Items.Count - 1)

                        'stdev equation
                        tempDeviation = Math.Sqrt(((Math.Pow((ListView10.Items(j).SubItems(i + 1).Text - ListView12.Items(i).SubItems(2).Text), 2)) / (ListView10.Items.Count)) + (Math.Pow(tempDeviation, 2)))
                        fluxDeviation = Math.Sqrt(((Math.Pow((ListView11.Items(j).SubItems(i + 1).Text - ListView12.Items(i).SubItems(3).Text), 2)) / (ListView10.Items.Count)) + (Math.Pow(fluxDeviation, 2)))
                    Next
                    ListView12.Items(i).SubItems(4).Text = tempDeviation
                    ListView12.Items(i).SubItems(5).Text = fluxDeviation
                Next
            Catch Ex As Exception
            End Try

            'calculate standard error mean in listview12

            Try
                ' The standard error is the deviation divided by the square root of the run count;
                ' for 1.633 over three runs this is about 0.943.
                For k = 1 To 4
                    ListView12.Items(k - 1).SubItems(6).Text = ListView12.Items(k - 1).SubItems(4).Text / Math.Sqrt(ListView10.Items.Count)
                    ListView12.Items(k - 1).SubItems(7).Text = ListView12.Items(k - 1).SubItems(5).Text / Math.Sqrt(ListView11.Items.Count)
                Next
            Catch Ex As Exception
            End Try


            ' Q is the last data series index drawn and P the last label series index.
            Dim Q As Integer
            Dim P As Integer
            ' A zero mean in row 3, the fourth phase, plots three data series (0 to 2) with labels 4
            ' to 6. Otherwise four data series are plotted with labels 4 to 7.
            If ListView12.Items(3).SubItems(2).Text = 0 Then
                Q = 2
                P = 6
            Else
                Q = 3
                P = 7
            End If
            'chart4
            Try

                ' Every run is drawn again below, so the points of the earlier click go first.
                For i = 0 To 7
                    ' Series 0 to 7 on both charts are cleared, whatever the plotted count, so
                    ' series left over from a four-phase click do not remain.
                    Chart4.Series(i).Points.Clear()
                    Chart3.Series(i).Points.Clear()
                Next
                For i = 0 To Q   'define no. of series
                    For j = 1 To ListView10.Items.Count
                        ' Series i plots run column i+1 against the run number, so the order of
                        ' ListView12 rows must match the run columns.
                        Me.Chart4.Series(i).SmartLabelStyle.MinMovingDistance = 25
                        ' AddXY passes three Y values: the reading, the reading plus the phase's
                        ' standard error, and the reading minus it. This is the centre, upper and
                        ' lower layout of an error-bar point.
                        Me.Chart4.Series(i).Points.AddXY(ListView10.Items(j - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(j - 1).SubItems(i + 1).Text.ToString), CDbl(ListView10.Items(j - 1).SubItems(i + 1).Text.ToString) + CDbl(ListView12.Items(i).SubItems(6).Text.ToString), ListView10.Items(j - 1).SubItems(i + 1).Text.ToString - ListView12.Items(i).SubItems(6).Text.ToString)
                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature(" & Chr(176) & "C)"
                        ' The Y range comes from TextBox18 and TextBox17 and is converted from
                        ' their text; a non-numeric entry throws and stops the drawing of both
                        ' charts. Setting the X limits to NaN leaves the X axis scaled
                        ' automatically.
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = System.Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = System.Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text
                    Next
                Next
                'labeling
                For i = 4 To P
                    For j = 1 To ListView10.Items.Count
                        Me.Chart4.Series(i).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.No
                        Me.Chart4.Series(i).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Me.Chart4.Series(i).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                        Me.Chart4.Series(i).Points.AddXY(ListView10.Items(j - 1).SubItems(0).Text.ToString, CDbl(ListView10.Items(j - 1).SubItems(i - 3).Text))

                        ' The label goes on point j-1, the point just added, because the series
                        ' was cleared and is filled in run order.
                        Me.Chart4.Series(i).Points(j - 1).Label = FormatNumber(CDbl(ListView10.Items(j - 1).SubItems(i - 3).Text.ToString), 2) & Chr(176) & "C"
                        Chart4.ChartAreas("ChartArea1").AxisY.Title = "Temperature(" & Chr(176) & "C)"
                        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text
                        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = System.Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = System.Double.NaN
                        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text
                    Next
                Next

                'chart3 setting
                For i = 0 To Q   'define no. of series
                    For j = 1 To ListView11.Items.Count
                        Me.Chart3.Series(i).SmartLabelStyle.MinMovingDistance = 25
                        Me.Chart3.Series(i).Points.AddXY(ListView11.Items(j - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(j - 1).SubItems(i + 1).Text.ToString), CDbl(ListView11.Items(j - 1).SubItems(i + 1).Text.ToString) + CDbl(ListView12.Items(i).SubItems(7).Text.ToString), ListView11.Items(j - 1).SubItems(i + 1).Text.ToString - ListView12.Items(i).SubItems(7).Text.ToString)
                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox51.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = System.Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = System.Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox50.Text
                    Next
                Next
                'labeling
                For i = 4 To P
                    For j = 1 To ListView11.Items.Count
                        Me.Chart3.Series(i).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.No
                        Me.Chart3.Series(i).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                        Me.Chart3.Series(i).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                        Me.Chart3.Series(i).Points.AddXY(ListView11.Items(j - 1).SubItems(0).Text.ToString, CDbl(ListView11.Items(j - 1).SubItems(i - 3).Text))
                        ' Chart3 labels carry an "mG" suffix, while Chart4 labels end in the
                        ' temperature unit.
                        Me.Chart3.Series(i).Points(j - 1).Label = FormatNumber(CDbl(ListView11.Items(j - 1).SubItems(i - 3).Text.ToString), 2) & "mG"
                        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = TextBox51.Text
                        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = System.Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = System.Double.NaN
                        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = TextBox50.Text
                    Next
                Next

            Catch Ex As Exception
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Builds the file from the column headers and the rows of ListView3 and ListView8, with each
    ''' value separated by " | ".
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        Try
            Dim objDS As New SaveFileDialog
            objDS.FileName = ""
            objDS.Filter = "Text Files (*.txt)|*.txt"
            objDS.Title = "Save"
            ' The dialog result is not checked; on cancel the file name stays empty, the
            ' StreamWriter constructor throws, and the catch ends the export with nothing written.
            objDS.ShowDialog()
            Dim objStreamWriter As New StreamWriter(objDS.FileName)
            Dim s0 As String = ""
            Dim s1 As String = ""


            ' The first header is written without a separator, so the line has one fewer " | "
            ' than there are columns.
            For Each objColumnHead As ColumnHeader In ListView3.Columns
                If String.IsNullOrEmpty(s0) Then

                    s0 = objColumnHead.Text
                Else

                    s0 += " | " & objColumnHead.Text
                End If
            Next

            For Each objColumnHead As ColumnHeader In ListView8.Columns
                If String.IsNullOrEmpty(s1) Then

                    s1 = objColumnHead.Text
                Else

                    s1 += " | " & objColumnHead.Text
                End If
            Next



            objStreamWriter.Write("Temperature Calibration Data" & vbCrLf)
            objStreamWriter.Write(" " & vbCrLf)
            objStreamWriter.Write(s0 & vbCrLf)

            For I = 1 To ListView3.Items.Count - 1
                ' Columns 0 to 10 are read by fixed index, so a row with fewer than 11 subitems
                ' throws and the catch ends the export at that point.
                objStreamWriter.Write(ListView3.Items(I - 1).SubItems(0).Text & " | " & ListView3.Items(I - 1).SubItems(1).Text & " | " & ListView3.Items(I - 1).SubItems(2).Text & " | " & ListView3.Items(I - 1).SubItems(3).Text & " | " & ListView3.Items(I - 1).SubItems(4).Text & " | " & ListView3.Items(I - 1).SubItems(5).Text & " | " & ListView3.Items(I - 1).SubItems(6).Text & " | " & ListView3.Items(I - 1).SubItems(7).Text & " | " & ListView3.Items(I - 1).SubItems(8).Text & " | " & ListView3.Items(I - 1).SubItems(9).Text & " | " & ListView3.Items(I - 1).SubItems(10).Text & vbCrLf)
            Next

            objStreamWriter.Write(" " & vbCrLf)
            objStreamWriter.Write("Magnetization Calibration Data" & vbCrLf)
            objStreamWriter.Write(s1 & vbCrLf)

            ' The ListView8 rows are written in the same way, again leaving out the final row.
            For I = 1 To ListView8.Items.Count - 1
                objStreamWriter.Write(ListView8.Items(I - 1).SubItems(0).Text & " | " & ListView8.Items(I - 1).SubItems(1).Text & " | " & ListView8.Items(I - 1).SubItems(2).Text & " | " & ListView8.Items(I - 1).SubItems(3).Text & " | " & ListView8.Items(I - 1).SubItems(4).Text & " | " & ListView8.Items(I - 1).SubItems(5).Text & " | " & ListView8.Items(I - 1).SubItems(6).Text & " | " & ListView8.Items(I - 1).SubItems(7).Text & " | " & ListView8.Items(I - 1).SubItems(8).Text & " | " & ListView8.Items(I - 1).SubItems(9).Text & " | " & ListView8.Items(I - 1).SubItems(10).Text & vbCrLf)

            Next

            ' The writer is closed only at this point, after both sections have been written.
            objStreamWriter.Close()

        Catch obj As Exception
        End Try

    End Sub

End Class
