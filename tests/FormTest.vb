''' <summary>Base of the fixtures that drive Form1: a new form, logged in, on empty tables.</summary>
Public MustInherit Class FormTest
    Protected form As Form1

    <SetUp>
    Public Sub StartLoggedIn()
        Db.Empty()
        form = Ui.StartForm()
        Db.Login(form)
        Ui.Shown.Clear()
    End Sub

    <TearDown>
    Public Sub CloseForm()
        Ui.CloseForm(form)
    End Sub
End Class
