' Plots table rows onto charts and fills a serial-port picker. Button9_Click_1 walks ListView1 and
' adds each row's column 2 and column 3 values to Chart1 and Chart2, keeping only values that lie
' between bounds typed into text boxes. It then walks ListView3 and ListView8 and gives Chart6 and
' Chart7 each two points per row: a centre value with an upper and lower bound, and a labelled
' copy of the centre value. Points are appended to what the charts already hold, so every click
' adds to them. Button35_Click refills CmbScanPort with the names of the serial ports found on the
' machine.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared here rather than with the other controls; Button9_Click_1 fills this chart from the
    ''' rows of ListView8.
    ''' </summary>
    Friend WithEvents Chart7 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ListView8 As System.Windows.Forms.ListView

    Private Sub Button9_Click_1(sender As Object, e As EventArgs) Handles Button9.Click
        Dim i, n As Integer

        i = 1
        n = ListView1.Items.Count
        ' Items are indexed from zero, hence i - 1. With an empty ListView1 the body never runs,
        ' so the scroll bars of Chart1 and Chart2 are only set up once there is at least one row.
        For i = 1 To n
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.Size = 10
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.Enabled = True
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.Size = 10
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.IsPositionedInside = True
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.Enabled = True

            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.Size = 10
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.Enabled = True
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.Size = 10
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.IsPositionedInside = True
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.Enabled = True
            ' The bounds are exclusive. With 10 and 50 in TextBox36 and TextBox37, a value of 25
            ' is plotted and 10 or 50 is dropped. AndAlso stops at a blank cell, so CDbl never
            ' sees "" or " ".
            If ListView1.Items(i - 1).SubItems(2).Text.ToString <> "" AndAlso ListView1.Items(i - 1).SubItems(2).Text.ToString <> " " AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) > CDec(TextBox36.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) < CDec(TextBox37.Text) Then

                ' The X value is the text of column 1, which the chart shows as a label. The Y
                ' axis is fixed to TextBox17 and TextBox18, and NaN lets the X axis size itself.
                Chart1.Series(0).Points.AddXY(ListView1.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString))
                Chart1.ChartAreas("ChartArea1").AxisY.Minimum = CDec(TextBox17.Text)
                Chart1.ChartAreas("ChartArea1").AxisY.Maximum = CDec(TextBox18.Text)
                Chart1.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                Chart1.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN


            End If
            ' Uses the same rule as Chart1, but for column 3, with bounds from TextBox43 and
            ' TextBox44 and the Y range from TextBox50 and TextBox51.
            If ListView1.Items(i - 1).SubItems(3).Text.ToString <> "" AndAlso ListView1.Items(i - 1).SubItems(3).Text.ToString <> " " AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) > CDec(TextBox43.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) < CDec(TextBox44.Text) Then
                Chart2.Series(0).Points.AddXY(ListView1.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString))
                Chart2.ChartAreas("ChartArea1").AxisY.Minimum = CDec(TextBox50.Text)
                Chart2.ChartAreas("ChartArea1").AxisY.Maximum = CDec(TextBox51.Text)
                Chart2.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                Chart2.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
            End If

            If ListView1.Items(i - 1).SubItems(3).Text.ToString <> "" AndAlso ListView1.Items(i - 1).SubItems(3).Text.ToString <> " " AndAlso ListView1.Items(i - 1).SubItems(2).Text.ToString <> "" AndAlso ListView1.Items(i - 1).SubItems(2).Text.ToString <> " " AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) > CDec(TextBox36.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) < CDec(TextBox37.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) > CDec(TextBox43.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) < CDec(TextBox44.Text) Then

            End If

        Next


        ' Any exception, such as non-numeric text or a row with too few subitems, ends this loop
        ' in silence. Points added for earlier rows stay on the chart.
        Try
            Dim j, m As Integer
            j = 1
            m = ListView3.Items.Count
            For j = 1 To m
                Chart6.Series(1).SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Yes
                Chart6.Series(1).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                Chart6.Series(1).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                Chart6.Series(0).SmartLabelStyle.MinMovingDistance = 25

                ' Adds three Y values: column 5, column 5 plus column 6, and column 5 minus column
                ' 6. For example, 20 and 1.5 give 20, 21.5 and 18.5. The X text is column 1
                ' followed by column 10 in brackets.
                Chart6.Series(0).Points.AddXY(ListView3.Items(j - 1).SubItems(1).Text.ToString & "(" & ListView3.Items(j - 1).SubItems(10).Text.ToString & ")", CDbl(ListView3.Items(j - 1).SubItems(5).Text.ToString), CDbl(ListView3.Items(j - 1).SubItems(5).Text.ToString) + CDbl(ListView3.Items(j - 1).SubItems(6).Text.ToString), CDbl(ListView3.Items(j - 1).SubItems(5).Text.ToString) - CDbl(ListView3.Items(j - 1).SubItems(6).Text.ToString))
                ' The second series holds only the centre value, keyed by column 1 alone, so it
                ' can carry the readable label.
                Chart6.Series(1).Points.AddXY(ListView3.Items(j - 1).SubItems(1).Text.ToString, CDbl(ListView3.Items(j - 1).SubItems(5).Text))
                ' The last point of each series is the one just added, also when the series held
                ' points before the loop. Example: 23.456 gives the label "23.46°C".
                Chart6.Series(1).Points(Chart6.Series(1).Points.Count - 1).Label = FormatNumber(CDbl(ListView3.Items(j - 1).SubItems(5).Text.ToString), 2) & Chr(176) & "C"
                ' A transparent colour hides the text while the label keeps its place on the
                ' point.
                Chart6.Series(0).Points(Chart6.Series(0).Points.Count - 1).Label = "cycle 1  "
                Chart6.Series(0).Points(Chart6.Series(0).Points.Count - 1).LabelForeColor = Color.Transparent
                Chart6.ChartAreas("ChartArea1").AxisY.Title = "Temperature" & "(" & Chr(176) & "C" & ")"
                ' Setting all four limits to NaN returns both axes of Chart6 to automatic scaling.
                Chart6.ChartAreas("ChartArea1").AxisY.Maximum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisY.Minimum = Double.NaN
            Next
        Catch ex As Exception

        End Try
        ' Handles ListView8 and Chart7 the same way as the block above. The label ends in " mG",
        ' so 3.14159 shows as "3.14 mG", and AllowOutsidePlotArea is not set here. Errors again
        ' end the loop without a message.
        Try

            Dim h, i8 As Integer
            h = 1
            i8 = ListView8.Items.Count
            For h = 1 To i8
                Chart7.Series(1).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                Chart7.Series(1).SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right
                Chart7.Series(0).SmartLabelStyle.MinMovingDistance = 25

                Chart7.Series(0).Points.AddXY(ListView8.Items(h - 1).SubItems(1).Text.ToString & "(" & ListView8.Items(h - 1).SubItems(10).Text.ToString & ")", CDbl(ListView8.Items(h - 1).SubItems(5).Text.ToString), CDbl(ListView8.Items(h - 1).SubItems(5).Text.ToString) + CDbl(ListView8.Items(h - 1).SubItems(6).Text.ToString), CDbl(ListView8.Items(h - 1).SubItems(5).Text.ToString) - CDbl(ListView8.Items(h - 1).SubItems(6).Text.ToString))
                Chart7.Series(1).Points.AddXY(ListView8.Items(h - 1).SubItems(1).Text.ToString, CDbl(ListView8.Items(h - 1).SubItems(5).Text))
                Chart7.Series(1).Points(Chart7.Series(1).Points.Count - 1).Label = FormatNumber(CDbl(ListView8.Items(h - 1).SubItems(5).Text.ToString), 2) & " mG"
                Chart7.Series(0).Points(Chart7.Series(0).Points.Count - 1).Label = "cycle 1  "
                Chart7.Series(0).Points(Chart7.Series(0).Points.Count - 1).LabelForeColor = Color.Transparent
                Chart7.ChartAreas("ChartArea1").AxisY.Title = "Flux Magnetic(mG)"
                Chart7.ChartAreas("ChartArea1").AxisX.Title = "Phase"
                Chart7.ChartAreas("ChartArea1").AxisY.Maximum = Double.NaN
                Chart7.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                Chart7.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                Chart7.ChartAreas("ChartArea1").AxisY.Minimum = Double.NaN
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any error outside the inner Try is swallowed, so the click then does nothing visible.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Try

            CmbScanPort.Items.Clear()
            ' GetPortNames returns the names as strings, and they are added in the order returned,
            ' with no sorting.
            Dim s As Array = IO.Ports.SerialPort.GetPortNames

            CmbScanPort.Items.AddRange(s)
            Try
                ' With no ports the list is empty, so setting index 0 throws. The handler then
                ' warns the user and clears the box.
                CmbScanPort.SelectedIndex = 0

            Catch ex As Exception
                MessageBox.Show("Com Port not detected", "Warning!!!", MessageBoxButtons.OK)
                CmbScanPort.Text = ""
                CmbScanPort.Items.Clear()
            End Try

            ' Opens the list straight away. This also happens after the warning, when the list is
            ' empty.
            CmbScanPort.DroppedDown = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub


    Private Sub GroupBox10_Enter(sender As Object, e As EventArgs)

    End Sub
    Private Sub ListView3_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

End Class
