''' <summary>
''' Test helper: the local MariaDB that .ci/db prepares, and the login typed into Form1's boxes.
''' </summary>
Public Module Db
    Private Const Connection = "server=127.0.0.1;userid=workbench;password=workbench;database=workbench"

    ''' <summary>
    ''' One PCR cycle, "temperature|magnetization", one reading a second: near 25, then two readings in
    ''' each band of the design-time setpoints (95, 55, 72, 4, tolerance 2) with ramps between.
    ''' </summary>
    Public ReadOnly Cycle() As String = {"25|300", "25.5|310", "26|320", "60|330", "94|340", "95.5|350", "75|360",
        "60|370", "54|380", "56|390", "65|400", "71|410", "73|420", "30|430", "5|440", "3|450", "1|460"}

    Public Sub Login(form As Form1, Optional password As String = "workbench")
        form.TextBox6.Text = "workbench"
        form.TextBox2.Text = password
        form.TextBox1.Text = "workbench"
    End Sub

    Public Function Execute(sql As String, ParamArray values() As Object) As Object
        Using con As New MySql.Data.MySqlClient.MySqlConnection(Connection)
            con.Open()
            Dim command As New MySql.Data.MySqlClient.MySqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Sub Empty()
        Execute("TRUNCATE TABLE Temperature")
        Execute("TRUNCATE TABLE Config")
    End Sub

    ''' <summary>Appends readings one second apart, numbered on from the rows already in Temperature.</summary>
    Public Sub AddReadings(ParamArray readings() As String)
        Dim first As Integer = Count("Temperature")
        For i As Integer = first To first + readings.Length - 1
            Dim parts = readings(i - first).Split("|"c)
            Execute("INSERT INTO Temperature VALUES (@p0, @p1, @p2, @p3)", i + 1, TimeSpan.FromSeconds(36000 + i).ToString(), parts(0), parts(1))
        Next
    End Sub

    Public Function Count(table As String) As Long
        Return Execute("SELECT COUNT(*) FROM " & table)
    End Function
End Module
