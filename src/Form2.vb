''' <summary>
''' Declares Form2, which holds no members or handlers here.
''' </summary>
Public Class Form2

End Class
