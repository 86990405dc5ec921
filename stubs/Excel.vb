' Stand-in for Excel automation (Microsoft.Office.Interop.Excel), which needs Excel itself. It has
' the members frm_Excel_Import calls and reads the real .xls/.xlsx file through ExcelDataReader;
' cell values keep their types (a date cell is a DateTime, an empty cell Nothing).
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlCellType
        xlCellTypeLastCell = 11
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property ActiveCell As Range

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        ' Each sheet's rows, each row's values.
        Public Function Open(fileName As String) As Workbook
            Dim sheets As New List(Of Worksheet)
            Using stream As IO.Stream = IO.File.Open(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim rows As New List(Of Object())
                        While reader.Read()
                            Dim values(reader.FieldCount - 1) As Object
                            For i = 0 To reader.FieldCount - 1
                                values(i) = reader.GetValue(i)
                            Next
                            rows.Add(values)
                        End While
                        sheets.Add(New Worksheet(app, rows))
                    Loop While reader.NextResult()
                End Using
            End Using
            Return New Workbook(sheets)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheets As List(Of Worksheet)

        Friend Sub New(sheets As List(Of Worksheet))
            Me.sheets = sheets
        End Sub

        ' Worksheets(1) is the first sheet.
        Public ReadOnly Property Worksheets(index As Integer) As Object
            Get
                Return sheets(index - 1)
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly App As Application
        Friend ReadOnly Rows As List(Of Object())

        Friend Sub New(app As Application, rows As List(Of Object()))
            Me.App = app
            Me.Rows = rows
        End Sub

        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        ' Brings the sheet to the front of Excel's window; the stand-in shows no window.
        Public Sub Activate()
        End Sub
    End Class

    ' A cell of a sheet, by its 1-based row and column.
    Public Class Range
        Private ReadOnly sheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Friend Sub New(sheet As Worksheet, row As Integer, column As Integer)
            Me.sheet = sheet
            Me.Row = row
            Me.Column = column
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Range
            Get
                Return New Range(sheet, row, column)
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                If Row > sheet.Rows.Count OrElse Column > sheet.Rows(Row - 1).Length Then Return Nothing
                Dim cell As Object = sheet.Rows(Row - 1)(Column - 1)
                Return If(IsDBNull(cell), Nothing, cell)
            End Get
        End Property

        ' The last cell: the last row and column that hold data.
        Public Function SpecialCells(type As XlCellType) As Range
            Return New Range(sheet, sheet.Rows.Count, If(sheet.Rows.Count = 0, 0, sheet.Rows.Max(Function(r) r.Length)))
        End Function

        Public Sub [Select]()
            sheet.App.ActiveCell = Me
        End Sub
    End Class

End Namespace
