' Stand-in for Google's Sheets v4 service (Google's server can't be reached from here). Spreadsheet
' <id> is the folder Sheets/<id>/ beside this assembly, one <Tab>.csv (quoted CSV) per tab; a tab's
' SheetId is its place in the folder's sorted file list. No network and no sign-in are used.
Imports System.IO
Imports System.Text

Namespace Google.Apis.Sheets.v4
    ''' <summary>
    ''' One A1 range ("Tab", "Tab!A:F", "Tab!A2:K", "Tab!E5", "Tab!A3:E3") over a tab's rows.
    ''' Rows and columns are 0-based here; an open end is Integer.MaxValue.
    ''' </summary>
    Friend Class LocalSheet
        Friend ReadOnly File As String
        Friend ReadOnly Rows As List(Of List(Of String))
        Friend Row1, Col1, Row2, Col2 As Integer

        Friend Shared Function TabFiles(spreadsheetId As String) As String()
            Dim folder = Path.Combine(Path.GetDirectoryName(GetType(LocalSheet).Assembly.Location), "Sheets", spreadsheetId)
            If Not Directory.Exists(folder) Then
                ' Failures here are plain Exceptions, unlike Google's client library, which throws
                ' GoogleApiException for a failed request.
                Throw New Exception("Requested entity was not found: spreadsheet " & spreadsheetId)
            End If
            Dim files = Directory.GetFiles(folder, "*.csv")
            Array.Sort(files, StringComparer.Ordinal)
            Return files
        End Function

        Friend Sub New(spreadsheetId As String, range As String)
            Dim parts = range.Split("!"c)
            File = TabFiles(spreadsheetId).FirstOrDefault(Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), parts(0), StringComparison.OrdinalIgnoreCase))
            If File Is Nothing Then
                Throw New Exception("Unable to parse range: " & range)
            End If
            Rows = ParseCsv(IO.File.ReadAllText(File, Encoding.UTF8))
            Row2 = Integer.MaxValue
            Col2 = Integer.MaxValue
            If parts.Length > 1 Then
                Dim ends = parts(1).Split(":"c)
                ParseCell(ends(0), Row1, Col1, 0)
                If ends.Length > 1 Then
                    ParseCell(ends(1), Row2, Col2, Integer.MaxValue)
                Else
                    Row2 = Row1
                    Col2 = Col1
                End If
            End If
        End Sub

        ''' <summary>"E5" gives row 4, column 4; a missing row or column part gives the default.</summary>
        Private Shared Sub ParseCell(a1 As String, ByRef row As Integer, ByRef col As Integer, missing As Integer)
            Dim letters = New String(a1.TakeWhile(AddressOf Char.IsLetter).ToArray()).ToUpperInvariant()
            Dim digits = a1.Substring(letters.Length)
            col = missing
            If letters.Length > 0 Then
                col = letters.Aggregate(0, Function(n, ch) n * 26 + (AscW(ch) - AscW("A"c) + 1)) - 1
            End If
            row = If(digits.Length > 0, Integer.Parse(digits) - 1, missing)
        End Sub

        Friend Sub SetCell(row As Integer, col As Integer, value As Object)
            While Rows.Count <= row
                Rows.Add(New List(Of String))
            End While
            While Rows(row).Count <= col
                Rows(row).Add(String.Empty)
            End While
            Rows(row)(col) = If(value Is Nothing, String.Empty, Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
        End Sub

        ''' <summary>
        ''' The range's rows from its first row to the last one with a value, each cut after its last
        ''' non-empty cell; Nothing when the range holds no value at all.
        ''' </summary>
        Friend Function Read() As IList(Of IList(Of Object))
            Dim result As New List(Of IList(Of Object))
            For r = Row1 To Math.Min(Row2, Rows.Count - 1)
                Dim cells As New List(Of Object)
                For c = Col1 To Math.Min(Col2, Rows(r).Count - 1)
                    cells.Add(Rows(r)(c))
                Next
                While cells.Count > 0 AndAlso CStr(cells(cells.Count - 1)) = String.Empty
                    cells.RemoveAt(cells.Count - 1)
                End While
                result.Add(cells)
            Next
            While result.Count > 0 AndAlso result(result.Count - 1).Count = 0
                result.RemoveAt(result.Count - 1)
            End While
            Return If(result.Count = 0, Nothing, result)
        End Function

        Friend Sub Write(startRow As Integer, values As IList(Of IList(Of Object)))
            For r = 0 To values.Count - 1
                For c = 0 To values(r).Count - 1
                    SetCell(startRow + r, Col1 + c, values(r)(c))
                Next
            Next
            Save()
        End Sub

        ''' <summary>The row after the last one that has a value in the range's columns.</summary>
        Friend Function RowAfterTable() As Integer
            Dim last = Row1 - 1
            For r = Row1 To Math.Min(Row2, Rows.Count - 1)
                For c = Col1 To Math.Min(Col2, Rows(r).Count - 1)
                    If Rows(r)(c) <> String.Empty Then
                        last = r
                    End If
                Next
            Next
            Return last + 1
        End Function

        Friend Sub Save()
            Dim text As New StringBuilder
            For Each row In Rows
                text.Append(String.Join(",", row.Select(AddressOf Quote))).Append(vbLf)
            Next
            Try
                IO.File.WriteAllText(File, text.ToString(), New UTF8Encoding(False))
            Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is IOException
                Throw New Exception("The caller does not have permission", ex)
            End Try
        End Sub

        Private Shared Function Quote(cell As String) As String
            If cell.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then
                Return cell
            End If
            Return """" & cell.Replace("""", """""") & """"
        End Function

        Private Shared Function ParseCsv(text As String) As List(Of List(Of String))
            Dim rows As New List(Of List(Of String))
            Dim row As New List(Of String)
            Dim cell As New StringBuilder
            Dim quoted = False
            For i = 0 To text.Length - 1
                Dim ch = text(i)
                If quoted Then
                    If ch <> """"c Then
                        cell.Append(ch)
                    ElseIf i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                        cell.Append(ch)
                        i += 1
                    Else
                        quoted = False
                    End If
                ElseIf ch = """"c Then
                    quoted = True
                ElseIf ch = ","c OrElse ch = ControlChars.Lf Then
                    row.Add(cell.ToString())
                    cell.Clear()
                    If ch = ControlChars.Lf Then
                        rows.Add(row)
                        row = New List(Of String)
                    End If
                ElseIf ch <> ControlChars.Cr Then
                    cell.Append(ch)
                End If
            Next
            If cell.Length > 0 OrElse row.Count > 0 Then
                row.Add(cell.ToString())
                rows.Add(row)
            End If
            Return rows
        End Function
    End Class
End Namespace
