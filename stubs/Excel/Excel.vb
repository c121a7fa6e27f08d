' Stand-in for Excel's automation object (CreateObject("Excel.Application")), which can't be had here:
' only the members the program calls, reading the workbook (.xls or .xlsx) through ExcelDataReader.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports ExcelDataReader

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property Visible As Boolean
        ''' <summary>
        ''' Quit does nothing here, whereas Excel's Quit ends the Excel application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(ByVal path As String) As Workbook
            Dim book As New Workbook
            Using stream As FileStream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim sheet As New Worksheet
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        For i As Integer = 0 To row.Length - 1
                            row(i) = reader.GetValue(i)
                        Next
                        sheet.Rows.Add(row)
                    End While
                    book.Sheets.Add(sheet)
                Loop While reader.NextResult()
            End Using
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Sheets As New List(Of Worksheet)
        Public Function Worksheets(ByVal index As Integer) As Worksheet
            Return Sheets(index - 1)
        End Function
        ''' <summary>
        ''' saveChanges is ignored and nothing is closed; the file was already released when Open
        ''' returned.
        ''' </summary>
        Public Sub Close(ByVal saveChanges As Boolean)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Rows As New List(Of Object())
        ''' <summary>The cell at a 1-based row and column; its Value is Nothing when empty.</summary>
        Public Function Cells(ByVal row As Integer, ByVal column As Integer) As Range
            Dim r As New Range
            If row <= Rows.Count AndAlso column <= Rows(row - 1).Length Then r.Value = Rows(row - 1)(column - 1)
            Return r
        End Function
    End Class

    Public Class Range
        Public Property Value As Object
    End Class
End Namespace
