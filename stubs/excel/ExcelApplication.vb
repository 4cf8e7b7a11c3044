' Stand-in for Excel's automation object ("Excel.Application"), for builds without COM (Mono).
' CreateObject("Excel.Application") finds this class by its ProgId. It has only the members the
' export handlers call late-bound. Excel's object chain is flattened: Workbooks, the added
' workbook, its active sheet, Cells, EntireColumn/EntireRow, Range, Selection and Font all
' return this same object. It keeps the cell values; when Visible is set to True it writes the
' sheet as tab-separated rows to $WORKBENCH_EXCEL_OUT, else to <temp>/workbenchvb-excel.tsv.

<ProgId("Excel.Application")>
Public Class Application
    Private ReadOnly values As New Dictionary(Of (Row As Integer, Col As Integer), Object)
    Private shown As Boolean

    ''' <summary>The cell value at (row, col), 1-based; Nothing if empty. "" or Nothing clears it.</summary>
    Default Public Property Item(row As Integer, col As Integer) As Object
        Get
            Dim value As Object = Nothing
            values.TryGetValue((row, col), value)
            Return value
        End Get
        Set(value As Object)
            If value Is Nothing OrElse TypeOf value Is String AndAlso CStr(value) = "" Then
                values.Remove((row, col))
            Else
                values((row, col)) = value
            End If
        End Set
    End Property

    Public ReadOnly Property Workbooks As Application = Me

    Public Function Add() As Application
        Return Me
    End Function

    Public ReadOnly Property ActiveSheet As Application = Me

    Public ReadOnly Property Cells As Application = Me

    Public ReadOnly Property EntireColumn As Application = Me

    Public ReadOnly Property EntireRow As Application = Me

    Public Sub AutoFit()
    End Sub

    Public Function Range(address As String) As Application
        Return Me
    End Function

    Public Sub [Select]()
    End Sub

    Public ReadOnly Property Selection As Application = Me

    Public ReadOnly Property Font As Application = Me

    Public Property Bold As Boolean

    Public Property Visible As Boolean
        Get
            Return shown
        End Get
        Set(value As Boolean)
            shown = value
            If value Then WriteSheet()
        End Set
    End Property

    Private Sub WriteSheet()
        Dim path = Environment.GetEnvironmentVariable("WORKBENCH_EXCEL_OUT")
        If String.IsNullOrEmpty(path) Then path = IO.Path.Combine(IO.Path.GetTempPath(), "workbenchvb-excel.tsv")
        Dim lastRow = If(values.Count = 0, 0, values.Keys.Max(Function(k) k.Row))
        Dim lastCol = If(values.Count = 0, 0, values.Keys.Max(Function(k) k.Col))
        File.WriteAllLines(path, Enumerable.Range(1, lastRow).Select(Function(r) String.Join(vbTab,
            Enumerable.Range(1, lastCol).Select(Function(c) Convert.ToString(Item(r, c))))))
    End Sub
End Class
