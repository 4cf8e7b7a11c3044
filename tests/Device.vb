''' <summary>
''' Test helper: plays readings through the device stand-in (stubs/device/start) on /dev/ttyUSB0
''' and returns the path of the log of what the device received.
''' </summary>
Public Module Device
    Private ReadOnly Folder As String = IO.Path.GetFullPath(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../stubs/device"))

    Public Function Start(ParamArray readings() As String) As String
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(file, readings)
        Process.Start("bash", IO.Path.Combine(Folder, "start") & " " & file).WaitForExit()
        Return file & ".log"
    End Function

    ''' <summary>Stops the stand-in that Start started, if one runs.</summary>
    Public Sub [Stop]()
        Dim pid = Folder & "/bin/socat.pid"
        If Not IO.File.Exists(pid) Then Return
        Process.Start("bash", "-c ""kill $(cat " & pid & "); rm " & pid & """").WaitForExit()
        WaitFor(Function() Not IO.File.Exists("/dev/ttyUSB0"), 10)
    End Sub

    ''' <summary>Scans and selects the stand-in's port, then writes the configuration at 9600 baud.</summary>
    Public Sub Configure(form As Form1, alarmType As String)
        Ui.Click(form.Button35)
        form.CmbScanPort.DroppedDown = False
        form.CmbScanPort.SelectedItem = "/dev/ttyUSB0"
        form.CmbBaud.SelectedItem = "9600"
        form.ComboBox11.Text = alarmType
        Ui.Click(form.Button39)
    End Sub

    Public Sub WaitFor(condition As Func(Of Boolean), seconds As Integer)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < until
            Ui.Pump(100)
        End While
    End Sub
End Module
