' Stands in for Microsoft Excel (Microsoft.Office.Interop.Excel), a host program these machines lack.
' Only the members the program calls: cells are held in memory, and SaveAs writes them to the file
' as tab-separated text, one sheet row a line; Workbooks.Open reads such a file back.

Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks
    Public Property Visible As Boolean

    ''' <summary>The cells of the active workbook's sheet.</summary>
    Public ReadOnly Property Cells As Range
        Get
            Return Workbooks.Active.ActiveSheet.Cells
        End Get
    End Property

    Public Sub Quit()
    End Sub
End Class

Public Class ApplicationClass
    Inherits Application
End Class

Public Class Workbooks
    Friend Active As Workbook

    Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
        Active = New Workbook
        Return Active
    End Function

    Public Function Open(ByVal Filename As String) As Workbook
        Dim book As Workbook = Add()
        Dim r As Integer = 0
        For Each line As String In System.IO.File.ReadAllLines(Filename)
            r += 1
            Dim v() As String = line.Split(ControlChars.Tab)
            For c As Integer = 1 To v.Length
                book.ActiveSheet.Cells(r, c) = v(c - 1)
            Next
        Next
        Return book
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property ActiveSheet As New Worksheet

    ''' <summary>A workbook here holds one sheet, Sheet1.</summary>
    Public ReadOnly Property Sheets(ByVal Index As Object) As Worksheet
        Get
            Return ActiveSheet
        End Get
    End Property

    ''' <summary>Every file format is written as the same tab-separated text.</summary>
    Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing)
        ActiveSheet.SaveAs(Filename)
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class Worksheet
    Friend ReadOnly Values As New Dictionary(Of String, Object)
    Friend LastRow As Integer
    Friend LastCol As Integer

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 0, 0)
        End Get
    End Property

    Public ReadOnly Property Rows As Range
        Get
            Return New Range(Me, 0, 0)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Me, 0, 0)
        End Get
    End Property

    Public Sub SaveAs(ByVal Filename As String)
        Using sw As New System.IO.StreamWriter(Filename)
            For r As Integer = 1 To LastRow
                Dim v(LastCol - 1) As String
                For c As Integer = 1 To LastCol
                    Dim o As Object = Nothing
                    Values.TryGetValue(r & "," & c, o)
                    v(c - 1) = Convert.ToString(o)
                Next
                sw.WriteLine(String.Join(ControlChars.Tab, v))
            Next
        End Using
    End Sub
End Class

Public Class Range
    Private ReadOnly Sheet As Worksheet
    Private ReadOnly Row As Integer
    Private ReadOnly Col As Integer

    Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal col As Integer)
        Me.Sheet = sheet
        Me.Row = row
        Me.Col = col
    End Sub

    Public Property NumberFormat As Object
    Public ReadOnly Property Font As New Font

    ''' <summary>Cells(row, column) is that cell; Rows("1:1") is that row. Setting it sets the cell's value.</summary>
    Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = 0) As Object
        Get
            Return New Range(Sheet, CInt(Val(RowIndex)), CInt(Val(ColumnIndex)))
        End Get
        Set(ByVal value As Object)
            Dim cell As New Range(Sheet, CInt(Val(RowIndex)), CInt(Val(ColumnIndex)))
            cell.Value = value
        End Set
    End Property

    Public Property Value As Object
        Get
            Dim o As Object = Nothing
            Sheet.Values.TryGetValue(Row & "," & Col, o)
            Return o
        End Get
        Set(ByVal value As Object)
            Sheet.Values(Row & "," & Col) = value
            Sheet.LastRow = Math.Max(Sheet.LastRow, Row)
            Sheet.LastCol = Math.Max(Sheet.LastCol, Col)
        End Set
    End Property

    Public Sub AutoFit()
    End Sub
End Class

Public Class Font
    Public Property FontStyle As Object
    Public Property Size As Object
End Class

Public Enum XlFileFormat
    xlOpenXMLWorkbook = 51
    xlExcel8 = 56
End Enum
