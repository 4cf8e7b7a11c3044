''' <summary>
''' Test helper: builds Form1 through the program's own start path and answers the modal boxes
''' its handlers open (message boxes and the save dialog), keeping the text of each message.
''' </summary>
Public Module Ui
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>The file name typed into the next save dialog; Nothing cancels it.</summary>
    Public SavePath As String
    Public ReadOnly Errors As New List(Of Exception)

    Private WithEvents Answerer As New Timer With {.Interval = 50}
    Private Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>
    ''' Points the Server setting at this machine; then My.Application's OnCreateMainForm makes Form1
    ''' and Show runs its Load.
    ''' </summary>
    Public Function StartForm() As Form1
        workbenchvb.My.MySettings.Default("Server") = "127.0.0.1"
        Shown.Clear()
        Errors.Clear()
        RemoveHandler Application.ThreadException, AddressOf Failed
        AddHandler Application.ThreadException, AddressOf Failed
        Answerer.Start()
        Dim app As New workbenchvb.My.MyApplication
        Dim baseType = GetType(ApplicationServices.WindowsFormsApplicationBase)
        baseType.GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim form As Form1 = baseType.GetProperty("MainForm", Hidden).GetValue(app)
        form.Show()
        Pump(200)
        Return form
    End Function

    Public Sub CloseForm(form As Form1)
        form.Timer1.Stop()
        form.Timer2.Stop()
        form.Close()
        form.Dispose()
        Pump(50)
    End Sub

    ''' <summary>Shows the tab page holding the control, so PerformClick works under Mono.</summary>
    Public Sub Click(button As Button)
        Dim page = button.Parent
        While Not TypeOf page Is TabPage
            page = page.Parent
        End While
        Dim tabs = CType(page.Parent, TabControl)
        tabs.SelectedTab = page
        Pump(20)
        button.PerformClick()
        Pump(50)
    End Sub

    Public Sub Pump(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    ''' <summary>An exception a timer tick let out is kept, not shown in a dialog.</summary>
    Private Sub Failed(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Errors.Add(e.Exception)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Answerer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                Shown.Add(CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box)))
                Dim buttons As MessageBoxButtons = box.GetType().GetField("msgbox_buttons", Hidden).GetValue(box)
                box.DialogResult = If(buttons = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
            ElseIf box.Tag Is Nothing AndAlso box.GetType().Name = "DialogForm" Then
                box.Tag = "answered"
                Dim dialog = box.GetType().GetField("owner", Hidden).GetValue(box)
                Dim field = Function(name As String) GetType(FileDialog).GetField(name, Hidden).GetValue(dialog)
                If SavePath Is Nothing Then
                    CType(field("cancelButton"), Button).PerformClick()
                Else
                    CType(field("fileNameComboBox"), ComboBox).Text = SavePath
                    CType(field("openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub
End Module
