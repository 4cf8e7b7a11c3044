' Stand-in for the serial temperature/flux device. Run under socat as the cable:
'   device.exe READINGS [LOG]
' Writes the lines of READINGS ("temperature|magnetization", e.g. 94.8|350.2) to standard output,
' one a second, then stays alive writing nothing more. Every byte read from standard input (what
' the program writes, "0" or "1") is appended as is to LOG (default READINGS.log, emptied at start).
' Ends when standard input closes (socat has gone).
Module Device
    Private logFile As FileStream

    Sub Main(args As String())
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: device.exe READINGS [LOG]")
            Environment.Exit(2)
        End If
        Dim lines = File.ReadAllLines(args(0))
        Dim logPath = If(args.Length > 1 AndAlso args(1) <> "", args(1), args(0) & ".log")
        logFile = New FileStream(logPath, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
        Dim reader As New Thread(AddressOf ReadInput)
        reader.IsBackground = True
        reader.Start()
        Dim output = Console.OpenStandardOutput()
        Try
            For Each line In lines
                Dim bytes = Encoding.ASCII.GetBytes(line.TrimEnd(ChrW(13)) & vbLf)
                output.Write(bytes, 0, bytes.Length)
                output.Flush()
                Thread.Sleep(1000)
            Next
        Catch ex As IOException
            Environment.Exit(0)
        End Try
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub ReadInput()
        Dim input = Console.OpenStandardInput()
        Dim buffer(0) As Byte
        While input.Read(buffer, 0, 1) = 1
            logFile.Write(buffer, 0, 1)
            logFile.Flush()
        End While
        Environment.Exit(0)
    End Sub
End Module
