''' <summary>
''' Searches and manages stored contacts, categories, auto-reply rules and messages across four
''' tabs. Each tab has a search box, a panel of radio buttons that picks the searched field, and a
''' ListView. Every search handler runs the same three gates (isDbFileFound, IsAnyRadioChecked,
''' IsSearchTextGiven). It then copies the trimmed text into only the model field of the checked
''' radio, asks dbServices for a DataTable, and passes non-empty results to a loader that clears,
''' renumbers and refills its list. A right-click menu on the contacts list edits, blocks, unblocks
''' or deletes the selected row; these handlers rebuild the stored ID from the row's number and type
''' columns, so they depend on the column order LoadItemsToList writes. The menu bar exports the
''' selected tab's list to XML or to a live Excel workbook, chosen by tab name.
''' </summary>
Public Class FrmDatabaseImage
    ''' <summary>
    ''' Backs every search, the all and blocked contact listings, the note lookup, and the block,
    ''' unblock and delete calls; all handlers of the form share this one instance.
    ''' </summary>
    Dim dbServices As New GSheetStorage
    ''' <summary>
    ''' Used only by smDelete, to look up a contact's row index by its full cell ID before
    ''' dbServices deletes by that index.
    ''' </summary>
    Dim spSheet As New ClsSpreadSheet
    ''' <summary>
    ''' The gates run in this order and each shows its own message on failure, so the search text is
    ''' read only after a field is chosen and text is present.
    ''' </summary>
    Private Sub btnContactsSearch_Click(sender As Object, e As EventArgs) Handles btnContactsSearch.Click
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If Not IsAnyRadioChecked(Panel1) Then
            Exit Sub
        End If
        If Not IsSearchTextGiven(Panel1, txtContactsSearching) Then
            Exit Sub
        End If

        ' Only the property matching the checked radio carries the text and the rest are empty;
        ' this is how the search service is told which field to match.
        Dim contacts As Contacts = GetContactsValues()
        Dim dt As DataTable = dbServices.GetSearchedContacts(contacts)
        ' A Nothing table and a zero-row table are treated alike, and in both cases the current
        ' list is left as it was.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            LoadItemsToList(dt)
        Else
            MsgBox("Data not found!", MsgBoxStyle.Exclamation + vbOKCancel, Application.ProductName)
        End If
    End Sub
    ''' <summary>
    ''' Fills the contacts list in a fixed column order: row number, bare number, name, type,
    ''' category, note, status, created date. The block, unblock, note and delete handlers read
    ''' SubItems(1), SubItems(3) and SubItems(6) by these positions, so reordering here breaks them.
    ''' </summary>
    Private Sub LoadItemsToList(tb As DataTable)
        lstContacts.Items.Clear()
        Dim obj As ListViewItem
        ' Declared outside the loop, so a number with neither suffix keeps the type of the
        ' previous row, or stays empty on the first row.
        Dim value As String = String.Empty
        For Each dr As DataRow In tb.Rows
            ' Row numbers come from the list's running count; after Clear the first row gets "1"
            ' and the second "2".
            obj = New ListViewItem((lstContacts.Items.Count + 1).ToString())
            Dim number As String = dr("CellNumber").ToString()
            If number.Contains("@c.us") Then
                number = number.Replace("@c.us", String.Empty)
                value = "Contact"
            ElseIf number.Contains("@g.us") Then
                number = number.Replace("@g.us", String.Empty)
                value = "Group"
            End If
            obj.SubItems.Add(number)
            ' A null or empty value becomes an empty cell; DBNull.ToString yields an empty string,
            ' so a database null lands here as blank.
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Name").ToString()), String.Empty, dr("Name").ToString()))
            obj.SubItems.Add(value)
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Category").ToString()), String.Empty, dr("Category").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CellNote").ToString()), String.Empty, dr("CellNote").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Status").ToString()), String.Empty, dr("Status").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CreatedDate")), String.Empty, dr("CreatedDate")))
            lstContacts.Items.Add(obj)
        Next
    End Sub
    ''' <summary>
    ''' Copies the trimmed search text into the one Contacts property whose radio is checked. Radios
    ''' in one panel normally allow a single check, so one property is filled and the others are
    ''' empty.
    ''' </summary>
    Private Function GetContactsValues() As Contacts
        Dim contact As New Contacts
        contact.CellNumber = IIf(rdCellNO.Checked, txtContactsSearching.Text.Trim(), String.Empty)
        contact.CellNote = IIf(rdCellNote.Checked, txtContactsSearching.Text.Trim(), String.Empty)
        contact.Name = IIf(rdName.Checked, txtContactsSearching.Text.Trim(), String.Empty)
        contact.Category = IIf(rdCateg.Checked, txtContactsSearching.Text.Trim(), String.Empty)
        contact.Status = IIf(rdStatus.Checked, txtContactsSearching.Text.Trim(), String.Empty)
        Return contact
    End Function
    ''' <summary>
    ''' Looks only at RadioButtons placed directly in the panel, not inside nested containers. It
    ''' stops at the first checked one and shows the localized warning when none is checked.
    ''' </summary>
    Private Function IsAnyRadioChecked(pnl As Panel) As Boolean
        Dim checkedFound As Boolean = False
        For Each ctrl As Control In pnl.Controls
            If TypeOf ctrl Is RadioButton Then
                Dim rdbtn As RadioButton = CType(ctrl, RadioButton)
                If rdbtn.Checked Then
                    checkedFound = True
                    Exit For
                End If
            End If
        Next
        If checkedFound = False Then
            MsgBox(Language.GetLangbyKey("Non_Of_Checked_Rd_Btn"), MsgBoxStyle.Exclamation, ModuleConfig.ApplicationTitle)
        End If
        Return checkedFound
    End Function
    ''' <summary>
    ''' Returns false only when a checked radio has blank text after trimming; the warning joins the
    ''' radio's caption with the localized "required" text. With no radio checked it returns true,
    ''' which is why callers run IsAnyRadioChecked first.
    ''' </summary>
    Private Function IsSearchTextGiven(pnl As Panel, txt As TextBox) As Boolean
        For Each ctrl As Control In pnl.Controls
            If TypeOf ctrl Is RadioButton Then
                Dim rdbtn As RadioButton = CType(ctrl, RadioButton)
                If rdbtn.Checked And String.IsNullOrEmpty(txt.Text.Trim()) Then
                    MsgBox(rdbtn.Text + Language.GetLangbyKey("Is_Required"), MsgBoxStyle.Exclamation, Application.ProductName)
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    Private Sub btnCateSearch_Click(sender As Object, e As EventArgs) Handles btnCateSearch.Click
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If Not IsAnyRadioChecked(Panel3) Then
            Exit Sub
        End If
        If Not IsSearchTextGiven(Panel3, txtCategorySearch) Then
            Exit Sub
        End If

        ' The category search reuses MessageDetailsModel; only CategoryType, CategoryName or
        ' CateStatus gets the text, matching the checked radio.
        Dim msgDetails As New MessageDetailsModel
        msgDetails.CategoryType = IIf(rdCategoryType.Checked, txtCategorySearch.Text.Trim(), String.Empty)
        msgDetails.CategoryName = IIf(rdCategName.Checked, txtCategorySearch.Text.Trim(), String.Empty)
        msgDetails.CateStatus = IIf(rdCateStatus.Checked, txtCategorySearch.Text.Trim(), String.Empty)
        Dim dt As DataTable = dbServices.GetSearchedCategories(msgDetails)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            LoadCategoriesToList(dt)
        Else
            MsgBox("Data not found!", MsgBoxStyle.Exclamation + vbOKCancel, Application.ProductName)
        End If
    End Sub
    ''' <summary>
    ''' Columns are row number, category name, type, created date and status; the XML and Excel
    ''' exports copy them in this order under the list headers.
    ''' </summary>
    Private Sub LoadCategoriesToList(dt As DataTable)
        Dim obj As ListViewItem
        lstCategories.Items.Clear()
        For Each dr As DataRow In dt.Rows
            obj = New ListViewItem((lstCategories.Items.Count + 1).ToString())
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CategoryName").ToString()), String.Empty, dr("CategoryName").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CategoryType").ToString()), String.Empty, dr("CategoryType").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CreatedDate")), String.Empty, dr("CreatedDate")))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Status").ToString()), String.Empty, dr("Status").ToString()))
            lstCategories.Items.Add(obj)
        Next
    End Sub
    Private Sub btnRuleSearch_Click(sender As Object, e As EventArgs) Handles btnRuleSearch.Click
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If Not IsAnyRadioChecked(Panel5) Then
            Exit Sub
        End If
        If Not IsSearchTextGiven(Panel5, txtRuleSearch) Then
            Exit Sub
        End If

        ' Same pattern as the contact search: the one rule property whose radio is checked gets
        ' the text and the others stay empty.
        Dim rulesModel As New ClsRuleModel
        rulesModel.RuleName = IIf(rdRuleName.Checked, txtRuleSearch.Text.Trim(), String.Empty)
        rulesModel.RuleKeyword = IIf(rdRuleKeyWrd.Checked, txtRuleSearch.Text.Trim(), String.Empty)
        rulesModel.Operand = IIf(rdRuleOperand.Checked, txtRuleSearch.Text.Trim(), String.Empty)
        rulesModel.RuleMessage = IIf(rdRuleMsg.Checked, txtRuleSearch.Text.Trim(), String.Empty)
        Dim dt As DataTable = dbServices.GetSearchedRules(rulesModel)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            LoadItemsToRulesList(dt)
        Else
            MsgBox("Data not found!", MsgBoxStyle.Exclamation + vbOKCancel, Application.ProductName)
        End If
    End Sub
    ''' <summary>
    ''' Reads RulesName, KeyWord, Operand, Status, RuleMessage, CreatedDate and Category by name; a
    ''' column missing from the returned table makes the DataRow indexer throw.
    ''' </summary>
    Private Sub LoadItemsToRulesList(dt As DataTable)
        Dim obj As ListViewItem
        lstRules.Items.Clear()
        For Each dr As DataRow In dt.Rows
            obj = New ListViewItem((lstRules.Items.Count + 1).ToString())
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("RulesName").ToString()), String.Empty, dr("RulesName").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("KeyWord").ToString()), String.Empty, dr("KeyWord").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Operand").ToString()), String.Empty, dr("Operand").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Status").ToString()), String.Empty, dr("Status").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("RuleMessage").ToString()), String.Empty, dr("RuleMessage").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CreatedDate")), String.Empty, dr("CreatedDate")))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Category").ToString()), String.Empty, dr("Category").ToString()))
            lstRules.Items.Add(obj)
        Next
    End Sub
    Private Sub btnMessageSearch_Click(sender As Object, e As EventArgs) Handles btnMessageSearch.Click
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If Not IsAnyRadioChecked(Panel4) Then
            Exit Sub
        End If
        If Not IsSearchTextGiven(Panel4, txtMessagesSearch) Then
            Exit Sub
        End If

        ' CategoryName and CateName are separate properties, each set from its own radio, so the
        ' two category searches reach the service as different fields.
        Dim msgDetails As New MessageDetailsModel
        msgDetails.CellNumber = IIf(rdMsgCellNo.Checked, txtMessagesSearch.Text.Trim(), String.Empty)
        msgDetails.MessageBody = IIf(rdMsgMessage.Checked, txtMessagesSearch.Text.Trim(), String.Empty)
        msgDetails.MessageType = IIf(rdMsgtype.Checked, txtMessagesSearch.Text.Trim(), String.Empty)
        msgDetails.CategoryName = IIf(rdMsgCategory.Checked, txtMessagesSearch.Text.Trim(), String.Empty)
        msgDetails.CateName = IIf(rdMsgCateName.Checked, txtMessagesSearch.Text.Trim(), String.Empty)
        Dim dt As DataTable = dbServices.GetSearchedMessages(msgDetails)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            LoadMessagesToList(dt)
        Else
            MsgBox("Data not found!", MsgBoxStyle.Exclamation + vbOKCancel, Application.ProductName)
        End If
    End Sub
    ''' <summary>
    ''' Both suffixes are stripped from the cell number for display, and there is no type column, so
    ''' this list does not keep whether a row was a contact or a group.
    ''' </summary>
    Private Sub LoadMessagesToList(dt As DataTable)
        Dim obj As ListViewItem
        lstMessages.Items.Clear()
        For Each dr As DataRow In dt.Rows
            obj = New ListViewItem((lstMessages.Items.Count + 1).ToString())
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CateName").ToString()), String.Empty, dr("CateName").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CateCellNumber").ToString()), String.Empty, dr("CateCellNumber").ToString().Replace("@c.us", "").Replace("@g.us", "")))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("MessageDetails").ToString()), String.Empty, dr("MessageDetails").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("MessageType").ToString()), String.Empty, dr("MessageType").ToString()))
            ' The column is read by the exact name MassageCategory, so the returned table must use
            ' that spelling.
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("MassageCategory").ToString()), String.Empty, dr("MassageCategory").ToString()))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("CreatedDate")), String.Empty, dr("CreatedDate")))
            obj.SubItems.Add(IIf(String.IsNullOrEmpty(dr("Status").ToString()), String.Empty, dr("Status").ToString()))
            lstMessages.Items.Add(obj)
        Next
    End Sub

    Private Sub rdStatus_CheckedChanged(sender As Object, e As EventArgs) Handles rdStatus.CheckedChanged

    End Sub

    ''' <summary>
    ''' Only right clicks open the menu; left clicks keep the ListView's normal selection behavior.
    ''' </summary>
    Private Sub lstContacts_MouseClick(sender As Object, e As MouseEventArgs) Handles lstContacts.MouseClick
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            ShowPopupMenu(e)
        End If
    End Sub
    ''' <summary>
    ''' Builds a new ContextMenuStrip and new items on each right click, so each set of Click
    ''' handlers is attached to fresh items and handlers do not pile up across clicks.
    ''' </summary>
    Private Sub ShowPopupMenu(e As MouseEventArgs)
        Dim cMenu As New ContextMenuStrip()
        cMenu.Font = New System.Drawing.Font("Tahoma", 8)
        cMenu.ForeColor = System.Drawing.Color.White
        cMenu.BackColor = System.Drawing.Color.Gray

        Dim mnuToolStripMenuItemBlock As New ToolStripMenuItem("Menu")
        mnuToolStripMenuItemBlock.Text = "Block contact"
        mnuToolStripMenuItemBlock.Font = New System.Drawing.Font("Tahoma", 8)
        mnuToolStripMenuItemBlock.TextAlign = System.Drawing.ContentAlignment.BottomRight

        Dim mnuToolStripMenuItemAddNote As New ToolStripMenuItem("Menu")
        mnuToolStripMenuItemAddNote.Text = "Add Contact Note"
        mnuToolStripMenuItemAddNote.Font = New System.Drawing.Font("Tahoma", 8)
        mnuToolStripMenuItemAddNote.TextAlign = System.Drawing.ContentAlignment.BottomRight

        Dim mnuToolStripMenuItemReActive As New ToolStripMenuItem("Menu")
        mnuToolStripMenuItemReActive.Text = "Un Block"
        mnuToolStripMenuItemReActive.Font = New System.Drawing.Font("Tahoma", 8)
        mnuToolStripMenuItemReActive.TextAlign = System.Drawing.ContentAlignment.BottomRight

        Dim mnuToolStripMenuItemDelete As New ToolStripMenuItem("Menu")
        mnuToolStripMenuItemDelete.Text = "Delete"
        mnuToolStripMenuItemDelete.Font = New System.Drawing.Font("Tahoma", 8)
        mnuToolStripMenuItemDelete.TextAlign = System.Drawing.ContentAlignment.BottomRight

        cMenu.Items.Add(mnuToolStripMenuItemBlock)
        cMenu.Items.Add(mnuToolStripMenuItemAddNote)
        cMenu.Items.Add(mnuToolStripMenuItemReActive)
        cMenu.Items.Add(mnuToolStripMenuItemDelete)


        cMenu.Show(lstContacts, e.Location)
        cMenu.Show(System.Windows.Forms.Cursor.Position)

        ' Show returns without waiting for a choice, so these handlers are attached before the
        ' user can pick an item.
        AddHandler mnuToolStripMenuItemBlock.Click, AddressOf removeSMenu_Click
        AddHandler mnuToolStripMenuItemAddNote.Click, AddressOf addNoteSMenu_Click
        AddHandler mnuToolStripMenuItemReActive.Click, AddressOf reActiveSMenu_Click
        AddHandler mnuToolStripMenuItemDelete.Click, AddressOf smDelete_Click
    End Sub
    ''' <summary>
    ''' Loads the selected contact's stored row and opens FrmContactes prefilled with it; does
    ''' nothing when no row is selected or the lookup returns no rows.
    ''' </summary>
    Private Sub addNoteSMenu_Click(sender As Object, e As EventArgs)
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If lstContacts.SelectedItems.Count > 0 Then
            Dim frmc = New FrmContactes
            Dim item As ListViewItem = lstContacts.SelectedItems(0)
            Dim dt As DataTable
            Dim strNo As String = String.Empty
            ' Rebuilds the stored ID from the displayed number and type. "Contact", compared
            ' case-insensitively, adds "@c.us", and any other type adds "@g.us", which reverses
            ' the stripping done in LoadItemsToList.
            If item.SubItems(3).Text.Trim().ToUpper() = "Contact".ToUpper() Then
                strNo = item.SubItems(1).Text & "@c.us"
            Else
                strNo = item.SubItems(1).Text & "@g.us"
            End If
            dt = dbServices.getSelectedCellNumber(strNo)
            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then
                    ' Only the stored category is offered in the combo box, and it is preselected
                    ' so the dialog opens on it.
                    frmc.cmbCates.Items.Clear()
                    frmc.cmbCates.Items.Add(dt.Rows(0)("Category").ToString())
                    frmc.cmbCates.SelectedIndex = 0

                    ' Only the first returned row is used; the number is shown without its suffix,
                    ' as in the list.
                    frmc.txtContact.Text = dt.Rows(0)("CellNumber").ToString().Replace("@c.us", "").Replace("@g.us", "")

                    frmc.txtName.Text = dt.Rows(0)("Name").ToString()

                    frmc.txtNotes.Text = dt.Rows(0)("CellNote").ToString()
                    If frmc.ShowDialog() = DialogResult.OK Then
                        frmc.Close()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub FrmDatabaseImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' IsListFilled is checked first, then the selected tab's name decides which list is written.
    ''' </summary>
    Private Sub XmlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XmlToolStripMenuItem.Click
        If Not IsListFilled() Then Exit Sub
        ExportToXml(TabControl1.SelectedTab.Name)
    End Sub
    ''' <summary>
    ''' Tab names are upper-cased on both sides, so case differences don't matter; a tab not named
    ''' here exports nothing.
    ''' </summary>
    Private Sub ExportToXml(tbName As String)
        Select Case tbName.ToUpper()
            Case "tbContacts".ToUpper()
                ExportListToXml(lstContacts)
            Case "tbCategories".ToUpper()
                ExportListToXml(lstCategories)
            Case "tbMessagesHeaders".ToUpper()
                ExportListToXml(lstMessages)
            Case "tbRulesForAutoReply".ToUpper()
                ExportListToXml(lstRules)
        End Select
    End Sub
    ''' <summary>
    ''' Nothing happens when the save dialog is cancelled.
    ''' </summary>
    Private Sub ExportListToXml(lst As ListView)
        Dim saveTo As New SaveFileDialog()
        saveTo.Title = "Save as XML"
        saveTo.Filter = "XML Files|*.xml"

        If (saveTo.ShowDialog() = DialogResult.OK) Then
            Dim fileName As String = saveTo.FileName
            ' The table is named after the selected tab, and that name becomes the element name of
            ' each row in the XML.
            Dim dtLogs As New DataTable(TabControl1.SelectedTab.Name)

            Try
                With dtLogs
                    ' Every column is typed String and titled with the list header text; two
                    ' headers with the same text make Columns.Add throw, which the Catch reports.
                    For Col As Integer = 0 To lst.Columns.Count - 1
                        .Columns.Add(New DataColumn(lst.Columns(Col).Text, GetType(String)))
                    Next
                End With
                For Each item As ListViewItem In lst.Items
                    Dim row As DataRow = dtLogs.NewRow
                    With row
                        For rowColumn As Integer = 0 To lst.Columns.Count - 1
                            ' Values are copied by position, so table column i holds subitem i,
                            ' and subitem 0 is the row number.
                            .Item(rowColumn) = item.SubItems(rowColumn).Text
                        Next
                    End With
                    dtLogs.Rows.Add(row)
                Next
                ' WriteSchema puts the table schema before the data, so DataTable.ReadXml can
                ' rebuild the String columns from the file.
                dtLogs.WriteXml(fileName, System.Data.XmlWriteMode.WriteSchema)
                MsgBox("Success" + vbNewLine + "All messages has been exported to xml file", MsgBoxStyle.Information, "Success")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Shows a warning and returns false when any ListView found directly in TabControl1.Controls
    ''' has no items; ListViews not directly in that collection are not checked.
    ''' </summary>
    Private Function IsListFilled() As Boolean
        Dim found As Boolean = True
        For Each ctrl As Control In TabControl1.Controls
            If TypeOf (ctrl) Is ListView Then
                Dim lst As ListView = CType(ctrl, ListView)
                If lst.Items.Count = 0 Then
                    found = False
                    Exit For
                End If
            End If
        Next
        If found = False Then
            MsgBox("Items not found in the below list. Please load items and try again.", MsgBoxStyle.Exclamation, ModuleConfig.ApplicationTitle)
        End If
        Return found
    End Function
    Private Sub ExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcelToolStripMenuItem.Click
        If Not IsListFilled() Then Exit Sub
        ExportToExcel(TabControl1.SelectedTab.Name)
    End Sub
    ''' <summary>
    ''' Uses the same tab-name mapping as ExportToXml, with the same case-insensitive match.
    ''' </summary>
    Private Sub ExportToExcel(tbName As String)
        Select Case tbName.ToUpper()
            Case "tbContacts".ToUpper()
                ExportListToExcel(lstContacts)
            Case "tbCategories".ToUpper()
                ExportListToExcel(lstCategories)
            Case "tbMessagesHeaders".ToUpper()
                ExportListToExcel(lstMessages)
            Case "tbRulesForAutoReply".ToUpper()
                ExportListToExcel(lstRules)
        End Select
    End Sub
    ''' <summary>
    ''' Drives Excel through late-bound COM via CreateObject, so Excel must be installed; any
    ''' failure to create or fill the workbook is shown by the Catch.
    ''' </summary>
    Private Sub ExportListToExcel(lst As ListView)
        Try
            Dim AppExcel As Object = CreateObject("Excel.Application")
            Dim wBook As Object = AppExcel.Workbooks.Add

            Dim sht As Object = wBook.activesheet
            Dim introws As Integer
            Dim intcolumn As Integer
            ' Excel cells are 1-based and headers go on row 1, so list column 0 goes to sheet
            ' column 1.
            For i As Integer = 0 To lst.Columns.Count - 1
                sht.Cells(1, i + 1) = lst.Columns(i).Text
            Next
            ' Items start on row 2: the item at index 0 goes to row 2, and index 4 to row 6.
            For introws = 0 To lst.Items.Count - 1
                For intcolumn = 0 To lst.Items(introws).SubItems.Count - 1
                    sht.Cells(introws + 2, intcolumn + 1) = lst.Items(introws).SubItems(intcolumn).Text
                Next
            Next
            ' Widths and heights are fitted after all values are in, then the first two header
            ' cells are made bold and the workbook is shown last; it is left open and unsaved for
            ' the user.
            AppExcel.Cells.Select()
            AppExcel.Cells.EntireColumn.AutoFit()
            AppExcel.Cells.EntireRow.AutoFit()
            AppExcel.Range("A1:B1").Select()
            AppExcel.Selection.Font.Bold = True
            AppExcel.Range("A1").Select()
            AppExcel.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes an empty status to GetAllContactsByStatus and loads the result without the not-found
    ''' message the search shows.
    ''' </summary>
    Private Sub AllContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllContactsToolStripMenuItem.Click
        Dim dt As DataTable = dbServices.GetAllContactsByStatus(String.Empty)
        LoadItemsToList(dt)
    End Sub
    ''' <summary>
    ''' "N" is the status that the unblock handler replaces with "Y" in the list.
    ''' </summary>
    Private Sub BlockedContactsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockedContactsToolStripMenuItem.Click
        Dim dt As DataTable = dbServices.GetAllContactsByStatus("N")
        LoadItemsToList(dt)
    End Sub
    Private Sub TabControl1_TabIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.TabIndexChanged

    End Sub
    ''' <summary>
    ''' The Contacts menu is visible only while the contacts tab is selected, because its items act
    ''' on lstContacts.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.Name.ToUpper() = "tbContacts".ToUpper() Then
            ContactsToolStripMenuItem.Visible = True
        Else
            ContactsToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens an empty FrmContactes modally for a new entry.
    ''' </summary>
    Private Sub AddNewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewToolStripMenuItem.Click
        If Not isDbFileFound() Then
            Exit Sub
        End If
        Dim frmc = New FrmContactes
        frmc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears only the displayed rows; nothing is removed from storage.
    ''' </summary>
    Private Sub ClearListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearListToolStripMenuItem.Click
        If MsgBox("Are you sure to clear list ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.Yes Then
            lstContacts.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Declared Async Sub so the form stays responsive while DeleteContact runs. Exceptions inside
    ''' the Try, including reading SelectedItems(0) with nothing selected, are shown as a critical
    ''' message.
    ''' </summary>
    Private Async Sub smDelete_Click(sender As Object, e As EventArgs)
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If MsgBox("Are you sure to delete selected record from database permanently?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, ModuleConfig.ApplicationTitle) = MsgBoxResult.Yes Then
            Dim value As String = String.Empty
            Try
                If lstContacts.SelectedItems(0).SubItems(3).Text.Trim().ToUpper() = "Contact".ToUpper() Then
                    value = lstContacts.SelectedItems(0).SubItems(1).Text.Trim() + "@c.us"
                Else
                    value = lstContacts.SelectedItems(0).SubItems(1).Text.Trim() + "@g.us"
                End If

                ' The full ID is rebuilt from the list row's type. The row is kept before the Await,
                ' so a selection changed meanwhile does not change the row removed.
                Dim selected As ListViewItem = lstContacts.SelectedItems(0)
                Dim dtCnt As DataTable = spSheet.getAllContactsByCell(value)
                If dtCnt.Rows.Count > 0 Then
                    ' The looked-up row index gives a range one row wide: index 5 yields startFrom
                    ' 4 and endIndex 5.
                    Dim startFrom As Integer = Convert.ToInt32(dtCnt.Rows(0)("index").ToString()) - 1
                    Dim endIndex = Convert.ToInt32(dtCnt.Rows(0)("index").ToString())
                    Dim delResult As Integer = Await dbServices.DeleteContact(startFrom, endIndex)
                    ' The list row is removed only when DeleteContact returns a positive count; a
                    ' zero result leaves the list unchanged and shows no message.
                    If delResult > 0 Then
                        MsgBox(value.Replace("@c.us", "").Replace("@g.us", "") + vbNewLine + "Deleted Successfully!")
                        lstContacts.Items.Remove(selected)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, ModuleConfig.ApplicationTitle)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Unblocks the selected contact through RegisterAgain, using the same ID rebuild as the other
    ''' menu handlers; does nothing when no row is selected.
    ''' </summary>
    Public Async Sub reActiveSMenu_Click(sender As Object, e As EventArgs)
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If lstContacts.SelectedItems.Count > 0 Then
            Dim item As ListViewItem = lstContacts.SelectedItems(0)
            If MsgBox("Are you sure to Un-Block '" + item.SubItems(1).Text.Trim() + "'", MsgBoxStyle.Question + vbYesNo, Application.ProductName) = MsgBoxResult.Yes Then
                Dim strCell As String = String.Empty
                If item.SubItems(3).Text.Trim().ToUpper() = "Contact".ToUpper() Then
                    strCell = item.SubItems(1).Text & "@c.us"
                Else
                    strCell = item.SubItems(1).Text & "@g.us"
                End If
                Dim resval As Integer = Await dbServices.RegisterAgain(strCell)
                ' On success the status column, SubItems(6), is set to "Y" so the list matches
                ' storage without a reload.
                If resval > 0 Then
                    MsgBox(item.SubItems(1).Text.Trim() + " Un-Blocked successfully.")
                    lstContacts.SelectedItems(0).SubItems(6).Text = "Y"
                Else
                    MsgBox(item.SubItems(1).Text.Trim() + " Not Un-Blocked successfully.", vbOKCancel + vbCritical, Application.ProductName)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks through DeleteContacts with the rebuilt ID. The row is captured before the Await, so
    ''' the item removed is the one that was confirmed, and it is removed only on a positive result.
    ''' </summary>
    Private Async Sub removeSMenu_Click(sender As Object, e As EventArgs)
        If Not isDbFileFound() Then
            Exit Sub
        End If
        If MsgBox("Are you sure to block selected record from database ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, ModuleConfig.ApplicationTitle) = MsgBoxResult.Yes Then
            Dim strNo As String = String.Empty
            If lstContacts.SelectedItems(0).SubItems(3).Text.Trim().ToUpper() = "Contact".ToUpper() Then
                strNo = lstContacts.SelectedItems(0).SubItems(1).Text.Trim() + "@c.us"
            Else
                strNo = lstContacts.SelectedItems(0).SubItems(1).Text.Trim() + "@g.us"
            End If
            Dim selected As ListViewItem = lstContacts.SelectedItems(0)
            Dim result As Integer = Await dbServices.DeleteContacts(strNo)
            If result > 0 Then
                lstContacts.Items.Remove(selected)
                MsgBox("Blocked Successfully!")
            End If
        End If
    End Sub
End Class
