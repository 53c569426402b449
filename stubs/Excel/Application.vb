' Stands in for Microsoft Excel (the Excel.Application object and its workbooks, sheets and cells).
' Workbooks live in memory; each time the window would show or change state, or a shown sheet is
' protected, every open workbook is written as an .xlsx file into the folder named by
' EXCEL_STANDIN_DIR, else the temp folder. Workbooks.Open reads an .xlsx file's cell values into a new workbook.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

<ComVisible(True), ProgId("Excel.Application")>
Public Class Application
    Private Shared Written As Integer
    Private _Visible As Boolean, _WindowState As XlWindowState
    Friend ActiveWorkbook As Workbook
    Public ReadOnly Property Workbooks As New Workbooks(Me)
    Public ReadOnly Property ActiveWindow As New Window
    Public Property DisplayAlerts As Boolean = True
    Public Property PrintCommunication As Boolean = True

    Public ReadOnly Property Application As Application
        Get
            Return Me
        End Get
    End Property

    Public Property Visible As Boolean
        Get
            Return _Visible
        End Get
        Set(value As Boolean)
            _Visible = value
            If value Then Write()
        End Set
    End Property

    Public Property WindowState As XlWindowState
        Get
            Return _WindowState
        End Get
        Set(value As XlWindowState)
            _WindowState = value
            If _Visible Then Write()
        End Set
    End Property

    Public ReadOnly Property ActiveSheet As Object
        Get
            Return ActiveWorkbook.ActiveSheet
        End Get
    End Property

    Public ReadOnly Property Selection As Object
        Get
            Return ActiveWorkbook.ActiveSheet.Selected
        End Get
    End Property

    Public ReadOnly Property Cells As Range
        Get
            Return ActiveWorkbook.ActiveSheet.Cells
        End Get
    End Property

    Public ReadOnly Property Sheets As Sheets
        Get
            Return ActiveWorkbook.Worksheets
        End Get
    End Property

    Public Sub Quit()
        ' Only forgets the open workbooks, without writing them, and the object stays usable;
        ' Excel would close the application.
        Workbooks.List.Clear()
    End Sub

    Public Function InchesToPoints(Inches As Double) As Double
        Return Inches * 72
    End Function

    Friend Sub Write()
        Dim dir = Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR")
        If String.IsNullOrEmpty(dir) Then dir = Path.GetTempPath()
        Directory.CreateDirectory(dir)
        For Each b In Workbooks.List
            Using x As New XLWorkbook()
                For Each s In b.Worksheets.List
                    Dim w = x.Worksheets.Add(s.Name)
                    For Each c In s.Values
                        Dim cell = w.Cell(c.Key.Item1, c.Key.Item2), text = TryCast(c.Value, String)
                        If text?.StartsWith("=") Then cell.FormulaA1 = text.Substring(1).Trim() Else cell.Value = c.Value
                    Next
                    For Each m In s.Merged
                        w.Range(m.R1, m.C1, m.R2, m.C2).Merge()
                    Next
                    If s.Password IsNot Nothing Then w.Protect(s.Password)
                Next
                x.SaveAs(Path.Combine(dir, $"{b.Name}_{Date.Now:yyyyMMdd_HHmmss_fff}_{Threading.Interlocked.Increment(Written)}.xlsx"))
            End Using
        Next
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly App As Application
    Friend ReadOnly List As New List(Of Workbook)

    Friend Sub New(app As Application)
        Me.App = app
    End Sub

    Public Function Add(Optional Template As Object = Nothing) As Workbook
        Dim b As New Workbook(App, "Book" & List.Count + 1)
        List.Add(b)
        b.Activate()
        Return b
    End Function

    ' Reads an .xlsx file's sheets and cell values into a new workbook; its first sheet is active.
    Public Function Open(Filename As String) As Workbook
        Dim b = Add()
        b.Worksheets.List.Clear()
        Using x As New XLWorkbook(Filename)
            For Each w In x.Worksheets
                Dim s As New Worksheet(b, w.Name)
                For Each c In w.CellsUsed()
                    s.Values((c.Address.RowNumber, c.Address.ColumnNumber)) = c.Value
                Next
                b.Worksheets.List.Add(s)
            Next
        End Using
        b.Worksheets.List(0).Activate()
        Return b
    End Function
