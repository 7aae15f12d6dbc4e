''' <summary>
''' A search form that looks up stored messages through a GSheetStorage instance, in one of two
''' modes chosen by radio buttons, and lists each hit's date, cell number and message text in
''' ListReceivedMessages. A search runs from the OK button or from Enter in any of the wired
''' controls. The Excel and XML exports both read the list view rather than the search data, so they
''' write whatever rows the last search left there. Ctrl+E and Ctrl+X reach the same exports as the
''' menu items.
''' </summary>
Public Class FormMessagesHistory

    Private dbServices As New GSheetStorage

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The check uses the untrimmed text, so whitespace-only input gets past it and is searched
        ' with an empty trimmed key.
        If Not txtSearch.Text = String.Empty Then
            Dim dt As DataTable
            If rdMessages.Checked Then
                ' The second argument selects the search: 1 when rdMessages is checked, 2 when
                ' rdContacts is.
                dt = dbServices.SearchForKeyContact(txtSearch.Text.Trim, 1)
            ElseIf rdContacts.Checked Then
                dt = dbServices.SearchForKeyContact(txtSearch.Text.Trim, 2)
            Else
                MessageBox.Show("Searching mode not found", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim item As ListViewItem


            ' The list is cleared only once a non-empty result is in hand. A null or empty result
            ' shows a notice and clears both the box and the list.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ListReceivedMessages.Items.Clear()

                For Each row In dt.Rows
                    item = New ListViewItem

                    ' A null CreatedDate leaves the first column blank. Otherwise the date shows
                    ' as a two-digit day, an abbreviated month name and a four-digit year, joined
                    ' by dashes.
                    If Not IsDBNull(row("CreatedDate")) Then
                        item.Text = Convert.ToDateTime(row("CreatedDate")).ToString("dd-MMM-yyyy")
                    End If

                    ' The column order (item text = date, SubItems(1) = cell number, SubItems(2) =
                    ' message) is what exportToXml reads back by index.
                    item.SubItems.Add(row("CateCellNumber"))
                    item.SubItems.Add(row("MessageDetails"))
                    ListReceivedMessages.Items.Add(item)
                    ListReceivedMessages.Refresh()
                Next

            Else
                MessageBox.Show("Searched item not found.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtSearch.Clear()
                ListReceivedMessages.Items.Clear()
            End If

        Else
            MessageBox.Show("Text not found", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ListReceivedMessages.Items.Clear()
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub ExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcelToolStripMenuItem.Click
        Call ExportToExcel(ListReceivedMessages)
    End Sub

    Public Sub ExportToExcel(Lw As ListView)
        Try
            ' Excel is driven through late-bound COM objects. Any failure, such as Excel being
            ' unavailable, ends in the Catch and a message box.
            Dim ObjExcel = CreateObject("Excel.Application")
            Dim ObjWb = ObjExcel.Workbooks.Add
            Dim ObjSht = ObjWb.activesheet
            Dim IntCols As Integer
            ' Excel cells are 1-based and row 1 holds the headers. For example, the list's first
            ' item, third sub-item lands in cell (2, 3).
            For IntCols = 0 To Lw.Columns.Count - 1
                ObjSht.Cells(1, IntCols + 1) = Lw.Columns(IntCols).Text
            Next
            Dim IntRow, IntCol As Integer
            For IntRow = 0 To Lw.Items.Count - 1
                For IntCol = 0 To Lw.Items(IntRow).SubItems.Count - 1
                    ObjSht.Cells(IntRow + 2, IntCol + 1) = Lw.Items(IntRow).SubItems(IntCol).Text
                Next
            Next
            ObjExcel.Cells.Select()
            ObjExcel.Cells.EntireColumn.AutoFit()
            ObjExcel.Cells.EntireRow.AutoFit()
            ' Bolding A1:C1 assumes the list has three columns.
            ObjExcel.Range("A1:C1").Select()
            ObjExcel.Selection.Font.Bold = True
            ObjExcel.Range("A1").Select()
            ' The workbook is left open and visible for the user to save; nothing is written to
            ' disk here.
            ObjExcel.Visible = True
        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub


    Private Sub XMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XMLToolStripMenuItem.Click
        exportToXml()
    End Sub
    Private Sub exportToXml()
        SaveFileDialog1.Title = "Save as XML"
        SaveFileDialog1.Filter = "XML Files|*.xml"

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then         'اذا ضغط المستخدم على حفظ
            Dim strFileName As String = SaveFileDialog1.FileName
            Dim table As New DataTable("MessagesHistory")
            Try

                With table
                    .Columns.Add(New DataColumn("Date", GetType(String)))
                    .Columns.Add(New DataColumn("Contact", GetType(String)))
                    .Columns.Add(New DataColumn("Message", GetType(String)))
                End With
                For Each item As ListViewItem In ListReceivedMessages.Items
                    Dim row As DataRow = table.NewRow()
                    With row
                        .Item(0) = item.Text
                        ' SubItems(0) is the item's own text, so indices 1 and 2 are the contact
                        ' and message columns.
                        .Item(1) = item.SubItems(1).Text
                        .Item(2) = item.SubItems(2).Text

                    End With
                    table.Rows.Add(row)
                Next
                ' ChangeExtension forces the .xml extension. WriteSchema embeds the column
                ' definitions, so the file can be read back into a DataTable with the same three
                ' columns.
                table.WriteXml(IO.Path.ChangeExtension(strFileName, ".xml"), XmlWriteMode.WriteSchema)
                MsgBox("Success" & vbNewLine & "All messages has been exported to xml file", vbInformation, "Success")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If
    End Sub

    ''' <summary>
    ''' One handler serves the list, search box, form and both buttons, so the shortcuts work from
    ''' whichever of these raises KeyDown.
    ''' </summary>
    Private Sub KeyDownEvent(sender As Object, e As KeyEventArgs) Handles ListReceivedMessages.KeyDown, txtSearch.KeyDown, Me.KeyDown, btnOk.KeyDown, btnClose.KeyDown
        If e.KeyCode = Keys.E And e.Modifiers = Keys.Control Then
            Call ExportToExcel(ListReceivedMessages)
        End If
        If e.KeyCode = Keys.X And e.Modifiers = Keys.Control Then
            Call exportToXml()
        End If

        If e.KeyCode = Keys.Enter Then
            ' Enter with blank or whitespace-only text clears the list instead of searching.
            If Not txtSearch.Text.Trim = String.Empty Then
                btnOk.PerformClick()
            Else
                ListReceivedMessages.Items.Clear()
            End If
        End If
    End Sub

    Private Sub FormMessagesHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub rdMessages_CheckedChanged(sender As Object, e As EventArgs) Handles rdMessages.CheckedChanged
        ' CheckedChanged fires for both the radio being unchecked and the one being checked, so a
        ' mode switch runs this clearing twice.
        txtSearch.Text = String.Empty
        txtSearch.Focus()
    End Sub

    Private Sub rdContacts_CheckedChanged(sender As Object, e As EventArgs) Handles rdContacts.CheckedChanged
        txtSearch.Text = String.Empty
        txtSearch.Focus()
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp

    End Sub
End Class
