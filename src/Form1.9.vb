' Handles the controls of the main form. Button10 plots ListView1 readings on two charts, filtered
' by limits typed into text boxes. Button39 copies the configuration fields into column 2 of
' ListView5, and Button13 then empties the Config table and inserts every ListView5 row. Button14
' empties the table and blanks that column. Timer2 clicks two other buttons on each tick and shows
' the time, and Button5 copies calibration values from ListView12 into text boxes. The database
' handlers share the Mysqlcon and COMMAND fields.
Imports System
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds both charts from ListView1: column 1 is the X label, column 2 (temperature) goes to
    ''' Chart1 within TextBox36 and TextBox37, and column 3 (magnetization) goes to Chart2 within
    ''' TextBox43 and TextBox44. The limits are exclusive, so with limits 10 and 20 a reading of 20
    ''' is not plotted.
    ''' </summary>
    Private Sub Button10_Click_2(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        ' Clearing first makes each click a full rebuild instead of adding to the points already
        ' plotted.
        Chart1.Series(0).Points.Clear()
        Chart2.Series(0).Points.Clear()

        ' i runs from 1 and rows are read at i - 1. With an empty ListView1 the loop body never
        ' runs, so the charts stay empty and the scroll bar setup is not applied.
        For i = 1 To ListView1.Items.Count Step 1

            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.Size = 10
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.SmallScroll
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
            Chart1.ChartAreas("ChartArea1").AxisX.ScrollBar.Enabled = True

            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.Size = 10
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.SmallScroll
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.IsPositionedInside = True
            Chart1.ChartAreas("ChartArea1").AxisY.ScrollBar.Enabled = True

            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.Size = 10
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.SmallScroll
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.IsPositionedInside = True
            Chart2.ChartAreas("ChartArea1").AxisX.ScrollBar.Enabled = True

            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.Size = 10
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.SmallScroll
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.IsPositionedInside = True
            Chart2.ChartAreas("ChartArea1").AxisY.ScrollBar.Enabled = True

            ' AndAlso stops before CDbl when the cell is "" or a single space. Any other
            ' non-numeric cell, or an empty limit box, throws an uncaught conversion error. With
            ' limits 10 and 20, a cell "15.5" is plotted.
            If (ListView1.Items(i - 1).SubItems(2).Text.ToString <> "") AndAlso (ListView1.Items(i - 1).SubItems(2).Text.ToString <> " ") AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) > CDec(TextBox36.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) < CDec(TextBox37.Text) Then
                ' The column 1 text goes in as the X value, so each point is labelled with it
                ' instead of being placed on a numeric X scale.
                Chart1.Series(0).Points.AddXY(ListView1.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString))

                ' The Y range comes from TextBox17 and TextBox18 and is converted implicitly from
                ' text. It is set only when at least one point passes the filter.
                Chart1.ChartAreas("ChartArea1").AxisY.Minimum = TextBox17.Text
                Chart1.ChartAreas("ChartArea1").AxisY.Maximum = TextBox18.Text

                ' NaN returns both X limits to automatic scaling.
                Chart1.ChartAreas("ChartArea1").AxisX.Maximum = (Double.NaN)
                Chart1.ChartAreas("ChartArea1").AxisX.Minimum = (Double.NaN)
            End If

            If (ListView1.Items(i - 1).SubItems(3).Text.ToString <> "") AndAlso (ListView1.Items(i - 1).SubItems(3).Text.ToString <> " ") AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) > CDec(TextBox43.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) < CDec(TextBox44.Text) Then
                Chart2.Series(0).Points.AddXY(ListView1.Items(i - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString))

                ' Chart2 takes its Y range from TextBox50 and TextBox51, set again only when a
                ' point is added.
                Chart2.ChartAreas("ChartArea1").AxisY.Minimum = TextBox50.Text
                Chart2.ChartAreas("ChartArea1").AxisY.Maximum = TextBox51.Text

                Chart2.ChartAreas("ChartArea1").AxisX.Maximum = (Double.NaN)
                Chart2.ChartAreas("ChartArea1").AxisX.Minimum = (Double.NaN)
            End If

            If (ListView1.Items(i - 1).SubItems(3).Text.ToString <> "") AndAlso (ListView1.Items(i - 1).SubItems(3).Text.ToString <> " ") AndAlso (ListView1.Items(i - 1).SubItems(2).Text.ToString <> "") AndAlso (ListView1.Items(i - 1).SubItems(2).Text.ToString <> " ") AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) > CDec(TextBox36.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(2).Text.ToString) < CDec(TextBox37.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) > CDec(TextBox43.Text) AndAlso CDbl(ListView1.Items(i - 1).SubItems(3).Text.ToString) < CDec(TextBox44.Text) Then

            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears only the port and baud fields, where Button1 clears all nine configuration fields.
    ''' </summary>
    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        'Program Config
        CmbScanPort.Text = ""
        CmbBaud.Text = ""
    End Sub

    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click

        ' Needs at least 10 rows with a third column, otherwise indexing throws. Rows 3 and 5 take
        ' the temperature upper and lower limits (TextBox37, TextBox36), and rows 4 and 6 take the
        ' magnetization limits (TextBox44, TextBox43).
        ListView5.Items(0).SubItems(2).Text = CmbScanPort.Text
        ListView5.Items(1).SubItems(2).Text = CmbBaud.Text
        ListView5.Items(2).SubItems(2).Text = "OFF"
        ListView5.Items(3).SubItems(2).Text = TextBox37.Text
        ListView5.Items(4).SubItems(2).Text = TextBox44.Text
        ListView5.Items(5).SubItems(2).Text = TextBox36.Text
        ListView5.Items(6).SubItems(2).Text = TextBox43.Text
        ListView5.Items(7).SubItems(2).Text = ComboBox11.Text
        ListView5.Items(8).SubItems(2).Text = TextBox28.Text
        ListView5.Items(9).SubItems(2).Text = TextBox10.Text
    End Sub

    Private Sub Button13_Click_2(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        ' The connection string combines the server from settings with the user, password and
        ' database typed into TextBox6, TextBox2 and TextBox1.
        Mysqlcon = New MySqlConnection
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim reader As MySqlDataReader
        Dim query As String
        Mysqlcon.Close()
        Try
            Mysqlcon.Open()

            ' Doubling backticks keeps the database name inside its quoted identifier, so "my`db"
            ' becomes `my``db`.
            query = "TRUNCATE TABLE `" & TextBox1.Text.Replace("`", "``") & "`.Config"
            COMMAND = New MySqlCommand(query, Mysqlcon)
            ' ExecuteReader only runs the statement and its rows are never read. Closing the
            ' connection also ends the reader.
            reader = COMMAND.ExecuteReader
            Mysqlcon.Close()

            ' Shown only when the truncate succeeds. A MySqlException shows its message, and the
            ' insert phase below still runs.
            MessageBox.Show("Last Configuration Deleted")

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            ' A disposed connection is not reused, which is why a new one is created for the
            ' inserts.
            Mysqlcon.Dispose()
        End Try

        Mysqlcon = New MySqlConnection
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim reader2 As MySqlDataReader
        Try
            Mysqlcon.Open()
            query = "TRUNCATE TABLE `" & TextBox1.Text.Replace("`", "``") & "`.Config"
            Mysqlcon.Close()

            ' Each ListView5 row becomes one insert on a freshly opened connection. Cells 0 to 3
            ' bind to No, Config, Codes and Cycle, so every row needs four columns.
            For i = 1 To ListView5.Items.Count Step 1

                Mysqlcon.Open()
                query = "insert into `" & TextBox1.Text.Replace("`", "``") & "`.Config(No,Config,Codes,Cycle) values(@No, @Config, @Codes, @Cycle)"
                COMMAND = New MySqlCommand(query, Mysqlcon)
                COMMAND.Parameters.AddWithValue("@No", ListView5.Items(i - 1).SubItems(0).Text)
                COMMAND.Parameters.AddWithValue("@Config", ListView5.Items(i - 1).SubItems(1).Text)
                COMMAND.Parameters.AddWithValue("@Codes", ListView5.Items(i - 1).SubItems(2).Text)
                COMMAND.Parameters.AddWithValue("@Cycle", ListView5.Items(i - 1).SubItems(3).Text)
                ' If one insert fails, the rows before it stay in the table, the rest are skipped
                ' and the Catch shows the error.
                reader2 = COMMAND.ExecuteReader
                Mysqlcon.Close()

            Next
            ' Reached only after every row has been inserted.
            MessageBox.Show("New Configuration is Configured")
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            Mysqlcon.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the Config table and then blanks the value column of ListView5.
    ''' </summary>
    Private Sub Button14_Click_1(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        Mysqlcon = New MySqlConnection
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim reader As MySqlDataReader
        Dim query As String
        Try

            Mysqlcon.Open()

            query = "TRUNCATE TABLE `" & TextBox1.Text.Replace("`", "``") & "`.Config"
            COMMAND = New MySqlCommand(query, Mysqlcon)
            reader = COMMAND.ExecuteReader
            Mysqlcon.Close()

            MessageBox.Show("Last Configuration Deleted")

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            Mysqlcon.Dispose()
            ' This runs in Finally, so the values are cleared even when the truncate fails.
            For i = 1 To ListView5.Items.Count Step 1
                ListView5.Items(i - 1).SubItems(2).Text = ""
            Next
        End Try
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick

        ' PerformClick raises the Click handlers of Button3 and Button28 on every tick.
        Button3.PerformClick()
        Button28.PerformClick()
        Dim dat As DateTime = DateTime.Now
        ' "hh" is a 12-hour hour and "tt" is the AM/PM designator, so 14:05:09 shows as "02:05:09
        ' PM" with two spaces.
        Label57.Text = dat.ToString("hh:mm:ss  tt")
    End Sub


    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        'Program Config
        CmbScanPort.Text = ""
        CmbBaud.Text = ""
        TextBox37.Text = ""
        TextBox44.Text = ""
        TextBox36.Text = ""
        TextBox43.Text = ""
        ComboBox11.Text = ""
        TextBox28.Text = ""
        TextBox10.Text = ""
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        'Check Calibration Program Setup
        Try
            ' CDbl checks that each cell is numeric, and the result is turned back into text, so
            ' "1.50" is shown as "1.5".
            TextBox60.Text = CDbl(ListView12.Items(0).SubItems(2).Text)
            TextBox69.Text = CDbl(ListView12.Items(0).SubItems(4).Text)
            ' Columns 2 and 4 of rows 0 to 3 fill TextBox60 to TextBox63 and TextBox68 to
            ' TextBox71, in the order written.
            TextBox61.Text = CDbl(ListView12.Items(1).SubItems(2).Text)
            TextBox71.Text = CDbl(ListView12.Items(1).SubItems(4).Text)
            TextBox62.Text = CDbl(ListView12.Items(2).SubItems(2).Text)
            TextBox68.Text = CDbl(ListView12.Items(2).SubItems(4).Text)
            TextBox63.Text = CDbl(ListView12.Items(3).SubItems(2).Text)
            TextBox70.Text = CDbl(ListView12.Items(3).SubItems(4).Text)

            ' Columns 3 and 5 of the same four rows fill the second set of boxes.
            TextBox14.Text = CDbl(ListView12.Items(0).SubItems(3).Text)
            TextBox23.Text = CDbl(ListView12.Items(0).SubItems(5).Text)
            TextBox19.Text = CDbl(ListView12.Items(1).SubItems(3).Text)
            TextBox26.Text = CDbl(ListView12.Items(1).SubItems(5).Text)
            TextBox20.Text = CDbl(ListView12.Items(2).SubItems(3).Text)
            TextBox21.Text = CDbl(ListView12.Items(2).SubItems(5).Text)
            TextBox27.Text = CDbl(ListView12.Items(3).SubItems(3).Text)
            TextBox35.Text = CDbl(ListView12.Items(3).SubItems(5).Text)
        Catch ex As Exception

        End Try
    End Sub

End Class