End Class

Public Class Workbook
    Friend ReadOnly App As Application
    Friend ReadOnly Name As String
    Friend ActiveSheet As Worksheet
    Public ReadOnly Property Worksheets As Sheets

    Friend Sub New(app As Application, name As String)
        Me.App = app
        Me.Name = name
        Worksheets = New Sheets(Me)
        Worksheets.Add()
    End Sub

    Public Sub Activate()
        App.ActiveWorkbook = Me
    End Sub
End Class

Public Class Sheets
    Implements IEnumerable
    Private ReadOnly Book As Workbook
    Private Made As Integer
    Friend ReadOnly List As New List(Of Worksheet)

    Friend Sub New(book As Workbook)
        Me.Book = book
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            ' Only a 1-based number works here, since CInt fails on text; Excel also takes a sheet
            ' name.
            Return List(CInt(Index) - 1)
        End Get
    End Property

    ' Like Excel: the new sheet goes in front of the active one and becomes active.
    Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
        ' Before, After, Count and Type are ignored, so exactly one sheet is always added in front
        ' of the active one; Excel honours them.
        Made += 1
        Dim s As New Worksheet(Book, "Sheet" & Made)
        List.Insert(Math.Max(0, List.IndexOf(Book.ActiveSheet)), s)
        s.Activate()
        Return s
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.ToList().GetEnumerator()
    End Function
End Class

Public Class Worksheet
    Private Const MaxRow = 1048576, MaxCol = 16384
    Private ReadOnly Book As Workbook
    Friend ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)
    Friend ReadOnly Merged As New List(Of Range)
    Friend Selected As Range
    Friend Password As String
    Private SheetName As String

    ' Like Excel: a name that another sheet of the workbook holds, in any case, is refused.
    Public Property Name As String
        Get
            Return SheetName
        End Get
        Set(value As String)
            ' Only duplicates are refused; Excel also rejects empty names, names over 31
            ' characters and names holding any of : \ / ? * [ ].
            If Book.Worksheets.List.Any(Function(s) s IsNot Me AndAlso String.Equals(s.Name, value, StringComparison.OrdinalIgnoreCase)) Then
                Throw New System.Runtime.InteropServices.COMException("That name is already taken. Try a different one.")
            End If
            SheetName = value
        End Set
    End Property
    Public Property EnableSelection As Object
    Public ReadOnly Property PageSetup As New PageSetup

    Friend Sub New(book As Workbook, name As String)
        Me.Book = book
        Me.Name = name
        Selected = Range("A1")
    End Sub

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, MaxRow, MaxCol)
        End Get
    End Property

    Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
        Get
            ' Both arguments are joined as text, so address strings work but Range objects, which
            ' Excel accepts, do not.
            Return Ref(Cell1 & If(Cell2 Is Nothing, "", ":" & Cell2))
        End Get
    End Property

    Public ReadOnly Property Rows(RowIndex As Object) As Range
        Get
            Return Ref(CStr(RowIndex))
        End Get
    End Property

    Public ReadOnly Property Columns(ColumnIndex As Object) As Range
        Get
            ' A number is read as a row address, so Columns(3) gives row 3 where Excel gives
            ' column C; only letters such as "C" or "A:C" give columns.
            Return Ref(CStr(ColumnIndex))
        End Get
    End Property

    ' "B4", "A1:F1", "12:25" (whole rows) or "A:A" (whole columns).
    Private Function Ref(address As String) As Range
        Dim p = address.Replace("$", "").ToUpperInvariant().Split(":"c), r(1), c(1) As Integer
        For i = 0 To 1
            Dim s = p(Math.Min(i, p.Length - 1)), k = 0
            Do While k < s.Length AndAlso Char.IsLetter(s(k))
                c(i) = c(i) * 26 + AscW(s(k)) - 64
                k += 1
            Loop
            If k < s.Length Then r(i) = CInt(s.Substring(k))
        Next
        If c(0) = 0 Then c(0) = 1 : c(1) = MaxCol
        If r(0) = 0 Then r(0) = 1 : r(1) = MaxRow
        Return New Range(Me, r(0), c(0), r(1), c(1))
    End Function

    Public Sub Activate()
        Book.ActiveSheet = Me
        Book.Activate()
    End Sub

    Public Sub Delete()
        Dim all = Book.Worksheets.List, i = all.IndexOf(Me)
        If all.Count = 1 Then Throw New InvalidOperationException("A workbook must keep at least one visible sheet.")
        all.Remove(Me)
        If Book.ActiveSheet Is Me Then Book.ActiveSheet = all(Math.Min(i, all.Count - 1))
    End Sub

    Public Sub Protect(Optional Password As Object = Nothing, Optional DrawingObjects As Object = Nothing, Optional Contents As Object = Nothing, Optional Scenarios As Object = Nothing)
        Me.Password = CStr(If(Password, ""))
        If Book.App.Visible Then Book.App.Write()
    End Sub
