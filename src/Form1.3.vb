' Loads temperature and magnetization readings from a MySQL table, keeps the rows inside user-set
' ranges, and labels each kept row in ListView1 with a cycle phase. Button28 opens the shared
' connection if needed and fills a DataTable with the filtered rows. It then walks the rows in
' order as a state machine: each row's temperature and the previous row's label pick the next
' label, moving through Denaturation, Annealing, Extension, Finishing and End Point with
' transition stages between. Readings where a phase is entered go to ListView6, and the last
' reading before each transition goes to ListView7. Button29 copies ListView1 into a new Excel
' sheet.
Imports MySql.Data.MySqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kept open between clicks. It is only rebuilt and opened while Closed, so credentials typed
    ''' after the first successful open are not applied.
    ''' </summary>
    Public sconnection As New MySqlConnection
    ''' <summary>
    ''' TextBox43 and TextBox44 hold the exclusive lower and upper magnetization bounds for the row
    ''' filter.
    ''' </summary>
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox36 and TextBox37 hold the exclusive lower and upper temperature bounds for the row
    ''' filter.
    ''' </summary>
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Row n of ListView7 collects the reading taken just before the nth transition stage. That row
    ''' is the last reading of the phase being left.
    ''' </summary>
    Friend WithEvents ListView7 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Rows 0 to 3 of ListView6 collect readings for Denaturation, Annealing, Extension and
    ''' Finishing, four sub-items per reading.
    ''' </summary>
    Friend WithEvents ListView6 As System.Windows.Forms.ListView

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click

        ListView1.Items.Clear()
        ' The phase rows keep only their names, so each analysis appends its stage readings to empty rows.
        For Each list As ListView In {ListView6, ListView7}
            For Each row As ListViewItem In list.Items
                While row.SubItems.Count > 1
                    row.SubItems.RemoveAt(1)
                End While
            Next
        Next
        ' An open connection is reused as is. A failed open shows the server message and stops
        ' before any query runs.
        If sconnection.State = ConnectionState.Closed Then
            Dim csb As New MySqlConnectionStringBuilder()
            csb.Server = My.Settings.Server
            csb.UserID = TextBox6.Text
            csb.Password = TextBox2.Text
            csb.Database = TextBox1.Text
            sconnection.ConnectionString = csb.ConnectionString
            Try
                sconnection.Open()
            Catch ex As MySqlException
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End If
        Dim query As String
        Dim da As New MySqlDataAdapter
        Dim cmd As New MySqlCommand
        Dim dtM As New DataTable

        Dim i, j As Integer
        j = 0

        ' Doubling backticks keeps the database name typed in TextBox1 inside one quoted
        ' identifier.
        query = "SELECT * FROM `" + TextBox1.Text.Replace("`", "``") + "`.Temperature"
        With cmd
            .CommandText = query
            .Connection = sconnection
        End With
        With da
            .SelectCommand = cmd
            .Fill(dtM)

        End With

        For i = 0 To dtM.Rows.Count - 1

            ' All four range bounds are exclusive, so a reading exactly on a limit is dropped. A blank
            ' or null reading is tested first and skips the row before any conversion.
            If (Not (Trim(dtM.Rows(i).Item("Temperature") & "") = "")) AndAlso ((Not (Trim(dtM.Rows(i).Item("Magnetization") & "") = ""))) AndAlso _
        (dtM.Rows(i).Item("Temperature") > CDbl(TextBox36.Text)) AndAlso (dtM.Rows(i).Item("Temperature") < CDbl(TextBox37.Text)) AndAlso _
        (CDbl(dtM.Rows(i).Item("Magnetization")) > CDbl(TextBox43.Text)) AndAlso (CDbl(dtM.Rows(i).Item("Magnetization")) < CDbl(TextBox44.Text)) Then
                ' j counts only accepted rows, so the numbers in ListView1 run 1, 2, 3 with no
                ' gaps for skipped rows.
                j = j + 1

                With ListView1
                    .Items.Add(CStr(j))

                    With .Items(.Items.Count - 1).SubItems
                        ' Sub-item layout per row: 0 sequence number, 1 Waktu, 2 Temperature, 3
                        ' Magnetization. The loop below adds 4 temperature change, 5 magnetization
                        ' change and 6 phase label.
                        .Add(dtM.Rows(i).Item("Waktu"))
                        .Add(dtM.Rows(i).Item("Temperature"))
                        .Add(dtM.Rows(i).Item("Magnetization"))
                    End With
                End With
            End If


        Next

        ' l is one-based, so Items(l - 1) is the current row and Items(l - 2) the previous one.
        For l As Integer = 1 To ListView1.Items.Count
            If l > 2 Then
                ' Subtracting and comparing sub-item text relies on late-bound conversion of the
                ' strings to Double. Text that is not numeric throws here.
                ListView1.Items(l - 1).SubItems.Add(ListView1.Items(l - 1).SubItems.Item(2).Text - ListView1.Items(l - 2).SubItems.Item(2).Text)
                ListView1.Items(l - 1).SubItems.Add(ListView1.Items(l - 1).SubItems.Item(3).Text - ListView1.Items(l - 2).SubItems.Item(3).Text)
                ' Denaturation does not check the previous label. Any row within TextBox60 ±
                ' TextBox69 restarts the cycle, and each such row appends another reading to
                ' ListView6 row 0. Because And does not short-circuit, every operand is evaluated
                ' in each test.
                If (CDbl(TextBox60.Text) - CDbl(TextBox69.Text) <= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 1).SubItems.Item(2).Text <= CDbl(TextBox60.Text) + CDbl(TextBox69.Text)) Then
                    ListView1.Items(l - 1).SubItems.Add("Denaturation")
                    ListView1.Items(l - 1).BackColor = Color.Red
                    ListView6.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(2).Text))
                    ListView6.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(3).Text))
                    ListView6.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(0).Text))
                    ListView6.Items(0).SubItems.Add(ListView1.Items(l - 1).SubItems(1).Text)
                    ListView6.Items(0).BackColor = Color.Red


                ElseIf (CDbl(TextBox60.Text) - CDbl(TextBox69.Text) >= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Denaturation" And ListView1.Items(l - 1).SubItems.Item(2).Text >= CDbl(TextBox61.Text) + CDbl(TextBox71.Text)) Then
                    ' Worked example with TextBox60 = 95, TextBox69 = 2, TextBox61 = 55 and
                    ' TextBox71 = 2. After a Denaturation row, a reading of 80 satisfies 80 ≤ 93
                    ' and 80 ≥ 57, so it becomes "Initial to Annealing". The preceding
                    ' Denaturation row is then logged to ListView7.
                    ListView1.Items(l - 1).SubItems.Add("Initial to Annealing")
                    ListView1.Items(l - 1).BackColor = Color.LightGreen
                    ListView7.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(2).Text))
                    ListView7.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(3).Text))
                    ListView7.Items(0).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(0).Text))
                    ListView7.Items(0).SubItems.Add(ListView1.Items(l - 2).SubItems(1).Text)
                    ListView7.Items(0).BackColor = Color.LightGreen

                ElseIf (CDbl(TextBox61.Text) - CDbl(TextBox71.Text) <= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Initial to Annealing" And ListView1.Items(l - 1).SubItems.Item(2).Text <= CDbl(TextBox61.Text) + CDbl(TextBox71.Text)) Then
                    ' Annealing is entered only from "Initial to Annealing". Later rows in the
                    ' same band fall to the Else branch and inherit the label, so each entry logs
                    ' one reading.
                    ListView1.Items(l - 1).SubItems.Add("Annealing")
                    ListView1.Items(l - 1).BackColor = Color.LightBlue
                    ListView6.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(2).Text))
                    ListView6.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(3).Text))
                    ListView6.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(0).Text))
                    ListView6.Items(1).SubItems.Add(ListView1.Items(l - 1).SubItems(1).Text)
                    ListView6.Items(1).BackColor = Color.LightBlue
                ElseIf (CDbl(TextBox62.Text) - CDbl(TextBox68.Text) >= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Annealing" And ListView1.Items(l - 1).SubItems.Item(2).Text >= CDbl(TextBox61.Text) + CDbl(TextBox71.Text)) Then
                    ' The ceiling comes from the Extension band (TextBox62 - TextBox68). The floor
                    ' is the top of the Annealing band (TextBox61 + TextBox71).
                    ListView1.Items(l - 1).SubItems.Add("Initial to Extension")
                    ListView1.Items(l - 1).BackColor = Color.Yellow
                    ListView7.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(2).Text))
                    ListView7.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(3).Text))
                    ListView7.Items(1).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(0).Text))
                    ListView7.Items(1).SubItems.Add(ListView1.Items(l - 2).SubItems(1).Text)
                    ListView7.Items(1).BackColor = Color.Yellow
                ElseIf (CDbl(TextBox62.Text) - CDbl(TextBox68.Text) <= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Initial to Extension" And ListView1.Items(l - 1).SubItems.Item(2).Text <= CDbl(TextBox62.Text) + CDbl(TextBox68.Text)) Then
                    ' Extension is entered only after "Initial to Extension", when the temperature
                    ' lies within TextBox62 ± TextBox68.
                    ListView1.Items(l - 1).SubItems.Add("Extension")
                    ListView1.Items(l - 1).BackColor = Color.White
                    ListView6.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(2).Text))
                    ListView6.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(3).Text))
                    ListView6.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(0).Text))
                    ListView6.Items(2).SubItems.Add(ListView1.Items(l - 1).SubItems(1).Text)
                    ListView6.Items(2).BackColor = Color.White
                ElseIf (CDbl(TextBox62.Text) - CDbl(TextBox68.Text) >= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Extension" And ListView1.Items(l - 1).SubItems.Item(2).Text >= CDbl(TextBox63.Text) + CDbl(TextBox70.Text)) Then
                    ' The floor for this transition is the top of the Finishing band (TextBox63 +
                    ' TextBox70).
                    ListView1.Items(l - 1).SubItems.Add("Initial to Finishing")
                    ListView1.Items(l - 1).BackColor = Color.LightGray
                    ListView7.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(2).Text))
                    ListView7.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(3).Text))
                    ListView7.Items(2).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(0).Text))
                    ListView7.Items(2).SubItems.Add(ListView1.Items(l - 2).SubItems(1).Text)
                    ListView7.Items(2).BackColor = Color.LightGray

                ElseIf (CDbl(TextBox63.Text) - CDbl(TextBox70.Text) <= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Initial to Finishing" And ListView1.Items(l - 1).SubItems.Item(2).Text <= CDbl(TextBox63.Text) + CDbl(TextBox70.Text)) Then
                    ListView1.Items(l - 1).SubItems.Add("Finishing")
                    ListView1.Items(l - 1).BackColor = Color.Violet
                    ListView6.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(2).Text))
                    ListView6.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(3).Text))
                    ListView6.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 1).SubItems(0).Text))
                    ListView6.Items(3).SubItems.Add(ListView1.Items(l - 1).SubItems(1).Text)
                    ListView6.Items(3).BackColor = Color.Violet
                ElseIf (CDbl(TextBox63.Text) - CDbl(TextBox70.Text) >= ListView1.Items(l - 1).SubItems.Item(2).Text And ListView1.Items(l - 2).SubItems(6).Text = "Finishing") Then
                    ' End Point has no lower temperature limit. Any reading at or below the bottom
                    ' of the Finishing band after Finishing qualifies.
                    ListView1.Items(l - 1).SubItems.Add("End Point")
                    ListView1.Items(l - 1).BackColor = Color.LightGray
                    ListView7.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(2).Text))
                    ListView7.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(3).Text))
                    ListView7.Items(3).SubItems.Add(CDbl(ListView1.Items(l - 2).SubItems(0).Text))
                    ListView7.Items(3).SubItems.Add(ListView1.Items(l - 2).SubItems(1).Text)
                    ListView7.Items(3).BackColor = Color.LightCoral
                Else
                    ' When no transition fires, the row inherits the previous label and colour, so
                    ' a phase persists until its exit test passes.
                    ListView1.Items(l - 1).SubItems.Add(ListView1.Items(l - 2).SubItems(6).Text)
                    ListView1.Items(l - 1).BackColor = ListView1.Items(l - 2).BackColor

                End If

            Else
                ' The first two rows get zero changes and "Initial", so the state machine starts
                ' on the third row. Every row therefore has the sub-item 6 that the previous-row
                ' tests read.
                ListView1.Items(l - 1).SubItems.Add(0)
                ListView1.Items(l - 1).SubItems.Add(0)
                ListView1.Items(l - 1).SubItems.Add("Initial")

            End If
        Next
        ' These run only after labelling finishes, so their handlers see the filled ListView1,
        ' ListView6 and ListView7.
        Button43.PerformClick()
        Button9.PerformClick()

    End Sub

    ''' <summary>
    ''' Exports ListView1 through late-bound Excel automation: headers go in sheet row 1, list row j
    ''' goes in sheet row j + 2, and each row writes as many cells as it has sub-items.
    ''' </summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Dim ObjectBook, ObjectSheet As Object
        Dim i, j As Integer


        Try
            ' If Excel cannot be created, the exception is caught below and shown in a message
            ' box.
            Dim excelApp = CreateObject("Excel.Application")
            ObjectBook = excelApp.Workbooks.Add
            ObjectSheet = ObjectBook.activesheet

            For i = 0 To ListView1.Columns.Count - 1

                ' Excel cell indexes are one-based, hence i + 1.
                ObjectSheet.Cells(1, CInt(i + 1)) = ListView1.Columns.Item(i).Text

            Next

            For j = 0 To ListView1.Items.Count - 1
                For k As Integer = 0 To ListView1.Items(j).SubItems.Count - 1

                    ObjectSheet.Cells(CInt(j + 2), CInt(k + 1)) = ListView1.Items(j).SubItems(k).Text

                Next
            Next

            excelApp.Cells.Select()
            excelApp.Cells.EntireColumn.AutoFit()
            excelApp.Cells.EntireRow.AutoFit()

            ' Only the first two header cells, A1 and B1, are made bold.
            excelApp.Range("A1:B1").Select()

            excelApp.Selection.Font.Bold = True
            excelApp.Range("A1").Select()
            ' The workbook is shown only after it is filled and formatted. It is not saved here.
            excelApp.Visible = True

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs)

    End Sub
End Class
