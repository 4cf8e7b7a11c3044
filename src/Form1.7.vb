' Copies two ListView tables (ListView3 and ListView8) into a new Excel sheet, resets them to four
' numbered step rows, and plots them as charts. The export places ListView3 from row 1 and
' ListView8 from row 7 on one sheet. The chart routine turns each table row into a point on its
' own chart, Chart6 or Chart7, and reads fixed columns 1, 5, 6 and 10 from every row.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports both lists to a new late-bound Excel workbook and then shows it. Any COM or indexing
    ''' error stops the export and is shown in a message box.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim appxls As Object
        Dim wbxls As Object
        Dim wsxls As Object
        Dim i, j As Integer
        Try
            appxls = CreateObject("Excel.Application")
            wbxls = appxls.Workbooks.Add() ' Workbooks 对象
            wsxls = wbxls.activesheet ' Worksheet
            ' ListView3 headers go in row 1 and its items start at row 2. Because ListView8 starts
            ' at row 7, rows 2 to 6 hold at most five ListView3 items.
            For i = 0 To ListView3.Columns.Count - 1
                wsxls.Cells(1, i + 1) = ListView3.Columns(i).Text
            Next
            For i = 0 To ListView3.Items.Count - 1
                For j = 0 To ListView3.Items(i).SubItems.Count - 1
                    wsxls.Cells(i + 2, j + 1) = ListView3.Items(i).SubItems(j).Text
                Next
            Next
            For i = 0 To ListView8.Columns.Count - 1
                wsxls.Cells(7, i + 1) = ListView8.Columns(i).Text
            Next
            For i = 0 To ListView8.Items.Count - 1
                For j = 0 To ListView8.Items(i).SubItems.Count - 1
                    wsxls.Cells(i + 8, j + 1) = ListView8.Items(i).SubItems(j).Text
                Next
            Next
            ' Blanks rows 1 to 13 in columns L to O (j 11..14 maps to columns 12..15) after both
            ' tables are written.
            For i = 0 To 12
                For j = 11 To 14
                    wsxls.Cells(i + 1, j + 1) = ""
                Next
            Next
            appxls.Cells.Select()
            appxls.Cells.EntireColumn.AutoFit()
            appxls.Cells.EntireRow.AutoFit()
            ' Bolds only columns A to K of the two header rows.
            appxls.Range("A1:k1").Select()
            appxls.Selection.Font.Bold = True
            appxls.Range("A7:k7").Select()
            appxls.Selection.Font.Bold = True
            appxls.Visible = True ' 使 Excel 可见
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears both lists and refills each with four rows numbered 1 to 4. Each row has only the
    ''' number and a step name in subitem 1.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Me.ListView3.Items.Clear()
        Me.ListView8.Items.Clear()
        ListView3.Items.Add("1")
        ListView3.Items(0).SubItems.Add("Denaturation")
        ListView3.Items.Add("2")
        ListView3.Items(1).SubItems.Add("Annealing")
        ListView3.Items.Add("3")
        ListView3.Items(2).SubItems.Add("Extension")
        ListView3.Items.Add("4")
        ListView3.Items(3).SubItems.Add("Finishing")
        ListView8.Items.Add("1")
        ListView8.Items(0).SubItems.Add("Denaturation")
        ListView8.Items.Add("2")
        ListView8.Items(1).SubItems.Add("Annealing")
        ListView8.Items.Add("3")
        ListView8.Items(2).SubItems.Add("Extension")
        ListView8.Items.Add("4")
        ListView8.Items(3).SubItems.Add("Finishing")
    End Sub

    ''' <summary>
    ''' Rebuilds Chart6 from ListView3 and Chart7 from ListView8. Each chart is in its own Try, so a
    ''' failure in one still lets the other be drawn.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Try
            Chart6.Series(0).Points.Clear()
            Chart6.Series(1).Points.Clear()
            ' Chart7 is cleared here, before any Chart6 point is added, so a later Chart6 error
            ' does not leave old Chart7 points.
            Chart7.Series(0).Points.Clear()
            Chart7.Series(1).Points.Clear()
            For i As Integer = 1 To ListView3.Items.Count
                Chart6.Series(1).SmartLabelStyle.AllowOutsidePlotArea = DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
                Chart6.Series(1).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                Chart6.Series(1).SmartLabelStyle.MovingDirection = DataVisualization.Charting.LabelAlignmentStyles.Right
                Chart6.Series(0).SmartLabelStyle.MinMovingDistance = 25
                ' Series 0 gets three Y values from the row: column 5, column 5 plus column 6, and
                ' column 5 minus column 6. For 95 and 2 this gives 95, 97 and 93. Its X label is
                ' column 1 followed by column 10 in parentheses.
                Chart6.Series(0).Points.AddXY(ListView3.Items(i - 1).SubItems(1).Text.ToString & "(" & ListView3.Items(i - 1).SubItems(10).Text.ToString & ")", CDbl(ListView3.Items(i - 1).SubItems(5).Text.ToString), CDbl(ListView3.Items(i - 1).SubItems(5).Text.ToString) + CDbl(ListView3.Items(i - 1).SubItems(6).Text.ToString), CDbl(ListView3.Items(i - 1).SubItems(5).Text.ToString) - CDbl(ListView3.Items(i - 1).SubItems(6).Text.ToString))
                Chart6.Series(1).Points.AddXY(ListView3.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView3.Items(i - 1).SubItems(5).Text))
                ' Points(i - 1) is the point just added, because the series was cleared first. The
                ' label shows column 5 to two decimals with a degree sign, for example "95.00°C".
                Chart6.Series(1).Points(i - 1).Label = FormatNumber(CDbl(ListView3.Items(i - 1).SubItems(5).Text.ToString), 2) & Chr(176) & "C"
                Chart6.Series(0).Points(i - 1).Label = "cycle 1  "
                ' A transparent label colour keeps the "cycle 1" text on the points but hides it.
                Chart6.Series(0).Points(i - 1).LabelForeColor = Color.Transparent
                Chart6.ChartAreas("ChartArea1").AxisY.Title = "Temperature(" & Chr(176) & "C)"
                ' NaN switches each axis bound back to automatic scaling. These settings are
                ' reapplied on every pass of the loop.
                Chart6.ChartAreas("ChartArea1").AxisY.Maximum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisX.Minimum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisX.Maximum = Double.NaN
                Chart6.ChartAreas("ChartArea1").AxisY.Minimum = Double.NaN
            Next

        Catch ex As Exception

        End Try
        ' The empty Catch above hides errors. A row with a non-numeric or missing column ends
        ' Chart6 plotting at that row with no message.
        Try
            For i As Integer = 1 To ListView8.Items.Count
                Chart7.Series(1).SmartLabelStyle.IsMarkerOverlappingAllowed = False
                Chart7.Series(1).SmartLabelStyle.MovingDirection = DataVisualization.Charting.LabelAlignmentStyles.Right
                Chart7.Series(0).SmartLabelStyle.MinMovingDistance = 25
                Chart7.Series(0).Points.AddXY(ListView8.Items(i - 1).SubItems(1).Text.ToString & "(" & ListView8.Items(i - 1).SubItems(10).Text.ToString & ")", CDbl(ListView8.Items(i - 1).SubItems(5).Text.ToString), CDbl(ListView8.Items(i - 1).SubItems(5).Text.ToString) + CDbl(ListView8.Items(i - 1).SubItems(6).Text.ToString), CDbl(ListView8.Items(i - 1).SubItems(5).Text.ToString) - CDbl(ListView8.Items(i - 1).SubItems(6).Text.ToString))
                Chart7.Series(1).Points.AddXY(ListView8.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView8.Items(i - 1).SubItems(5).Text))
                ' Same layout as Chart6, but values are labelled in mG and the X axis is titled
                ' Phase.
                Chart7.Series(1).Points(i - 1).Label = FormatNumber(CDbl(ListView8.Items(i - 1).SubItems(5).Text.ToString), 2) & " mG"
                Chart7.Series(0).Points(i - 1).Label = "cycle 1  "
                Chart7.Series(0).Points(i - 1).LabelForeColor = Color.Transparent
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
End Class