End Class

Public Class Range
    Friend ReadOnly Sheet As Worksheet, R1, C1, R2, C2 As Integer

    Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
        Me.Sheet = sheet
        Me.R1 = r1
        Me.C1 = c1
        Me.R2 = r2
        Me.C2 = c2
    End Sub

    ' Cells(row, column) counted from this range's top left cell; assigning to it sets that cell's Value.
    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            ' A column letter as ColumnIndex fails in CInt, while Excel accepts Cells(1, "B").
            Dim r = R1 + CInt(RowIndex) - 1, c = C1 + CInt(If(ColumnIndex, 1)) - 1
            Return New Range(Sheet, r, c, r, c)
        End Get
        Set(value As Object)
            CType(Item(RowIndex, ColumnIndex), Range).Value = value
        End Set
    End Property

    ' A text starting with "=" is a formula, kept as text.
    Public Property Value As Object
        Get
            Dim v As Object = Nothing
            ' Returns only the top left cell's value; Excel gives a two-dimensional array for a
            ' range of several cells.
            Sheet.Values.TryGetValue((R1, C1), v)
            Return v
        End Get
        Set(value As Object)
            For r = R1 To R2
                For c = C1 To C2
                    If value Is Nothing OrElse IsDBNull(value) Then Sheet.Values.Remove((r, c)) Else Sheet.Values((r, c)) = value
                Next
            Next
        End Set
    End Property

    Public Sub [Select]()
        Sheet.Selected = Me
    End Sub

    Public Sub Merge()
        MergeCells = True
    End Sub

    ' False splits every merged area that overlaps this range.
    Public WriteOnly Property MergeCells As Object
        Set(value As Object)
            Sheet.Merged.RemoveAll(Function(m) m.R1 <= R2 AndAlso R1 <= m.R2 AndAlso m.C1 <= C2 AndAlso C1 <= m.C2)
            If CBool(value) Then Sheet.Merged.Add(Me)
        End Set
    End Property

    ''' <summary>
    ''' Does nothing; Excel adds filter buttons to the range.
    ''' </summary>
    Public Sub AutoFilter()
    End Sub

    Public ReadOnly Property Borders(Optional Index As Object = Nothing) As Border
        Get
            ' A new Border every time, so nothing set on it is kept; Excel returns the range's own
            ' borders.
            Return New Border
        End Get
    End Property

    Public ReadOnly Property Font As New Font
    Public ReadOnly Property Interior As New Interior
    Public Property HorizontalAlignment As Object
    Public Property VerticalAlignment As Object
    Public Property WrapText As Object
    Public Property Orientation As Object
    Public Property AddIndent As Object
    Public Property IndentLevel As Object
    Public Property ShrinkToFit As Object
    Public Property ReadingOrder As Object
    Public Property NumberFormatLocal As Object
    Public Property ColumnWidth As Object
    Public Property RowHeight As Object
End Class
