' Stand-in for ExcelLibrary (ExcelLibrary.SpreadSheet), which NuGet does not serve: the workbook is
' collected here and written as a real .xls file through NPOI (HSSFWorkbook). Only the members that
' frmGraph's Excel export uses. Numbers are written as numeric cells, everything else as text.

Imports System.IO
Imports NPOI.HSSF.UserModel

Namespace Global.ExcelLibrary.SpreadSheet

    Public Class Workbook
        Public ReadOnly Property Worksheets As New List(Of Worksheet)

        ''' <summary>Writes all worksheets, in the order added, to an .xls file (overwritten if present).</summary>
        Public Sub Save(ByVal fileName As String)
            Dim book As New HSSFWorkbook()
            For Each source As Worksheet In Worksheets
                Dim sheet = book.CreateSheet(source.Name)
                For Each entry As KeyValuePair(Of Tuple(Of Integer, Integer), Cell) In source.Cells.Entries
                    Dim value As Object = entry.Value.Value
                    If value Is Nothing Then Continue For
                    Dim row = If(sheet.GetRow(entry.Key.Item1), sheet.CreateRow(entry.Key.Item1))
                    Dim target = row.CreateCell(entry.Key.Item2)
                    Select Case Type.GetTypeCode(value.GetType())
                        Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, _
                             TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                            target.SetCellValue(Convert.ToDouble(value))
                        Case Else
                            target.SetCellValue(value.ToString())
                    End Select
                Next
            Next
            Using stream As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Name As String
        Public ReadOnly Property Cells As New CellCollection

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>The cells of one worksheet by zero-based row and column.</summary>
    Public Class CellCollection
        Friend ReadOnly Entries As New Dictionary(Of Tuple(Of Integer, Integer), Cell)

        Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Dim found As Cell = Nothing
                Entries.TryGetValue(Tuple.Create(row, column), found)
                Return found
            End Get
            Set(ByVal value As Cell)
                Entries(Tuple.Create(row, column)) = value
            End Set
        End Property
    End Class

    Public Class Cell
        Friend ReadOnly Value As Object

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

End Namespace
