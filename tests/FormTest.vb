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

    ''' <summary>The texts of count sub-items of a row, from index first.</summary>
    Protected Shared Function Cells(item As ListViewItem, first As Integer, count As Integer) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(first).Take(count).Select(Function(s) s.Text).ToArray()
    End Function
End Class
