''' <summary>
''' Holds one row index and one column index in shared fields behind pass-through properties, so
''' every caller reads and writes the same pair; both start at zero.
''' </summary>
Public Class GoogleSheetHelper
    Public Shared Property RowIndex As Integer
        Get
            Return _rowIndex
        End Get
        Set(value As Integer)
            _rowIndex = value
        End Set
    End Property

    Public Shared Property ColumnIndex As Integer
        Get
            Return _colIndex
        End Get
        Set(value As Integer)
            _colIndex = value
        End Set
    End Property

    Shared _rowIndex As Integer
    Shared _colIndex As Integer
End Class
