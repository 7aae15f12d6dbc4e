' Reads and writes one spreadsheet, whose ID comes from My.Settings.SpreadSheetId, through the
' Google Sheets API v4 client, and turns sheet ranges into DataTables of string columns named
' after the header row. The constructor builds the one SheetsService only when
' My.Settings.isSpreadSheet is True, and every other method goes through that field. Readers fetch
' a range, take row 0 as column names, then filter later rows by fixed positions: in the contact
' readers column A is compared with the cell number, C with the category and E with the Y/N
' status. Several readers first pad short rows with FillShortRows. Writers update, append, clear
' or delete rows; the "index" columns hold 1-based sheet rows, while DeleteContact takes 0-based
' bounds. Most failures are caught, passed to checkPermission and turned into Nothing, 0, -1 or an
' empty table.
Imports System.IO
Imports System.Reflection
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Sheets.v4
Imports Google.Apis.Sheets.v4.Data
Public Class ClsSpreadSheet
    ''' <summary>
    ''' The full spreadsheets scope grants read and write access, which the update, append, clear
    ''' and batch-update calls below need; a read-only scope would make those calls fail with a
    ''' permission error.
    ''' </summary>
    Dim _scopes As String() = {SheetsService.Scope.Spreadsheets} '"https://www.googleapis.com/auth/spreadsheets"
    Dim _ApplicationName As String = "WBSernderPro"
    ''' <summary>
    ''' Stays Nothing when the isSpreadSheet setting is off. Methods with a Try block then fail
    ''' inside it and return their fallback value, while getAllActiveSheetName, getAllCells,
    ''' GetSheetIdByName and DeleteContact have no Try and throw to the caller.
    ''' </summary>
    Dim service As SheetsService
    Public Sub New()
        If My.Settings.isSpreadSheet = True Then
            ' getCredentials runs here, inside the constructor, so a missing or unreadable
            ' credentials file makes New throw rather than fail on the first request.
            service = New SheetsService(New SheetsService.Initializer() With {
                .ApplicationName = _ApplicationName,
                .HttpClientInitializer = getCredentials()
            })
        End If
    End Sub

    Private Function getCredentials() As GoogleCredential
        ' The credentials folder is looked up beside the running assembly, not in the working
        ' directory, so the JSON file has to ship next to the executable.
        Dim credentialsPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) + "\SheetCredentials\wbsernderpr.json"
        Using stream As New FileStream(credentialsPath, FileMode.Open, FileAccess.Read)
            ' The stream is read fully by FromStream before Using disposes it, so the returned
            ' credential no longer needs the file.
            Return GoogleCredential.FromStream(stream).CreateScoped(_scopes)
        End Using
    End Function

    Public Function getAllActiveSheetName() As List(Of String)
        Dim allSheetNames As New List(Of String)
        ' Only sheet metadata is fetched: the empty Ranges list and IncludeGridData = False keep
        ' cell contents out of the response.
        Dim request As SpreadsheetsResource.GetRequest = Me.service.Spreadsheets.Get(My.Settings.SpreadSheetId)
        request.Ranges = New List(Of String)
        request.IncludeGridData = False
        Dim response As Data.Spreadsheet = request.Execute()
        ' Titles come back in the spreadsheet's tab order, and hidden sheets are included, since
        ' nothing here filters on sheet properties.
        For Each sht As Sheet In response.Sheets
            allSheetNames.Add(sht.Properties.Title)
        Next
        Return allSheetNames
    End Function
    ''' <summary>
    ''' Returns header-named columns and every data row whose chosen column contains cont, a
    ''' case-sensitive substring test. val = 2 tests column C and val = 1 tests column D. Any other
    ''' val leaves _comp empty, so only an empty cont matches. The result is Nothing when the
    ''' request itself fails.
    ''' </summary>
    Friend Function SearchForKeyContact(ByVal range As String, ByVal cont As String, ByVal colName As String, ByVal val As Integer) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, range)
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        ' Each header cell becomes one string column. A duplicate or empty header
                        ' name makes Columns.Add throw, the inner Catch swallows it, and the
                        ' caller gets a table with only the columns added so far.
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        ' The loop starts at 1 because row 0 is the header. A data row with fewer
                        ' cells than are read here throws and ends the whole loop through the
                        ' inner Catch, keeping only the rows added before it.
                        For index = 1 To values.Count - 1
                            Dim _comp As String = String.Empty
                            If val = 2 Then
                                _comp = values(index)(2).ToString()
                            ElseIf val = 1 Then
                                _comp = values(index)(3).ToString()
                            End If
                            If _comp.Contains(cont) Then
                                ' Seven cells (A to G) are copied, so the range must cover A:G and
                                ' the header must give at least seven columns, or Rows.Add throws.
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' The table is set to Nothing only when the request fails; a failure while building
            ' rows still returns the table as built so far.
            table = Nothing
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    Public Function getAllCells(ByVal sheetName As String) As List(Of String)
        Dim cells As New List(Of String)
        ' Reads columns A to Z of the named sheet from row 1 down. Only the header row is used, so
        ' the result is the sheet's column titles.
        Dim _range As String = sheetName & "!A1:Z"
        Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, _range)
        Dim response As ValueRange = request.Execute()
        Dim values As IList(Of IList(Of Object)) = response.Values
        If values IsNot Nothing AndAlso values.Count > 0 Then
            ' The loop keeps only row 0 and leaves at Exit For. Each cell is converted with CType
            ' to String, and a sheet with no values returns an empty list.
            cells.Clear()
            For Each row As IList(Of Object) In values
                For Each cell As Object In row
                    cells.Add(CType(cell, String))
                Next
                Exit For
            Next
        End If
        Return cells
    End Function
    ''' <summary>
    ''' Active contacts of one category. Column C must equal cate and column E must equal "Y", both
    ''' compared case-insensitively. Only columns A to C are copied; the other header columns stay
    ''' empty in each added row.
    ''' </summary>
    Friend Function getActiveContactsByCategory(ByVal cate As String) As DataTable
        Dim table As New DataTable
        Try
            ' The fixed range A:F means the header gives at most six columns, and each data row
            ' must reach column E, or the loop stops at it.
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:F")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            Dim _tempCate As String = values(index)(2).ToString()
                            Dim _tempStatus As String = values(index)(4).ToString()
                            ' "Y".ToUpper() is just "Y"; comparing both sides upper-cased makes
                            ' "y" count as active too.
                            If _tempCate.ToUpper() = cate.ToUpper() AndAlso _tempStatus.ToUpper() = "Y".ToUpper() Then
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Delegates the row handling to ConvertToDataTable; when cate is not empty, the result is also
    ''' narrowed to rows whose cateName column equals cate.
    ''' </summary>
    Public Function ReadEntries(ByVal range As String, ByVal cate As String, ByVal cateName As String) As DataTable
        Dim table As New DataTable
        Try
            ' Define request parameters.
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, range)
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                ' ConvertToDataTable is only reached with at least one row, so its values(0)
                ' access always has a header.
                table = ConvertToDataTable(values, cate, cateName)
            Else
                ' An empty range returns the new, column-less table, not Nothing, so callers
                ' cannot tell an empty sheet from a failed request by the return value.
                Console.WriteLine("No data found.")
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Gives a 1-based sheet row to write to. An empty sheet returns 1, a failed request returns
    ''' -1, otherwise the row after the last returned row is lowered past any trailing empty rows.
    ''' </summary>
    Public Function getLastEmptyRowIndex(ByVal sheetName As String) As Integer
        Try
            ' Get the values in the sheet
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, sheetName)
            Dim response As ValueRange = request.Execute()
            ' Check if the sheet has values
            If response.Values Is Nothing OrElse response.Values.Count = 0 Then
                ' If the sheet is empty, return the first row index as empty
                Return 1
            End If
            ' Find the last row index with values
            Dim lastNonEmptyRowIndex As Integer = response.Values.Count + 1
            ' Walks upward from the bottom and stops at the first non-empty row. Example: five
            ' rows with rows 3 and 4 (0-based) empty gives 5, then 4, then stops at row 2,
            ' returning 4, the first row of the empty tail. With no empty tail the result is Count
            ' + 1.
            For index = response.Values.Count - 1 To 0 Step -1
                Dim row As IList(Of Object) = response.Values(index)
                If row Is Nothing OrElse row.Count = 0 Then
                    ' Each empty row met so far moves the answer up to itself, so after the walk
                    ' it points at the topmost row of the trailing empty block.
                    lastNonEmptyRowIndex = index + 1 ' +1 because index is 0-based
                Else
                    Exit For
                End If
            Next
            ' Return the first empty row index
            Return lastNonEmptyRowIndex
        Catch ex As Exception
            ' Handle any errors
            Console.WriteLine("An error occurred: " & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns column A of the last returned row as an Int32: a last row starting with "42" gives
    ''' 42. A non-numeric cell or failed request gives -1. With no values no Return runs, so the
    ''' Integer default 0 comes back.
    ''' </summary>
    Public Function getLastRowColumnValue(ByVal sheetName As String) As Integer
        Try
            ' Get the values in the sheet
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, sheetName)
            ' ROWS makes each inner list a sheet row, so First() is that row's column A rather
            ' than a column's first cell.
            request.MajorDimension = SpreadsheetsResource.ValuesResource.GetRequest.MajorDimensionEnum.ROWS
            Dim response As ValueRange = request.Execute()
            ' Check if the sheet has values
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                ' Get the last row value in the first column
                Return Convert.ToInt32(values(values.Count - 1).First())
            End If
        Catch ex As Exception
            ' Handle any errors
            Console.WriteLine("An error occurred: " & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Builds a table from header row 0 plus an "index" column holding each row's 1-based sheet
    ''' row, which equals index + 1 only when the range starts at row 1. Rows are added only when
    ''' the header is 4 to 7 cells wide; any other width gives columns but no rows.
    ''' </summary>
    Public Shared Function ConvertToDataTable(ByVal values As IList(Of IList(Of Object)), ByVal cate As String, ByVal cateName As String) As DataTable
        Dim table As New DataTable
        Try
            For Each _col As Object In values(0)
                table.Columns.Add(CType(_col, String), GetType(String))
            Next
            ' Added after the header columns, so it is always the last column; the Rows.Add calls
            ' below put index + 1 in that position.
            table.Columns.Add("index", GetType(String))
            ' The header width picks how many cells each data row copies. A data row with fewer
            ' cells throws, and the outer Catch stops the loop, keeping the rows added before it;
            ' the six-wide case alone retries a row without a sixth cell.
            If values(0).Count = 7 Then
                For index = 1 To values.Count - 1
                    ' Empty rows inside the range are skipped but still counted, so the row
                    ' numbers in "index" stay equal to sheet rows, with gaps where rows were
                    ' skipped.
                    If values(index).Count > 0 Then
                        table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), index + 1)
                    End If
                Next
            ElseIf values(0).Count = 6 Then
                For index = 1 To values.Count - 1
                    If values(index).Count > 0 Then
                        Try
                            table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), index + 1)
                        Catch ex As Exception
                            ' Retry for a row without a sixth cell: its five cells, an empty sixth
                            ' and the row number.
                            table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), String.Empty, index + 1)
                        End Try
                    End If
                Next
            ElseIf values(0).Count = 5 Then
                For index = 1 To values.Count - 1
                    If values(index).Count > 0 Then
                        table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), index + 1)
                    End If
                Next
            ElseIf values(0).Count = 4 Then
                For index = 1 To values.Count - 1
                    If values(index).Count > 0 Then
                        table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), index + 1)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' The filter runs after a failed build too, on whatever rows were added before the
        ' exception.
        If cate = String.Empty Then
            Return table
        Else
            Return getSpecificTable(table, cate, cateName)
        End If
    End Function
    ''' <summary>
    ''' Copies rows whose cateName column equals cate, compared case-insensitively. An empty input
    ''' table returns a new column-less table, and a cateName that is not a column throws to the
    ''' caller.
    ''' </summary>
    Private Shared Function getSpecificTable(ByVal table As DataTable, ByVal cate As String, ByVal cateName As String) As DataTable
        Dim specificTable As New DataTable
        If table.Rows.Count > 0 Then
            specificTable = table.Clone
            For index = 0 To table.Rows.Count - 1
                ' table.Rows(index)(cateName) is looked up by column name, so cateName must match
                ' a header cell exactly as the sheet spells it.
                If table.Rows(index)(cateName).ToString().ToUpper() = cate.ToUpper() Then
                    specificTable.ImportRow(table.Rows(index))
                    ' Each match overwrites GoogleSheetHelper.RowIndex, so after the loop it holds
                    ' the last match. index + 2 takes table row 0 as sheet row 2, under the
                    ' header; rows skipped in ConvertToDataTable break that, while the "index"
                    ' column keeps the exact row.
                    GoogleSheetHelper.RowIndex = index + 2
                End If
            Next
        End If
        Return specificTable
    End Function
    ''' <summary>
    ''' The API leaves out each row's trailing empty cells; this fills every row up to the header's
    ''' width with empty text, so a short row is read like any other.
    ''' </summary>
    Private Shared Sub FillShortRows(ByVal values As IList(Of IList(Of Object)))
        ' Rows longer than the header are left as they are, and the header row is never padded
        ' because its own Count is the target. The lists are changed in place, so the caller's
        ' values are padded too.
        For Each row As IList(Of Object) In values
            While row.Count < values(0).Count
                row.Add(String.Empty)
            End While
        Next
    End Sub
    ''' <summary>
    ''' Only messages that contain the lowercase word "permission" show a warning; every other error
    ''' is dropped here without notice.
    ''' </summary>
    Private Sub checkPermission(ByVal message As String)
        ' String.Contains is case-sensitive, so "Permission" at the start of a message would not
        ' match.
        If message.Contains("permission") Then
            MessageBox.Show("Sorry!" & Environment.NewLine & "You don't have the wirte permission for google sheet.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Returns the 1-based sheet row of the first contact whose column A equals cell and column C
    ''' equals cate, both exact and case-sensitive. A match at values(4) gives 5. No match, a short
    ''' row or a failed request gives 0.
    ''' </summary>
    Friend Function getRowIndex(ByVal cell As String, ByVal cate As String) As Integer
        Dim rowIndex As Integer = 0
        Try
            ' Only A:C is fetched because the match reads only columns A and C.
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:C")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For index = 1 To values.Count - 1
                        If values(index)(0).ToString() = cell AndAlso values(index)(2).ToString() = cate Then
                            rowIndex = index + 1
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            rowIndex = 0
        End Try
        Return rowIndex
    End Function
    ''' <summary>
    ''' Returns at most one row, the first whose column A equals cell and column C equals cate, with
    ''' only three cells copied. The table's columns come from the header of range, so range must
    ''' start at column A.
    ''' </summary>
    Friend Function ReadContactWithSameCategory(ByVal range As String, ByVal cell As String, ByVal cate As String) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, range)
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' A row with fewer than three cells throws before a match can be found
                            ' and ends the search with no row.
                            If values(index)(0).ToString() = cell AndAlso values(index)(2).ToString() = cate Then
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2))
                                Exit For
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Returns every row whose column C equals cate exactly (case-sensitive), with eleven cells
    ''' copied. The header must give at least eleven columns or every Rows.Add throws and the table
    ''' stays empty.
    ''' </summary>
    Friend Function ReadContactWithCategory(ByVal range As String, ByVal cate As String) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, range)
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                ' Padding comes before the loop because the API leaves out trailing empty cells,
                ' and the eleven-cell copy would throw on such rows.
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            If values(index)(2).ToString() = cate Then
                                ' Copies eleven cells (A to K), so range has to cover at least
                                ' A:K; a shorter row was filled with empty cells.
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7), values(index)(8), values(index)(9), values(index)(10))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Like ReadContactWithCategory, but a row must also have "Y" in column E, compared
    ''' case-insensitively. An empty cate drops the category test and returns every active row.
    ''' </summary>
    Friend Function ReadActiveContactWithCategory(ByVal range As String, ByVal cate As String) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, range)
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' cate is tested on every row although it never changes; the two
                            ' branches differ only in the column C test.
                            If cate <> "" Then
                                If values(index)(4).ToString().ToUpper() = "y".ToUpper() AndAlso values(index)(2).ToString() = cate Then
                                    table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7), values(index)(8), values(index)(9), values(index)(10))
                                End If
                            Else
                                If values(index)(4).ToString().ToUpper() = "y".ToUpper() Then
                                    table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7), values(index)(8), values(index)(9), values(index)(10))
                                End If
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' All contacts whose column A equals cell exactly, each with an "Index" column holding its
    ''' 1-based sheet row (i + 1). The result is Nothing when the request fails.
    ''' </summary>
    Friend Function getAllContactsByCell(ByVal cell As String) As DataTable
        Dim index As Integer = 0
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:C")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    ' Added after the three header columns, so the Rows.Add values must stay in
                    ' the order A, B, C, row number.
                    table.Columns.Add("Index", GetType(String))
                    ' Always true once "Index" has been added, so rows are scanned even for a
                    ' range whose header is empty.
                    If table.Columns.Count > 0 Then
                        For i = 1 To values.Count - 1
                            ' A row with no cells throws here and ends the scan through the inner
                            ' Catch, keeping the rows found before it.
                            If values(i)(0).ToString() = cell Then
                                index = i + 1
                                table.Rows.Add(values(i)(0), values(i)(1), values(i)(2), index)
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Message rows whose column D contains msgText, a case-sensitive substring test. Seven cells
    ''' (A to G) are copied although A:H is fetched. The result is Nothing when the request fails.
    ''' </summary>
    Friend Function getMachtingMessages(ByVal msgText As String) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "MessagesHeaders!A:H")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' values(index)(3) is typed Object, so Contains is bound at run time
                            ' to the cell's String.Contains. A row too short to have column D
                            ' throws and ends the loop.
                            Dim isExists As Boolean = values(index)(3).Contains(msgText)
                            If isExists = True Then
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Searches auto-reply rules by one field of rules. Seven cells (A to G) are copied per match.
    ''' The result is Nothing when the request fails.
    ''' </summary>
    Friend Function GetSearchedRules(ByVal rules As ClsRuleModel) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "RulesForAutoReply!A:H")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                ' Padding to the header width lets the column G test and the seven-cell copy work
                ' on rows whose last cells are empty.
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' Only the first non-empty field is used, in this order: RuleName
                            ' (column A), RuleKeyword (B), Operand (C), RuleStatus (D),
                            ' RuleMessage (E), RuleCate (G). Matching is a case-sensitive
                            ' substring test, and with every field empty no row is returned.
                            If Not String.IsNullOrEmpty(rules.RuleName) Then
                                Dim isExists As Boolean = values(index)(0).ToString().Contains(rules.RuleName)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            ElseIf Not String.IsNullOrEmpty(rules.RuleKeyword) Then
                                Dim isExists As Boolean = values(index)(1).ToString().Contains(rules.RuleKeyword)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            ElseIf Not String.IsNullOrEmpty(rules.Operand) Then
                                Dim isExists As Boolean = values(index)(2).ToString().Contains(rules.Operand)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            ElseIf Not String.IsNullOrEmpty(rules.RuleStatus) Then
                                Dim isExists As Boolean = values(index)(3).ToString().Contains(rules.RuleStatus)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            ElseIf Not String.IsNullOrEmpty(rules.RuleMessage) Then
                                Dim isExists As Boolean = values(index)(4).ToString().Contains(rules.RuleMessage)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            ElseIf Not String.IsNullOrEmpty(rules.RuleCate) Then
                                Dim isExists As Boolean = values(index)(6).ToString().Contains(rules.RuleCate)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Searches message rows with one field of msgDetails, the first non-empty one in this order:
    ''' CellNumber (column C), MessageBody (D), MessageType (E), CateName (B), CategoryName (F).
    ''' Matching is a case-sensitive substring test, and with every field empty no row is returned.
    ''' </summary>
    Friend Function GetSearchedMessages(ByVal msgDetails As MessageDetailsModel) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "MessagesHeaders!A:H")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            ' No FillShortRows here, so a row that stops before column H throws on the eight-cell
            ' copy and ends the loop, keeping the rows added before it.
            If values IsNot Nothing AndAlso values.Count > 0 Then
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            If Not String.IsNullOrEmpty(msgDetails.CellNumber) Then
                                Dim isExists As Boolean = values(index)(2).ToString().Contains(msgDetails.CellNumber)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7))
                            ElseIf Not String.IsNullOrEmpty(msgDetails.MessageBody) Then
                                Dim isExists As Boolean = values(index)(3).ToString().Contains(msgDetails.MessageBody)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7))
                            ElseIf Not String.IsNullOrEmpty(msgDetails.MessageType) Then
                                Dim isExists As Boolean = values(index)(4).ToString().Contains(msgDetails.MessageType)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7))
                            ElseIf Not String.IsNullOrEmpty(msgDetails.CateName) Then
                                Dim isExists As Boolean = values(index)(1).ToString().Contains(msgDetails.CateName)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7))
                            ElseIf Not String.IsNullOrEmpty(msgDetails.CategoryName) Then
                                Dim isExists As Boolean = values(index)(5).ToString().Contains(msgDetails.CategoryName)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5), values(index)(6), values(index)(7))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Searches the Categories sheet with the fields of a MessageDetailsModel, copying all six
    ''' cells A to F. The result is Nothing when the request fails.
    ''' </summary>
    Friend Function GetSearchedCategories(ByVal cate As MessageDetailsModel) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Categories!A:F")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' The first non-empty field wins: CategoryName (column B),
                            ' CategoryType (D), CateStatus (F). Matching is a case-sensitive
                            ' substring test.
                            If Not String.IsNullOrEmpty(cate.CategoryName) Then
                                Dim isExists As Boolean = values(index)(1).ToString().Contains(cate.CategoryName)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cate.CategoryType) Then
                                Dim isExists As Boolean = values(index)(3).ToString().Contains(cate.CategoryType)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cate.CateStatus) Then
                                Dim isExists As Boolean = values(index)(5).ToString().Contains(cate.CateStatus)
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Searches contacts by one field of cnts and copies six cells A to F. The result is Nothing
    ''' when the request fails.
    ''' </summary>
    Friend Function GetSearchedContacts(ByVal cnts As Contacts) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:F")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            ' Only the first non-empty field is used, in this order: CellNumber
                            ' (column A), Name (B), Category (C), CellNote (F), Status (E).
                            ' Matching is a case-sensitive substring test.
                            If Not String.IsNullOrEmpty(cnts.CellNumber) Then
                                Dim isExists As Boolean = values(index)(0).ToString().Contains(cnts.CellNumber)
                                ' The first four criteria also require column E to be exactly "Y",
                                ' a case-sensitive test, so inactive or lowercase "y" contacts are
                                ' left out. The Status criterion below has no such check.
                                If isExists = True AndAlso values(index)(4).ToString() = "Y" Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cnts.Name) Then
                                Dim isExists As Boolean = values(index)(1).ToString().Contains(cnts.Name)
                                If isExists = True AndAlso values(index)(4).ToString() = "Y" Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cnts.Category) Then
                                Dim isExists As Boolean = values(index)(2).ToString().Contains(cnts.Category)
                                If isExists = True AndAlso values(index)(4).ToString() = "Y" Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cnts.CellNote) Then
                                Dim isExists As Boolean = values(index)(5).ToString().Contains(cnts.CellNote)
                                If isExists = True AndAlso values(index)(4).ToString() = "Y" Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            ElseIf Not String.IsNullOrEmpty(cnts.Status) Then
                                Dim isExists As Boolean = values(index)(4).ToString().Contains(cnts.Status)
                                ' Here column E only has to contain cnts.Status, so a Status of
                                ' "Y" or "N" picks contacts by their flag.
                                If isExists = True Then table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
            table = Nothing
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Contacts whose column E equals status, compared case-insensitively; an empty or Nothing
    ''' status returns every data row. Unlike the search methods, a failed request returns the empty
    ''' table, not Nothing.
    ''' </summary>
    Friend Function GetAllContactsByStatus(ByVal status As String) As DataTable
        Dim table As New DataTable
        ' Define request parameters.
        Try
            Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:F")
            Dim response As ValueRange = request.Execute()
            Dim values As IList(Of IList(Of Object)) = response.Values
            If values IsNot Nothing AndAlso values.Count > 0 Then
                FillShortRows(values)
                Try
                    For Each _col As Object In values(0)
                        table.Columns.Add(CType(_col, String), GetType(String))
                    Next
                    If table.Columns.Count > 0 Then
                        For index = 1 To values.Count - 1
                            If Not String.IsNullOrEmpty(status) Then
                                If values(index)(4).ToString().ToUpper() = status.ToUpper() Then
                                    table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                                End If
                            Else
                                table.Rows.Add(values(index)(0), values(index)(1), values(index)(2), values(index)(3), values(index)(4), values(index)(5))
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return table
    End Function
    ''' <summary>
    ''' Looks up a sheet's numeric ID by title, compared case-insensitively, for requests such as
    ''' DeleteDimension that take an ID rather than a name. With no matching title the Integer
    ''' default 0 is returned.
    ''' </summary>
    Private Function GetSheetIdByName(ByVal sheetName As String) As Integer
        Dim sheetId As Integer
        Dim request As SpreadsheetsResource.GetRequest = Me.service.Spreadsheets.Get(My.Settings.SpreadSheetId)
        request.Ranges = New List(Of String)
        request.IncludeGridData = False
        Dim response As Data.Spreadsheet = request.Execute()
        For Each sheet As Sheet In response.Sheets
            If sheet.Properties.Title.ToUpper() = sheetName.ToUpper() Then
                ' Properties.SheetId is a nullable Integer in the API's data classes, narrowed
                ' here to Integer.
                sheetId = sheet.Properties.SheetId
                Exit For
            End If
        Next
        Return sheetId
    End Function
    ''' <summary>
    ''' Overwrites one row starting at the top-left cell of range with the items of oblist in order.
    ''' Returns 1 after the request completes, 0 on any failure.
    ''' </summary>
    Public Async Function UpdateEntry(ByVal range As String, ByVal oblist As List(Of Object)) As Task(Of Integer)
        Try
            ' Define request parameters.
            Dim body = New ValueRange()
            body.Values = New List(Of IList(Of Object))() From { oblist }
            Dim request As SpreadsheetsResource.ValuesResource.UpdateRequest = Me.service.Spreadsheets.Values.Update(body, My.Settings.SpreadSheetId, range)
            ' USER_ENTERED makes the API parse each value as if typed into the sheet, so numbers,
            ' dates and text starting with "=" are stored as numbers, dates and formulas rather
            ' than as text.
            request.ValueInputOption = SpreadsheetsResource.ValuesResource.UpdateRequest.ValueInputOptionEnum.USERENTERED
            Await request.ExecuteAsync()
            Return 1
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Appends oblist as one new row. The API finds the table within range and writes below its
    ''' last row, so range can name a whole sheet or columns such as "Contacts!A:F".
    ''' </summary>
    Public Async Function CreateEntry(ByVal range As String, ByVal oblist As List(Of Object)) As Task(Of Integer)
        Try
            ' Define request parameters.
            Dim body = New ValueRange()
            body.Values = New List(Of IList(Of Object))() From { oblist }
            Dim request As SpreadsheetsResource.ValuesResource.AppendRequest = Me.service.Spreadsheets.Values.Append(body, My.Settings.SpreadSheetId, range)
            request.ValueInputOption = SpreadsheetsResource.ValuesResource.AppendRequest.ValueInputOptionEnum.USERENTERED
            Await request.ExecuteAsync()
            Return 1
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Same as CreateEntry but appends several rows in one request, one inner list per row, in the
    ''' given order.
    ''' </summary>
    Public Async Function CreateRangeEntry(ByVal range As String, ByVal oblist As List(Of IList(Of Object))) As Task(Of Integer)
        Try
            ' Define request parameters.
            Dim body = New ValueRange()
            body.Values = oblist
            Dim request As SpreadsheetsResource.ValuesResource.AppendRequest = Me.service.Spreadsheets.Values.Append(body, My.Settings.SpreadSheetId, range)
            request.ValueInputOption = SpreadsheetsResource.ValuesResource.AppendRequest.ValueInputOptionEnum.USERENTERED
            Await request.ExecuteAsync()
            Return 1
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Clears the values in range but keeps the rows, so later rows keep their numbers;
    ''' DeleteContact removes rows instead. Returns 1 on success and 0 on failure.
    ''' </summary>
    Public Async Function DeleteEntry(ByVal range As String) As Task(Of Integer)
        Try
            ' Define request parameters.
            Dim requestBody As New ClearValuesRequest()
            Dim request As SpreadsheetsResource.ValuesResource.ClearRequest = service.Spreadsheets.Values.Clear(requestBody, My.Settings.SpreadSheetId, range)
            Await request.ExecuteAsync()
            Return 1
        Catch ex As Exception
            checkPermission(ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' True when a contact with column A equal to cellNo has "N" in column E, compared
    ''' case-insensitively. The Contacts rows are fetched only when the shared contactsBackUpList is
    ''' Nothing and then reused, so later calls do not see sheet changes made after that fetch.
    ''' </summary>
    Friend Async Function Is_Blocked_Contacts_Found(ByVal cellNo As String) As Task(Of Boolean)
        Dim isTrue As Boolean = False
        Try
            ' Only a Nothing list triggers a fetch. An empty result stores Nothing again, and the
            ' next call fetches again.
            If IsNothing(WhatsappBulkSenderModule.contactsBackUpList) Then
                Dim request As SpreadsheetsResource.ValuesResource.GetRequest = Me.service.Spreadsheets.Values.Get(My.Settings.SpreadSheetId, "Contacts!A:E")
                Dim response As ValueRange = Await request.ExecuteAsync()
                WhatsappBulkSenderModule.contactsBackUpList = response.Values
            End If
            If WhatsappBulkSenderModule.contactsBackUpList IsNot Nothing AndAlso WhatsappBulkSenderModule.contactsBackUpList.Count > 0 Then
                Try
                    For index = 1 To WhatsappBulkSenderModule.contactsBackUpList.Count - 1
                        Dim firstCell As String = WhatsappBulkSenderModule.contactsBackUpList(index)(0).ToString()
                        ' A row with fewer than five cells throws on column E; the inner Catch
                        ' then returns False even if a later row would have matched.
                        If WhatsappBulkSenderModule.contactsBackUpList(index)(0).ToString() = cellNo AndAlso WhatsappBulkSenderModule.contactsBackUpList(index)(4).ToString().ToUpper() = "n".ToUpper() Then
                            isTrue = True
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    isTrue = False
                End Try
            End If
        Catch ex As Exception
            checkPermission(ex.Message)
        End Try
        Return isTrue
    End Function
    ''' <summary>
    ''' Removes the sheet rows from startIndex up to endIndex. The bounds are 0-based and the end is
    ''' exclusive, so deleting 1-based sheet row 5 takes 4 and 5. Rows below move up, which leaves
    ''' row numbers read earlier (the "Index" column, getRowIndex) pointing at different contacts.
    ''' </summary>
    Public Async Function DeleteContact(ByVal startIndex As Integer, ByVal endIndex As Integer) As Task(Of Integer)
        'Define request parameters.
        Dim deleteDimensionRequest As New Request()
        deleteDimensionRequest.DeleteDimension = New DeleteDimensionRequest() With {
            .Range = New DimensionRange() With {
                .SheetId = GetSheetIdByName("Contacts"), 'ID of the sheet (this can be obtained using the `spreadsheets.get` method)
                .Dimension = "ROWS", 'Dimension type (ROWS or COLUMNS)
                .StartIndex = startIndex, 'The start index of the rows to delete (0-based, inclusive)
                .EndIndex = endIndex 'The end index of the rows to delete (0-based, exclusive)
            }
        }
        Dim batchRequest As New BatchUpdateSpreadsheetRequest With {
            .Requests = New List(Of Request) From {deleteDimensionRequest}
        }
        ' Execute blocks until the delete is done, and with no Try here any error, including a
        ' permission error, propagates to the caller instead of returning 0.
        service.Spreadsheets.BatchUpdate(batchRequest, My.Settings.SpreadSheetId).Execute()
        Return 1
    End Function
End Class
