' Stand-in for the Google.Apis.Sheets.v4.Data classes that the program uses (see LocalSheet.vb).
Namespace Google.Apis.Sheets.v4.Data
    Public Class Spreadsheet
        Public Property Sheets As IList(Of Sheet)
    End Class

    Public Class Sheet
        Public Property Properties As SheetProperties
    End Class

    Public Class SheetProperties
        Public Property Title As String
        Public Property SheetId As Integer?
    End Class

    Public Class ValueRange
        Public Property Values As IList(Of IList(Of Object))
    End Class

    ''' <summary>
    ''' These responses carry no fields here, unlike Google's, which report things such as the
    ''' updated range and counts.
    ''' </summary>
    Public Class UpdateValuesResponse
    End Class

    Public Class AppendValuesResponse
    End Class

    Public Class ClearValuesRequest
    End Class

    Public Class ClearValuesResponse
    End Class

    Public Class BatchUpdateSpreadsheetRequest
        Public Property Requests As IList(Of Request)
    End Class

    Public Class BatchUpdateSpreadsheetResponse
    End Class

    Public Class Request
        Public Property DeleteDimension As DeleteDimensionRequest
    End Class

    Public Class DeleteDimensionRequest
        Public Property Range As DimensionRange
    End Class

    Public Class DimensionRange
        Public Property SheetId As Integer?
        Public Property Dimension As String
        Public Property StartIndex As Integer?
        Public Property EndIndex As Integer?
    End Class
End Namespace
