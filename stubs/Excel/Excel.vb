' Stand-in for Microsoft Excel, which KMS drives through CreateObject("Excel.Application") and
' which cannot be had here. CreateObject finds Application by its ProgId. It has only the members
' KMS calls. Open reads a real .xls or .xlsx workbook through ExcelDataReader; Add makes a workbook
' of three empty sheets that keeps what the program writes, and Quit saves each sheet of an added
' workbook that holds cells as tab-separated rows to "<sheet name>.txt" in the working folder.
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks
    Public Property Visible As Boolean

    Public ReadOnly Property Version As String
        Get
            ' Gives this assembly's version, whereas Excel reports its own version number.
            Return GetType(Application).Assembly.GetName().Version.ToString()
        End Get
    End Property

    ''' <summary>A sheet of the active (last added or opened) workbook, counted from 1.</summary>
    Public ReadOnly Property Sheets(ByVal index As Integer) As Worksheet
        Get
            Return Workbooks.Active.Worksheets(index)
        End Get
    End Property

    ''' <summary>
    ''' Unlike Excel, whose Quit writes no files, this writes each non-empty sheet of every added
    ''' workbook to a .txt file.
    ''' </summary>
    Public Sub Quit()
        For Each book As Workbook In Workbooks.All
            If Not book.Added Then Continue For
            For Each sheet As Worksheet In book.AllSheets
                If sheet.Values.Count > 0 Then IO.File.WriteAllText(sheet.Name & ".txt", sheet.AsText())
            Next
        Next
    End Sub
End Class

Public Class Workbooks
    Friend ReadOnly All As New List(Of Workbook)
    Friend Active As Workbook

    Default Public ReadOnly Property Item(ByVal index As Integer) As Workbook
        Get
            Return All(index - 1)
        End Get
    End Property

    Public Function Add() As Workbook
        Dim book As New Workbook With {.Added = True}
        ' Always three sheets, whereas Excel takes the count from its SheetsInNewWorkbook setting.
        For i As Integer = 1 To 3
            book.AllSheets.Add(New Worksheet With {.Name = "Sheet" & i})
        Next
        Return Keep(book)
    End Function

    Public Function Open(ByVal path As String) As Workbook
        Dim book As New Workbook
        Using stream As IO.Stream = IO.File.Open(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
              reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
            Do
                Dim sheet As New Worksheet With {.Name = reader.Name}
                Dim row As Integer = 0
                Do While reader.Read()
                    row += 1
                    For column As Integer = 1 To reader.FieldCount
                        Dim value As Object = reader.GetValue(column - 1)
                        If value IsNot Nothing Then sheet.Values((row, column)) = value
                    Next
                Loop
                book.AllSheets.Add(sheet)
            Loop While reader.NextResult()
        End Using
        Return Keep(book)
    End Function

    Private Function Keep(ByVal book As Workbook) As Workbook
        All.Add(book)
        Active = book
        Return book
    End Function
End Class

Public Class Workbook
    Friend Added As Boolean
    Friend ReadOnly AllSheets As New List(Of Worksheet)

    Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
        Get
            Return AllSheets(index - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Public Property Name As String
    Friend ReadOnly Values As New Dictionary(Of (Integer, Integer), Object)

    Public Function Cells(ByVal row As Integer, ByVal column As Integer) As Range
        Return New Range(Me, row, column, row, column)
    End Function

    ''' <summary>A cell ("A5") or a block of cells ("A5:Z5") in A1 notation.</summary>
    Public Function Range(ByVal address As String) As Range
        Dim corners As String() = address.Split(":"c)
        Dim first As (Integer, Integer) = CellOf(corners(0)), last As (Integer, Integer) = CellOf(corners(corners.Length - 1))
        Return New Range(Me, first.Item1, first.Item2, last.Item1, last.Item2)
    End Function

    ''' <summary>
    ''' Does nothing here; in Excel it makes the sheet active.
    ''' </summary>
    Public Sub [Select]()
    End Sub

    Private Shared Function CellOf(ByVal address As String) As (Integer, Integer)
        Dim column As Integer = 0, i As Integer = 0
        address = address.Trim().ToUpperInvariant()
        Do While i < address.Length AndAlso Char.IsLetter(address(i))
            column = column * 26 + (AscW(address(i)) - AscW("A"c) + 1)
            i += 1
        Loop
        Return (Integer.Parse(address.Substring(i)), column)
    End Function

    Friend Function AsText() As String
        Dim rows As Integer = Values.Keys.Max(Function(cell) cell.Item1), columns As Integer = Values.Keys.Max(Function(cell) cell.Item2)
        Dim text As New Text.StringBuilder
        For row As Integer = 1 To rows
            Dim line As New List(Of String)
            For column As Integer = 1 To columns
                Dim value As Object = Nothing
                Values.TryGetValue((row, column), value)
                line.Add(If(value Is Nothing, "", value.ToString()))
            Next
            text.AppendLine(String.Join(vbTab, line))
        Next
        Return text.ToString()
    End Function
End Class

Public Class Range
    Private ReadOnly sheet As Worksheet
    Private ReadOnly top, left, bottom, right As Integer
    ''' <summary>
    ''' Each Range gets a new font that is stored nowhere, so bold and italic reach no cell, unlike
    ''' in Excel.
    ''' </summary>
    Public ReadOnly Property Font As New RangeFont

    Friend Sub New(ByVal sheet As Worksheet, ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer)
        Me.sheet = sheet : Me.top = top : Me.left = left : Me.bottom = bottom : Me.right = right
    End Sub

    ''' <summary>The first cell's value; an empty cell gives Nothing. Setting it fills every cell.</summary>
    Public Property Value As Object
        Get
            Dim found As Object = Nothing
            sheet.Values.TryGetValue((top, left), found)
            Return found
        End Get
        Set(ByVal value As Object)
            For row As Integer = top To bottom
                For column As Integer = left To right
                    If value Is Nothing Then sheet.Values.Remove((row, column)) Else sheet.Values((row, column)) = value
                Next
            Next
        End Set
    End Property
End Class

Public Class RangeFont
    Public Property Bold As Boolean
    Public Property Italic As Boolean
    Public Property Size As Single
End Class
