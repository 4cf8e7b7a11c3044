''' <summary>
''' Checks Form1 as the program's own start path builds it. Each test makes its own form through
''' Ui.StartForm and closes it in Finally, since this fixture does not inherit FormTest's setup and
''' teardown. The first test checks the layout, and the second clicks run buttons on an untouched
''' form.
''' </summary>
<TestFixture>
Public Class StartTests
    ''' <summary>Job 1: the start path opens Form1 with every page and control of the layout.</summary>
    <Test>
    Public Sub StartBuildsTheWholeWindowAndTestsTheConnection()
        Dim form = Ui.StartForm()
        Try
            ' Shown gets each message box text that the answerer closed, and StartForm clears it
            ' first. One entry therefore means Load raised exactly one message.
            Assert.That(Ui.Shown.Count, [Is].EqualTo(1), "Form1_Load clicks Connect")
            Dim pages = New Dictionary(Of String, String) From {
                {"TabPage3", "CmbScanPort CmbBaud Button35 Button36 ComboBox1 Button17 Button8 Button26 Button27 ListView1 Button18 Button21 Button29 Button28 Button43 Button9 Button10 Button3 Chart1 Chart2 DataGridView1 Button6 TextBox4 TextBox3 TextBox5 TextBox34 Button4"},
                {"TabPage2", "TableLayoutPanel1 TextBox60 TextBox63 TextBox35 CheckBox1 CheckBox8 Button5 TextBox36 TextBox37 TextBox43 TextBox44 TextBox17 TextBox18 TextBox50 TextBox51 TextBox55 TextBox54 ComboBox11 TextBox28 TextBox10 ListView5 Button39 Button1 Button13 Button14"},
                {"TabPage1", "ListView6 ListView7 ListView3 ListView8 ListView9 Button41 Button20 Button42 Button40"},
                {"TabPage5", "Chart6 Chart7"},
                {"TabPage4", "TextBox7 ComboBox9 ListView10 ListView11 ListView12 Button37 Button11 Button15 Button23 Button16"},
                {"Panel1", "TextBox6 TextBox2 TextBox1 Button2 Label57"}}
            For Each page In pages
                ' The search with True walks nested children. Single throws if the holder is
                ' missing or its name appears twice.
                Dim holder = form.Controls.Find(page.Key, True).Single()
                For Each name In page.Value.Split(" "c)
                    ' The search is recursive, so a control passes wherever it nests under the
                    ' page, for example inside TableLayoutPanel1.
                    Assert.That(holder.Controls.Find(name, True), [Is].Not.Empty, name & " on " & page.Key)
                Next
            Next
            Assert.That(form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name),
                        [Is].EqualTo({"TabPage3", "TabPage2", "TabPage1", "TabPage5", "TabPage4"}))
            Assert.That(form.ListView5.Items.Count, [Is].EqualTo(10))
        Finally
            ' This closes the form even after a failed assertion, stopping both timers before the
            ' next test.
            Ui.CloseForm(form)
        End Try
    End Sub

    ''' <summary>Jobs 22 to 24 on the new window, before any analysis: nothing to add, nothing to clear.</summary>
    <Test>
    Public Sub RunButtonsBeforeAnyAnalysisKeepTheWindowOpen()
        Dim form = Ui.StartForm()
        Try
            Ui.Click(form.Button37)
            ' Last skips the message Load already added, leaving the one this click raised.
            Assert.That(Ui.Shown.Last(), [Is].EqualTo("there is no additional data"))
            Ui.Click(form.Button23)
            Ui.Click(form.Button16)
            Assert.That(form.ListView10.Items.Count + form.ListView11.Items.Count, [Is].EqualTo(0))
            ' The form still being visible shows that these clicks on empty lists did not close
            ' the window.
            Assert.That(form.Visible, [Is].True)
        Finally
            Ui.CloseForm(form)
        End Try
    End Sub
End Class
