' Stand-in for Google's SheetsService: the requests the program makes, done on local files by
' LocalSheet (see there). The credential handed in is not used.
Imports System.IO
Imports Google.Apis.Sheets.v4.Data

Namespace Google.Apis.Sheets.v4
    Public Class SheetsService
        Public Class Scope
            Public Const Spreadsheets As String = "https://www.googleapis.com/auth/spreadsheets"
        End Class

        Public Class Initializer
            Public Property ApplicationName As String
            Public Property HttpClientInitializer As Object
        End Class

        ''' <summary>
        ''' The initializer is ignored, unlike Google's service, which uses the application name and
        ''' the credential to sign each request.
        ''' </summary>
        Public Sub New(initializer As Initializer)
        End Sub

        Public ReadOnly Property Spreadsheets As New SpreadsheetsResource
    End Class

    Public Class SpreadsheetsResource
        Public ReadOnly Property Values As New ValuesResource

        Public Function [Get](spreadsheetId As String) As GetRequest
            Return New GetRequest With {.SpreadsheetId = spreadsheetId}
        End Function

        Public Function BatchUpdate(body As BatchUpdateSpreadsheetRequest, spreadsheetId As String) As BatchUpdateRequest
            Return New BatchUpdateRequest With {.Body = body, .SpreadsheetId = spreadsheetId}
        End Function

        Public Class GetRequest
            Friend SpreadsheetId As String
            Public Property Ranges As IEnumerable(Of String)
            Public Property IncludeGridData As Boolean?

            ''' <summary>Each tab's Title and SheetId.</summary>
            Public Function Execute() As Spreadsheet
                ' Ranges and IncludeGridData are ignored and only tab titles and ids are filled,
                ' unlike Google, which can also return cell data.
                Dim files = LocalSheet.TabFiles(SpreadsheetId)
                Return New Spreadsheet With {
                    .Sheets = files.Select(Function(f, i) New Sheet With {
                        .Properties = New SheetProperties With {.Title = Path.GetFileNameWithoutExtension(f), .SheetId = i}
                    }).ToList()
                }
            End Function
        End Class

        Public Class BatchUpdateRequest
            Friend SpreadsheetId As String
            Friend Body As BatchUpdateSpreadsheetRequest

            ''' <summary>Each DeleteDimension removes rows [StartIndex, EndIndex) of its tab; rows below move up.</summary>
            Public Function Execute() As BatchUpdateSpreadsheetResponse
                Dim files = LocalSheet.TabFiles(SpreadsheetId)
                For Each req In Body.Requests
                    Dim range = req.DeleteDimension.Range
                    ' Google can also delete COLUMNS; this stub rejects them.
                    If range.Dimension <> "ROWS" Then
                        Throw New NotSupportedException("Only ROWS can be deleted here.")
                    End If
                    Dim sheet As New LocalSheet(SpreadsheetId, Path.GetFileNameWithoutExtension(files(range.SheetId.Value)))
                    Dim first = Math.Min(range.StartIndex.Value, sheet.Rows.Count)
                    sheet.Rows.RemoveRange(first, Math.Min(range.EndIndex.Value, sheet.Rows.Count) - first)
                    sheet.Save()
                Next
                Return New BatchUpdateSpreadsheetResponse
            End Function
        End Class

        Public Class ValuesResource
            Public Function [Get](spreadsheetId As String, range As String) As GetRequest
                Return New GetRequest With {.SpreadsheetId = spreadsheetId, .Range = range}
            End Function

            Public Function Update(body As ValueRange, spreadsheetId As String, range As String) As UpdateRequest
                Return New UpdateRequest With {.Body = body, .SpreadsheetId = spreadsheetId, .Range = range}
            End Function

            Public Function Append(body As ValueRange, spreadsheetId As String, range As String) As AppendRequest
                Return New AppendRequest With {.Body = body, .SpreadsheetId = spreadsheetId, .Range = range}
            End Function

            Public Function Clear(body As ClearValuesRequest, spreadsheetId As String, range As String) As ClearRequest
                Return New ClearRequest With {.SpreadsheetId = spreadsheetId, .Range = range}
            End Function

            Public Class GetRequest
                Friend SpreadsheetId, Range As String
                Public Property MajorDimension As MajorDimensionEnum?

                Public Enum MajorDimensionEnum
                    ROWS = 1
                End Enum

                Public Function Execute() As ValueRange
                    Return New ValueRange With {.Values = New LocalSheet(SpreadsheetId, Range).Read()}
                End Function

                Public Function ExecuteAsync() As Task(Of ValueRange)
                    ' The request finishes synchronously, unlike Google's ExecuteAsync, which
                    ' sends an HTTP request.
                    Return Task.FromResult(Execute())
                End Function
            End Class

            ''' <summary>Writes the rows from the range's top-left cell.</summary>
            Public Class UpdateRequest
                Friend SpreadsheetId, Range As String
                Friend Body As ValueRange
                ''' <summary>
                ''' ValueInputOption is ignored here and in AppendRequest, so cells are stored as
                ''' text, unlike Google's USER_ENTERED, which parses numbers, dates and leading "="
                ''' formulas as if they were typed.
                ''' </summary>
                Public Property ValueInputOption As ValueInputOptionEnum?

                Public Enum ValueInputOptionEnum
                    USERENTERED = 2
                End Enum

                Public Function ExecuteAsync() As Task(Of UpdateValuesResponse)
                    Dim sheet As New LocalSheet(SpreadsheetId, Range)
                    sheet.Write(sheet.Row1, Body.Values)
                    Return Task.FromResult(New UpdateValuesResponse)
                End Function
            End Class

            ''' <summary>Writes the rows after the last row with a value in the range's columns.</summary>
            Public Class AppendRequest
                Friend SpreadsheetId, Range As String
                Friend Body As ValueRange
                Public Property ValueInputOption As ValueInputOptionEnum?

                Public Enum ValueInputOptionEnum
                    USERENTERED = 2
                End Enum

                Public Function ExecuteAsync() As Task(Of AppendValuesResponse)
                    Dim sheet As New LocalSheet(SpreadsheetId, Range)
                    sheet.Write(sheet.RowAfterTable(), Body.Values)
                    Return Task.FromResult(New AppendValuesResponse)
                End Function
            End Class

            Public Class ClearRequest
                Friend SpreadsheetId, Range As String

                Public Function ExecuteAsync() As Task(Of ClearValuesResponse)
                    Dim sheet As New LocalSheet(SpreadsheetId, Range)
                    For r = sheet.Row1 To Math.Min(sheet.Row2, sheet.Rows.Count - 1)
                        For c = sheet.Col1 To Math.Min(sheet.Col2, sheet.Rows(r).Count - 1)
                            sheet.Rows(r)(c) = String.Empty
                        Next
                    Next
                    sheet.Save()
                    Return Task.FromResult(New ClearValuesResponse)
                End Function
            End Class
        End Class
    End Class
End Namespace
