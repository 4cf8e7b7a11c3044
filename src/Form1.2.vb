' Moves readings between a serial device, an on-screen list (ListView1), two charts and the
' Temperature and Config tables of the MySQL database named in TextBox1. Button17 starts Timer1 in
' every mode except "Slave Calibration" and "Clear data". Each Timer1 tick either closes the port
' or opens it and reads one "|"-separated line, so a reading is taken at most on every other tick.
' Limits are read from the third column of ListView5, and a reading that passes them is appended
' to ListView1, inserted into Temperature, reloaded into the grid through Button3 and plotted.
' Every database step puts a fresh connection into the shared Mysqlcon field and disposes it in a
' Finally block.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handlers overwrite this field with a new connection before each database step, so it holds
    ''' whichever connection was created last.
    ''' </summary>
    Dim Mysqlcon As MySqlConnection
    ''' <summary>
    ''' Holds only the most recent command; each database step replaces it.
    ''' </summary>
    Dim COMMAND As MySqlCommand

    ''' <summary>
    ''' Timer1_Tick, Button26 and Button27 read the port name and baud rate from these two boxes
    ''' each time they open SerialPort1.
    ''' </summary>
    Friend WithEvents CmbScanPort As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBaud As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextBox34, TextBox3, TextBox4 and TextBox5 supply the four values for the manual insert in
    ''' Button4.
    ''' </summary>
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox6 is the user id in every connection string, and TextBox1 is both the connection's
    ''' database and the schema that qualifies each table name.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Chart1 plots the first field of each reading against its clock time, and Chart2 plots the
    ''' second field.
    ''' </summary>
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart

    ''' <summary>
    ''' Wraps the name in backticks and doubles any backtick inside it, so MySQL reads it as one
    ''' identifier; for example my`db becomes `my``db`.
    ''' </summary>
    Private Function QuotedDatabaseName() As String
        Return "`" & TextBox1.Text.Replace("`", "``") & "`"
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Mysqlcon = New MySqlConnection
        ' The connection string is built from My.Settings.Server, TextBox6, TextBox2 and TextBox1
        ' again in every handler that touches the database.
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
           & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim sAdapt As MySqlDataAdapter
        Dim dtable As DataTable
        Dim bsource As BindingSource

        sAdapt = New MySqlDataAdapter
        dtable = New DataTable
        bsource = New BindingSource

        Try
            Mysqlcon.Open()
            Dim query As String
            ' Qualifying the table with the quoted database name sends the query to that schema,
            ' whatever the connection's default database is.
            query = "SELECT * FROM " & QuotedDatabaseName() & ".Temperature"
            COMMAND = New MySqlCommand(query, Mysqlcon)
            sAdapt.SelectCommand = COMMAND
            ' Fill loads every row of Temperature, so the grid always shows the whole table rather
            ' than only new rows.
            sAdapt.Fill(dtable)

            bsource.DataSource = dtable
            DataGridView1.DataSource = bsource
            sAdapt.Update(dtable)

            Mysqlcon.Close()

            ' Widths are set by column position, so the table must return at least four columns.
            ' An out-of-range index here is not a MySqlException, so it escapes this Catch.
            DataGridView1.Columns(0).Width = 40
            DataGridView1.Columns(1).Width = 50
            DataGridView1.Columns(2).Width = 70
            DataGridView1.Columns(3).Width = 80


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            Mysqlcon.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row taken from four text boxes. The values go in as text parameters, which
    ''' leaves any conversion to the server.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Mysqlcon = New MySqlConnection
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
           & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim reader As MySqlDataReader
        Try
            Mysqlcon.Open()
            Dim query As String
            query = "insert into " & QuotedDatabaseName() & ".Temperature(Nomor,Waktu,Temperature,Magnetization) values(@Nomor, @Waktu, @Temperature, @Magnetization)"
            COMMAND = New MySqlCommand(query, Mysqlcon)
            COMMAND.Parameters.AddWithValue("@Nomor", TextBox4.Text)
            COMMAND.Parameters.AddWithValue("@Waktu", TextBox3.Text)
            COMMAND.Parameters.AddWithValue("@Temperature", TextBox5.Text)
            COMMAND.Parameters.AddWithValue("@Magnetization", TextBox34.Text)
            ' ExecuteReader runs the insert, and "Data Saved" is shown only if no MySqlException
            ' was raised first.
            reader = COMMAND.ExecuteReader
            MessageBox.Show("Data Saved")

            Mysqlcon.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            Mysqlcon.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Waits Dt seconds by spinning in a loop that calls DoEvents, so the form stays responsive and
    ''' further Timer1 ticks can run before the caller resumes.
    ''' </summary>
    Sub wait(ByVal Dt As Double)
        Dim DDay As Double = Date.Today.ToOADate
        Dim STime As Double = Date.Now.TimeOfDay.TotalSeconds
        Dim NDay As Double
        Dim NTime As Double
        Dim DDiff As Double
        Try
            Do
                Application.DoEvents()
                NDay = Date.Today.ToOADate
                NTime = Date.Now.TimeOfDay.TotalSeconds
                DDiff = NDay - DDay
                ' Adds 86400 seconds for each day passed since the start, so the wait survives
                ' midnight. For example, starting at 86399 s with Dt = 1, a check just after
                ' midnight gives 0 + 86400 = 86400, which ends the loop.
                NTime = NTime + (24 * 60 * 60 * DDiff)
            Loop Until NTime >= STime + Dt
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row from Temperature. ListView1 and the charts are left as they are.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Mysqlcon = New MySqlConnection
        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
           & TextBox2.Text & "';database='" & TextBox1.Text & "'"
        Dim reader As MySqlDataReader
        Try
            Mysqlcon.Open()
            Dim query As String
            query = "Truncate TABLE " & QuotedDatabaseName() & ".Temperature"
            COMMAND = New MySqlCommand(query, Mysqlcon)
            reader = COMMAND.ExecuteReader
            MessageBox.Show("Previous data deleted")

            Mysqlcon.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            Mysqlcon.Dispose()
        End Try
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Empties only the on-screen list; rows already stored in the database stay.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        ListView1.Items.Clear()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

        ' Only "Slave Calibration" saves the configuration and starts Timer2, and "Clear data" empties
        ' the readings list. Every other mode just starts Timer1 polling.
        If ComboBox1.Text = "Slave Calibration" Then
            'calibration function

            If ListView5.Items(2).SubItems(2).Text = "" Then 'to check the config data wether it is written or not
                MsgBox("Configuration is empty")
            Else
                ' The status cell in ListView5 row 2 is empty until a run has been configured. Yes
                ' rewrites Config and starts Timer2; No marks the status OFF and aborts.
                Dim answer = MessageBox.Show("Delete Previous data?", ComboBox1.Text, MessageBoxButtons.YesNo)

                If answer = DialogResult.Yes Then
                    Mysqlcon = New MySqlConnection
                    Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
                       & TextBox2.Text & "';database='" & TextBox1.Text & "'"
                    Mysqlcon.Close()

                    Dim reader As MySqlDataReader
                    Try
                        Mysqlcon.Open()
                        Dim query As String
                        ' Config is emptied first so that the inserts below replace the stored
                        ' configuration instead of adding to it.
                        query = "TRUNCATE TABLE " & QuotedDatabaseName() & ".Config"
                        COMMAND = New MySqlCommand(query, Mysqlcon)
                        reader = COMMAND.ExecuteReader
                        Mysqlcon.Close()

                    Catch ex As MySqlException
                        MessageBox.Show(ex.Message)
                    Finally
                        Mysqlcon.Dispose()
                    End Try

                    ' The connection above was disposed in Finally, so the inserts get a new one.
                    Mysqlcon = New MySqlConnection
                    Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
                       & TextBox2.Text & "';database='" & TextBox1.Text & "'"
                    Try
                        MessageBox.Show("Calibration is started")
                        ' The status is set to ON before the loop, so the stored copy of row 2
                        ' records ON.
                        ListView5.Items(2).SubItems(2).Text = "ON"
                        Dim upperlim As Integer = ListView5.Items.Count
                        ' Writes one Config row per ListView5 item, opening and closing the
                        ' connection for each insert. a1 runs from 1 to Count, so a1 - 1 covers
                        ' indices 0 to Count - 1, and an empty list writes nothing. Each item
                        ' needs four sub items.
                        For a1 As Integer = 1 To upperlim 'Loop to record the config data to database
                            Mysqlcon.Open()
                            Dim query As String
                            query = "insert into " & QuotedDatabaseName() & ".Config(No,Config,Codes,Cycle) values(@No, @Config, @Codes, @Cycle)"
                            COMMAND = New MySqlCommand(query, Mysqlcon)
                            COMMAND.Parameters.AddWithValue("@No", ListView5.Items(a1 - 1).SubItems(0).Text)
                            COMMAND.Parameters.AddWithValue("@Config", ListView5.Items(a1 - 1).SubItems(1).Text)
                            COMMAND.Parameters.AddWithValue("@Codes", ListView5.Items(a1 - 1).SubItems(2).Text)
                            COMMAND.Parameters.AddWithValue("@Cycle", ListView5.Items(a1 - 1).SubItems(3).Text)
                            reader = COMMAND.ExecuteReader
                            Mysqlcon.Close()
                        Next

                        ' A separate connection clears the earlier readings from Temperature, so
                        ' the calibration starts with an empty table.
                        Mysqlcon = New MySqlConnection
                        Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
                           & TextBox2.Text & "';database='" & TextBox1.Text & "'"
                        Try
                            Mysqlcon.Open()
                            Dim query As String
                            query = "Truncate TABLE " & QuotedDatabaseName() & ".Temperature"
                            COMMAND = New MySqlCommand(query, Mysqlcon)
                            reader = COMMAND.ExecuteReader
                            Mysqlcon.Close()
                        Catch ex As MySqlException
                            MessageBox.Show(ex.Message)
                        Finally
                            Mysqlcon.Dispose()
                        End Try

                        'start the timer for monitoring purposes
                        Timer2.Enabled = True
                        ' Timer2 is started with a one-second interval. This branch does not start
                        ' Timer1.
                        Timer2.Interval = 1000
                        Timer2.Start()

                        ' The charts are cleared to match the emptied Temperature table.
                        Chart1.Series(0).Points.Clear()
                        Chart2.Series(0).Points.Clear()
                    Catch ex As MySqlException
                        MessageBox.Show(ex.Message)
                    Finally
                        Mysqlcon.Dispose()
                    End Try
                Else
                    ' Reached when the user answers No; nothing in the database changes.
                    ListView5.Items(2).SubItems(2).Text = "OFF"
                    MsgBox("Calibration Aborted")
                End If
            End If

        ElseIf ComboBox1.Text = "Clear data" Then
            ' Sets the status to "Clear" and empties the list, but stored rows stay.
            ListView5.Items(2).SubItems(2).Text = "Clear"
            ListView1.Items.Clear()
        Else
            ' Polls once per second. Because each tick toggles the port, a reading comes in at
            ' most every two seconds.
            Timer1.Enabled = True
            Timer1.Interval = 1000
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim datetime1 As DateTime
        datetime1 = DateTime.Now()
        ' A 12-hour clock with AM/PM, unlike the 24-hour HH:mm:ss stored with each reading.
        Label57.Text = datetime1.ToString("hh:mm:ss  tt")

        Dim data() As String
        Try

            ' otimeno is the 1-based number of the row about to be added. With 5 rows already
            ' listed it is 6, and the new item sits at index 5.
            Dim otimeno As Integer = ListView1.Items.Count + 1

            ' An open port is only closed on this tick; the next tick reopens it with the current
            ' combo box choices and reads.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            Else
                ' An empty selection gives baud 0 or an empty port name, which these setters
                ' reject. The resulting exception ends the tick through the final Catch.
                SerialPort1.BaudRate = CInt(CmbBaud.SelectedItem)
                SerialPort1.PortName = CStr(CmbScanPort.SelectedItem)


                SerialPort1.Open()

                ' ReadLine blocks the UI thread until a newline arrives. If the port's read
                ' timeout expires first, the TimeoutException lands in the final Catch.
                Dim sdata As String = SerialPort1.ReadLine.ToString 'Retrieve data from serial port
                If sdata <> "" And sdata <> " " Then
                    ' The line is expected to look like "25.3|410": the first field is checked
                    ' against the temperature limits and the second against the magnetic limits.
                    data = sdata.Split("|"c) 'Split the string

                    ' ListView5 row 7 selects which quantity is alarmed and row 8 holds its
                    ' threshold. For example, with "Temperature (Deg C)" and 60, a reading of 61.2
                    ' stops both timers and leaves the port open until Button8 closes it.
                    If CDbl(data(0)) > CDbl(ListView5.Items(8).SubItems(2).Text) And ListView5.Items(7).SubItems(2).Text = "Temperature (Deg C)" Then
                        Timer2.Enabled = False
                        Timer2.Stop()
                        Timer1.Enabled = False
                        Timer1.Stop()
                        MsgBox("Overheating occured")
                        Exit Sub

                    ElseIf CDbl(data(1)) > CDbl(ListView5.Items(8).SubItems(2).Text) And ListView5.Items(7).SubItems(2).Text = "Magnetic (mG)" Then          'check magnetic gauss alarm
                        ' The same stop applies to the second field when row 7 selects "Magnetic
                        ' (mG)".
                        Timer2.Enabled = False
                        Timer2.Stop()
                        Timer1.Enabled = False
                        Timer1.Stop()
                        MsgBox("Over Magnetic flux")
                        Exit Sub

                    Else
                        'Validate the retrieved data and plotting into the datagrids and chart
                        If IsNumeric(data(0)) And CDbl(data(0)) > CDbl(ListView5.Items(5).SubItems(2).Text) And data(0) <> "" And CDbl(data(0)) < CDbl(ListView5.Items(3).SubItems(2).Text) And IsNumeric(data(1)) And CDbl(data(1)) > CDbl(ListView5.Items(6).SubItems(2).Text) And data(1) <> "" And CDbl(data(1)) < CDbl(ListView5.Items(4).SubItems(2).Text) Then

                            ' Reached only when row 5 < first field < row 3 and row 6 < second
                            ' field < row 4, all strict; with limits 20 and 80, 25.3 passes and 80
                            ' fails. And does not short-circuit, so a non-numeric field makes CDbl
                            ' throw into the final Catch instead of reaching wait.
                            ListView1.ForeColor = Color.White
                            ' The item text equals otimeno, so list numbers stay consecutive until
                            ' the list is cleared.
                            ListView1.Items.Add((ListView1.Items.Count + 1).ToString)
                            ListView1.Items(otimeno - 1).SubItems.Add(DateTime.Now.ToString("HH:mm:ss"))
                            ' Passing each value through CDbl normalises its text; for example
                            ' 025.30 is listed as 25.3.
                            ListView1.Items(otimeno - 1).SubItems.Add(CStr(CDbl(data(0))))
                            ListView1.Items(otimeno - 1).SubItems.Add(CStr(CDbl(data(1))))
                            ListView1.Items(otimeno - 1).EnsureVisible()

                            ' From the third row on, the newest row turns blue and the one before
                            ' it turns orange. At otimeno 4, row 4 becomes blue and row 3, blue
                            ' until now, becomes orange.
                            If otimeno > 2 Then
                                ListView1.Items(otimeno - 1).BackColor = System.Drawing.Color.Blue
                                ListView1.Items(otimeno - 2).BackColor = System.Drawing.Color.Orange

                            End If

                            Mysqlcon = New MySqlConnection
                            Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
                               & TextBox2.Text & "';database='" & TextBox1.Text & "'"
                            Dim reader As MySqlDataReader
                            Try
                                Mysqlcon.Open()
                                Dim query As String
                                query = "insert into " & QuotedDatabaseName() & ".Temperature(Nomor,Waktu,Temperature,Magnetization) values(@Nomor, @Waktu, @Temperature, @Magnetization)"
                                COMMAND = New MySqlCommand(query, Mysqlcon)
                                ' The values are read back from the row just added, so the stored
                                ' row matches what the list shows.
                                COMMAND.Parameters.AddWithValue("@Nomor", ListView1.Items(otimeno - 1).SubItems(0).Text)
                                COMMAND.Parameters.AddWithValue("@Waktu", ListView1.Items(otimeno - 1).SubItems(1).Text)
                                COMMAND.Parameters.AddWithValue("@Temperature", ListView1.Items(otimeno - 1).SubItems(2).Text)
                                COMMAND.Parameters.AddWithValue("@Magnetization", ListView1.Items(otimeno - 1).SubItems(3).Text)
                                reader = COMMAND.ExecuteReader
                                Mysqlcon.Close()
                            Catch ex As MySqlException
                                MessageBox.Show(ex.Message)
                            Finally
                                Mysqlcon.Dispose()

                            End Try

                            ' Reloads the whole Temperature table into the grid after every
                            ' accepted reading.
                            Button3.PerformClick() 'update datagridview after inserting value into database
                            ' The scroll bar settings are applied again on every accepted reading,
                            ' although they do not change.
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

                            ' The X values are time strings, so points are placed as labels in
                            ' arrival order; the Y values are parsed back from the list text.
                            Chart1.Series(0).Points.AddXY(ListView1.Items(otimeno - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(otimeno - 1).SubItems(2).Text.ToString))
                            Chart2.Series(0).Points.AddXY(ListView1.Items(otimeno - 1).SubItems(1).Text.ToString, CDbl(ListView1.Items(otimeno - 1).SubItems(3).Text.ToString))

                        Else
                            ' An out-of-range reading is dropped and the tick pauses for one
                            ' second.
                            wait(1)
                        End If
                    End If
                Else
                    ' A blank or single-space line is skipped with the same one-second pause.
                    wait(1)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes ListView1 to a text file, one row per line, with fields separated by " | ".
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Try
            Dim dlgSave As New SaveFileDialog
            dlgSave.FileName = ""
            dlgSave.Filter = "Text Files (*.txt)|*.txt"
            dlgSave.Title = "Save"
            ' The dialog result is not checked. After Cancel, FileName stays "", the StreamWriter
            ' constructor throws, and the Catch leaves no file written.
            dlgSave.ShowDialog()

            Dim strmWriter As New System.IO.StreamWriter(dlgSave.FileName)

            Dim head As String = ""

            'Make the header row of All column names
            For Each header As ColumnHeader In ListView1.Columns
                ' Joins the column titles with " | ", so titles A, B and C give "A | B | C".
                If String.IsNullOrEmpty(head) Then
                    head = header.Text
                Else
                    head &= " | " + header.Text
                End If
            Next
            strmWriter.Write(head + vbNewLine)

            ' Each row is written with exactly four sub items; a row with fewer makes the export
            ' stop at that point.
            For i = 1 To ListView1.Items.Count

                strmWriter.Write(ListView1.Items(i - 1).SubItems(0).Text & _
                    " | " & ListView1.Items(i - 1).SubItems(1).Text & _
                    " | " & ListView1.Items(i - 1).SubItems(2).Text & _
                    " | " & ListView1.Items(i - 1).SubItems(3).Text & _
                    vbCrLf)
            Next
            strmWriter.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If ComboBox1.Text = "Slave Calibration" Then

            ' An empty status means calibration was never started, and Exit Sub skips the Timer1
            ' and port shutdown at the end.
            If ListView5.Items(2).SubItems(2).Text = "" Then
                MsgBox("There are no run")
                Exit Sub
            Else
                Mysqlcon = New MySqlConnection
                Mysqlcon.ConnectionString = "server=" & My.Settings.Server & ";userid='" & TextBox6.Text & "';password='" _
                   & TextBox2.Text & "';database='" & TextBox1.Text & "'"

                Try
                    MessageBox.Show("Calibration is stopped")
                    ' OFF is stored with a new set of Config rows. Config is not truncated first
                    ' here, so these rows follow the ones written when the run started.
                    ListView5.Items(2).SubItems(2).Text = "OFF"
                    Dim upperlim As Integer = ListView5.Items.Count
                    For a1 As Integer = 1 To upperlim
                        Mysqlcon.Open()
                        Dim query As String
                        Dim reader As MySqlDataReader
                        query = "insert into " & QuotedDatabaseName() & ".Config(No,Config,Codes,Cycle) values(@No, @Config, @Codes, @Cycle)"
                        COMMAND = New MySqlCommand(query, Mysqlcon)
                        COMMAND.Parameters.AddWithValue("@No", ListView5.Items(a1 - 1).SubItems(0).Text)
                        COMMAND.Parameters.AddWithValue("@Config", ListView5.Items(a1 - 1).SubItems(1).Text)
                        COMMAND.Parameters.AddWithValue("@Codes", ListView5.Items(a1 - 1).SubItems(2).Text)
                        COMMAND.Parameters.AddWithValue("@Cycle", ListView5.Items(a1 - 1).SubItems(3).Text)
                        reader = COMMAND.ExecuteReader
                        Mysqlcon.Close()
                    Next

                    Timer2.Stop()
                    Timer2.Enabled = False
                Catch ex As MySqlException
                    MessageBox.Show(ex.Message)
                Finally
                    Mysqlcon.Dispose()
                End Try
            End If
        End If
        ' Stops polling and closes the port in every mode, apart from the early exit above.
        Timer1.Stop()
        SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' Reopens the port with the current combo box choices, sends the single character "0" and
    ''' closes it. Any failure is ignored without a message.
    ''' </summary>
    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        Try
            SerialPort1.Close()
            SerialPort1.BaudRate = CInt(CmbBaud.SelectedItem)
            SerialPort1.PortName = CStr(CmbScanPort.SelectedItem)
            SerialPort1.Open()
            SerialPort1.Write("0")
            SerialPort1.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as Button26, but sends "1".
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Try
            SerialPort1.Close()
            SerialPort1.BaudRate = CInt(CmbBaud.SelectedItem)
            SerialPort1.PortName = CStr(CmbScanPort.SelectedItem)
            SerialPort1.Open()
            SerialPort1.Write("1")
            SerialPort1.Close()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs)

    End Sub
End Class
