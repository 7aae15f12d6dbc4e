' Stand-in for Excel's automation object (ProgId "Excel.Application"); Excel is not on this machine.
' CreateObject finds it in the program's folder. It keeps the cells the program sets, and when made
' visible it writes the active sheet as CSV to Book<N>.csv in the temp folder and prints that path.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("Excel.Application")>
Public Class Application
    Private Shared bookCount As Integer
    Public ReadOnly Property Workbooks As New Workbooks

    Public ReadOnly Property Cells As New Range
    Public ReadOnly Property Selection As New Range

    ''' <summary>
    ''' The address is ignored and a detached Range comes back, unlike Excel, where Range("A1")
    ''' refers to those cells.
    ''' </summary>
    Public Function Range(address As String) As Range
        Return New Range
    End Function

    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            ' Unlike Excel, which only shows its window, making it visible here writes the active
            ' sheet to a new CSV file.
            _visible = value
            If value AndAlso Workbooks.Active IsNot Nothing Then
                bookCount += 1
                Dim file = Path.Combine(Path.GetTempPath(), "Book" & bookCount & ".csv")
                Workbooks.Active.ActiveSheet.WriteCsv(file)
                Console.WriteLine(file)
            End If
        End Set
    End Property
    Private _visible As Boolean
End Class

Public Class Workbooks
    Friend Active As Workbook

    Public Function Add() As Workbook
        Active = New Workbook
        Return Active
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property ActiveSheet As New Worksheet
End Class

Public Class Worksheet
    Private ReadOnly values As New Dictionary(Of Tuple(Of Integer, Integer), Object)

    Public Property Cells(row As Integer, column As Integer) As Object
        Get
            Dim value As Object = Nothing
            values.TryGetValue(Tuple.Create(row, column), value)
            Return value
        End Get
        Set(value As Object)
            values(Tuple.Create(row, column)) = value
        End Set
    End Property

    Friend Sub WriteCsv(file As String)
        Dim text As New StringBuilder
        Dim lastRow = If(values.Count = 0, 0, values.Keys.Max(Function(k) k.Item1))
        Dim lastColumn = If(values.Count = 0, 0, values.Keys.Max(Function(k) k.Item2))
        For Each r In Enumerable.Range(1, lastRow)
            Dim row = Enumerable.Range(1, lastColumn).Select(Function(c) Quote(Convert.ToString(Cells(r, c))))
            text.Append(String.Join(",", row)).Append(vbLf)
        Next
        IO.File.WriteAllText(file, text.ToString(), New UTF8Encoding(False))
    End Sub

    Private Shared Function Quote(cell As String) As String
        If cell.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then
            Return cell
        End If
        Return """" & cell.Replace("""", """""") & """"
    End Function
End Class

''' <summary>Cells, rows, columns and selections: selecting and fitting change nothing kept here.</summary>
Public Class Range
    Public ReadOnly Property Font As New Font

    Public ReadOnly Property EntireColumn As Range
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property EntireRow As Range
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Select and AutoFit do nothing here, unlike Excel, which changes the selection and the column
    ''' widths.
    ''' </summary>
    Public Sub [Select]()
    End Sub

    Public Sub AutoFit()
    End Sub
End Class

Public Class Font
    Public Property Bold As Boolean
End Class
