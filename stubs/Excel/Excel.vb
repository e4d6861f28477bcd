' Stand-in for Excel with the Okasan RSS add-in (a host program that can't be had here), with only the
' members SetOkasanRSS calls. CreateObject("Excel.Application") makes Application through its ProgId.
' A workbook file holds one row a line, its cells separated by tabs. The add-in's command fills the
' column under each CANDLE_M formula with that stock's one-minute closes, newest first, from the
' file <code>.txt (one close a line, newest first) in the folder that OKASAN_RSS_DIR names.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' The name is ignored and a new bar comes back each time, where Excel raises an error for
        ''' a name it has no bar for.
        ''' </summary>
        Public ReadOnly Property CommandBars(name As String) As CommandBar
            Get
                Return New CommandBar(Me)
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Opened.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Opened As New List(Of Workbook)

        Public Function Open(path As String) As Workbook
            ' A missing file gives a FileNotFoundException here, while Excel's Open raises a
            ' COMException.
            If Not File.Exists(path) Then Throw New FileNotFoundException("'" & path & "' could not be found.", path)
            Dim book As New Workbook(path)
            Opened.Add(book)
            Return book
        End Function
    End Class

    Public Class CommandBar
        Private ReadOnly excel As Application
        Friend Sub New(excel As Application)
            Me.excel = excel
        End Sub
        ''' <summary>
        ''' The index is ignored: every control is the add-in's data command, where Excel gives the
        ''' control at that index.
        ''' </summary>
        Public ReadOnly Property Controls(index As Integer) As CommandBarControl
            Get
                Return New CommandBarControl(excel)
            End Get
        End Property
    End Class

    ' The add-in's data command: every CANDLE_M formula of the open workbooks gets its closes.
    Public Class CommandBarControl
        Private ReadOnly excel As Application
        Friend Sub New(excel As Application)
            Me.excel = excel
        End Sub

        Public Sub Execute()
            Dim formula As New Regex("^=CANDLE_M\(""(\w+)"".*,""(\d+)""\)$")
            For Each book In excel.Workbooks.Opened
                Dim sheet = book.Worksheets(1)
                For Each cell In sheet.UsedCells.ToList()
                    Dim m = formula.Match(CStr(cell.Value.Value))
                    If Not m.Success Then Continue For
                    Dim source = Path.Combine(Environment.GetEnvironmentVariable("OKASAN_RSS_DIR") & "", m.Groups(1).Value & ".txt")
                    If Not File.Exists(source) Then Continue For
                    Dim closes = File.ReadAllLines(source).Take(CInt(m.Groups(2).Value)).ToArray()
                    For row = 0 To closes.Length - 1
                        sheet.Cells(cell.Key.Item1 + 1 + row, cell.Key.Item2).Value = closes(row)
                    Next
                Next
            Next
        End Sub
    End Class

    Public Class Workbook
        Private path As String
        Private csv As Boolean
        Private ReadOnly sheet As New Worksheet

        Friend Sub New(path As String)
            Me.path = path
            Dim row = 0
            For Each line In File.ReadAllLines(path)
                row += 1
                Dim values = line.Split(ControlChars.Tab)
                For column = 1 To values.Length
                    If values(column - 1) <> "" Then sheet.Cells(row, column).Value = values(column - 1)
                Next
            Next
        End Sub

        ''' <summary>
        ''' The index is ignored and the one sheet comes back, where Excel raises an error for an
        ''' index beyond its sheets.
        ''' </summary>
        Public ReadOnly Property Worksheets(index As Integer) As Worksheet
            Get
                Return sheet
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, unlike Excel, which refreshes the workbook's external data.
        ''' </summary>
        Public Sub RefreshAll()
        End Sub

        ' Format 6 is CSV in the system's code page (Shift-JIS here); the workbook then stands in that file.
        Public Sub SaveAs(fileName As String, format As Integer)
            path = fileName
            csv = (format = 6)
            Save()
        End Sub

        Public Sub Save()
            If csv Then
                File.WriteAllLines(path, sheet.Rows(","), Encoding.GetEncoding("Shift_JIS"))
            Else
                File.WriteAllLines(path, sheet.Rows(ControlChars.Tab), Encoding.UTF8)
            End If
        End Sub

        ''' <summary>
        ''' Does nothing, so the book stays in Opened and Execute still fills it, unlike Excel,
        ''' where a closed book leaves Workbooks.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly values As New Dictionary(Of Tuple(Of Integer, Integer), Range)

        Public ReadOnly Property Cells(row As Integer, column As Integer) As Range
            Get
                Dim key = Tuple.Create(row, column)
                If Not values.ContainsKey(key) Then values(key) = New Range
                Return values(key)
            End Get
        End Property

        Friend ReadOnly Property UsedCells As IEnumerable(Of KeyValuePair(Of Tuple(Of Integer, Integer), Range))
            Get
                Return values
            End Get
        End Property

        ' A1-style area such as "A1:KN601".
        Public ReadOnly Property Range(area As String) As Range
            Get
                Dim corners = area.Split(":"c).Select(AddressOf Address).ToArray()
                Dim last = corners(corners.Length - 1)
                Return New Range(values.Keys.Where(Function(k) k.Item1 >= corners(0).Item1 AndAlso k.Item1 <= last.Item1 AndAlso k.Item2 >= corners(0).Item2 AndAlso k.Item2 <= last.Item2).Select(Function(k) values(k)).ToList())
            End Get
        End Property

        Private Shared Function Address(a1 As String) As Tuple(Of Integer, Integer)
            Dim m = Regex.Match(a1.ToUpperInvariant(), "^([A-Z]+)(\d+)$")
            Dim column = 0
            For Each c In m.Groups(1).Value
                column = column * 26 + AscW(c) - AscW("A"c) + 1
            Next
            Return Tuple.Create(CInt(m.Groups(2).Value), column)
        End Function

        Friend Function Rows(separator As String) As IEnumerable(Of String)
            Dim used = values.Where(Function(v) CStr(v.Value.Value) <> "").Select(Function(v) v.Key).ToList()
            If used.Count = 0 Then Return New String() {}
            Dim lastRow = used.Max(Function(k) k.Item1), lastColumn = used.Max(Function(k) k.Item2)
            Return Enumerable.Range(1, lastRow).Select(Function(row) String.Join(separator, Enumerable.Range(1, lastColumn).Select(Function(column) Quote(CStr(Cells(row, column).Value), separator))))
        End Function

        Private Shared Function Quote(value As String, separator As String) As String
            If separator = "," AndAlso (value.Contains(",") OrElse value.Contains("""")) Then Return """" & value.Replace("""", """""") & """"
            Return value
        End Function
    End Class

    ' One cell, or an area of cells when made by Worksheet.Range.
    Public Class Range
        Private ReadOnly area As List(Of Range)
        ''' <summary>
        ''' Unset cells read as an empty string here, where Excel gives Empty for a blank cell.
        ''' </summary>
        Public Property Value As Object = ""

        Friend Sub New(Optional area As List(Of Range) = Nothing)
            Me.area = area
        End Sub

        Public Sub Clear()
            For Each cell In If(area, New List(Of Range) From {Me})
                cell.Value = ""
            Next
        End Sub
    End Class
End Namespace
