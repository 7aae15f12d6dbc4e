''' <summary>
''' Reads and writes the application's Google Sheets workbook through one ClsSpreadSheet instance,
''' addressing the Categories, Contacts, MessagesHeaders and RulesForAutoReply sheets by A1-style
''' ranges. Writers build a List(Of Object) whose order fixes the sheet columns; for Contacts that
''' is A cell number, B name, C category, D date, E status "Y"/"N", F note, G to K extra values. Row
''' updates first look up a row index and then build a range such as "contacts!E7" from it. Many
''' wrappers swallow exceptions and return Nothing, 0, False or an empty string, while the plain
''' read helpers let exceptions reach the caller. savingMsgsContacts is the path for an incoming
''' message: it optionally stores the message, matches its text to a category keyword, and then adds
''' or deactivates the sender's contact.
''' </summary>
Public Class GSheetStorage
    ''' <summary>
    ''' Every read and write in the class goes through this one spreadsheet helper instance.
    ''' </summary>
    Dim spSheet As New ClsSpreadSheet
    Dim contactBkTable As New DataTable

#Region "Save Methods"

    ''' <summary>
    ''' The ListViewItem supplies the sender's number in Tag, the contact name in SubItems(1) and
    ''' the message text in SubItems(2). Saving the message depends only on isAutoMessageSave, so it
    ''' happens even when the category check below is switched off.
    ''' </summary>
    Friend Sub savingMsgsContacts(li As ListViewItem)
        If My.Settings.isAutoMessageSave Then
            SaveReceivedMessage(li)
        End If

        If Not My.Settings.isAutoCheckCellNo Then
            Return
        End If


        If My.Settings.isDbSetupped Then
            If Not IsNothing(li.SubItems(2).Text.Trim()) Then
                Dim msgFrom = String.Empty
                ' The whole trimmed message text is looked up as a category keyword; on a match
                ' msgFrom comes back as "Type:Name".
                If isCategeoryExists(li.SubItems(2).Text.Trim(), msgFrom) Then

                    If Not String.IsNullOrEmpty(msgFrom) Then
                        ' For example, a keyword row with CategoryType "G" and CategoryName
                        ' "Sales" gives msgFrom "G:Sales", so bg(0) is "G" and bg(1) is "Sales".
                        Dim bg() = msgFrom.Split(":")
                        If bg.Count = 0 Then
                            Return
                        End If
                        ' Type "G" adds the sender to the named category unless they are already
                        ' in it. Type "R" deactivates every contact row for the sender. Any other
                        ' type does nothing.
                        If bg(0).ToUpper = "G" Then
                            If Not isContactExistsInSameCate(li.Tag.ToString().Trim(), bg(1)) Then
                                ' saveRemoveContactByCategory is an Async Sub, so this method
                                ' returns without waiting for the sheet write to finish.
                                saveRemoveContactByCategory(li, "save", bg(1))
                            End If
                        ElseIf bg(0).ToUpper = "R" Then
                            saveRemoveContactByCategory(li, "remove", bg(1))
                        End If
                    End If

                End If
            End If
        End If
    End Sub

#End Region
    Friend Function getMaxId(range As String) As Integer
        ' Adds one to the value the helper reports for the last row of Categories; if that value
        ' is 7, the result is 8.
        Return spSheet.getLastRowColumnValue("Categories!A2:D") + 1

    End Function


#Region "Read Methods"

    ''' <summary>
    ''' An empty cateType reads every row in Categories A:D. Otherwise only rows whose CategoryType
    ''' column equals cateType are read.
    ''' </summary>
    Friend Function GetAllCategories(cateType As String) As DataTable
        Dim dt As DataTable
        Dim Range = "Categories!A:D"
        If cateType = String.Empty Then
            dt = spSheet.ReadEntries(Range, String.Empty, String.Empty)

        Else
            dt = spSheet.ReadEntries(Range, cateType, "CategoryType")
        End If

        Return dt
    End Function

    Friend Function SearchForKeyContact(cont As String, val As Integer) As DataTable
        Return spSheet.SearchForKeyContact("MessagesHeaders!A:G", cont, "CateCellNumber", val)
    End Function

    ''' <summary>
    ''' A non-empty cate takes priority, and messageType is then ignored. The column names are
    ''' passed exactly as written here, so they must match the sheet's header text.
    ''' </summary>
    Function GetAllMessages(messageType As String, cate As String) As DataTable
        Dim MsgsTable As DataTable

        If cate = String.Empty Then
            MsgsTable = spSheet.ReadEntries("MessagesHeaders!A:G", messageType, "MessageType")
        Else
            MsgsTable = spSheet.ReadEntries("MessagesHeaders!A:G", cate, "MassageCategory")
        End If

        Return MsgsTable
    End Function

    Friend Function getActiveContactsByCategory(cate As String) As DataTable
        Return spSheet.getActiveContactsByCategory(cate)
    End Function

    ''' <summary>
    ''' The category exists when at least one row in Categories has a CategoryName equal to the
    ''' model's CategoryName.
    ''' </summary>
    Private Function cateExists(msgDetails As MessageDetailsModel) As Boolean
        Dim dt As DataTable
        dt = spSheet.ReadEntries("Categories!A:E", msgDetails.CategoryName, "CategoryName")

        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Function GetAllCategories() As DataTable
        Return spSheet.ReadEntries("Categories!A:E", String.Empty, String.Empty)
    End Function

    Friend Function GetAllActiveContacts() As DataTable
        Return spSheet.ReadEntries("Contacts!A:E", "Y", "status")
    End Function

    ''' <summary>
    ''' Any value of v other than "ByNo" searches by Name.
    ''' </summary>
    Friend Function getContactsBy(txt As String, v As String) As DataTable
        Dim dt As DataTable

        If v = "ByNo" Then
            dt = spSheet.ReadEntries("Contacts!A:D", txt, "CellNumber")
        Else
            dt = spSheet.ReadEntries("Contacts!A:D", txt, "Name")
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Looks at the contacts already in the model's category and returns False as soon as one has
    ''' an exact match in column A (the cell number). It returns True when the category has no
    ''' contacts at all.
    ''' </summary>
    Private Function isNewInSameCate(msgDetails As MessageDetailsModel) As Boolean
        Dim dt As DataTable
        dt = spSheet.ReadEntries("Contacts!A:F", msgDetails.CategoryName, "Category")
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)(0).Equals(msgDetails.CellNumber) Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function
    Friend Function MessagesExists(mesgBody As String) As Boolean
        Dim dt As DataTable = spSheet.ReadEntries("MessagesHeaders!A:D", mesgBody, "MessageDetails")
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Function getAllActiveRulesBySatatus(cateName As String) As DataTable
        Return spSheet.ReadEntries("RulesForAutoReply!A:G", cateName, "category")
    End Function

    ''' <summary>
    ''' On a match, code receives "CategoryType:CategoryName" taken from the first matching row
    ''' only. A failed read clears code and returns False, and so does a read with no rows; in the
    ''' no-row case, however, code is left as the caller passed it.
    ''' </summary>
    Friend Function isCategeoryExists(cate As String, ByRef code As String) As Boolean
        Dim x As Boolean = False
        Dim dt As DataTable = Nothing
        Try
            dt = spSheet.ReadEntries("Categories!A:E", cate, "KeyWord")
        Catch ex As Exception
            dt = Nothing
            code = String.Empty
        End Try

        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                x = True
                code = dt.Rows(0)("CategoryType").ToString()
                code += String.Format(":{0}", dt.Rows(0)("CategoryName").ToString())
            End If
        End If

        Return x
    End Function

    Friend Function isContactExistsInSameCate(cell As String, Cate As String) As Boolean

        Dim existingContact As DataTable = spSheet.ReadContactWithSameCategory("Contacts!A:F", cell, Cate)

        If existingContact.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#Region "Rules"

    ''' <summary>
    ''' Reports whether any rule row already uses this RulesName, so callers can check for
    ''' duplicates before SaveAutoRules.
    ''' </summary>
    Friend Function CheckForExistingRules(rule As String) As Boolean
        Dim existingContact As DataTable = spSheet.ReadEntries("RulesForAutoReply!A:D", rule, "RulesName")

        If existingContact.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' An empty search term reads every rule in columns A:D. A non-empty term filters on the
    ''' MessageDetails column.
    ''' </summary>
    Friend Function SearchForKeyWord(searchItem As String) As DataTable
        Dim dt As DataTable
        If searchItem <> String.Empty Then
            dt = spSheet.ReadEntries("RulesForAutoReply!A:D", searchItem, "MessageDetails")
        Else
            dt = spSheet.ReadEntries("RulesForAutoReply!A:D", String.Empty, String.Empty)
        End If
        Return dt
    End Function


#End Region
    Friend Function GetAllContactsByCategory(cate As String) As DataTable
        Return spSheet.ReadContactWithCategory("Contacts!A:K", cate)
    End Function

    Friend Function GetAllActiveContactsByCategory(cate As String) As DataTable
        Return spSheet.ReadActiveContactWithCategory("Contacts!A:K", cate)
    End Function
    ''' <summary>
    ''' Appends a five-column contact row: cell number, name, category, today's date and active
    ''' status "Y". Any exception is discarded, so the caller gets no sign that the write failed.
    ''' </summary>
    Friend Sub SaveContaceFromReceivedMessages(msgDetails As MessageDetailsModel)
        Try
            Dim ls = New List(Of Object)()
            ls.Add(msgDetails.CellNumber)
            ls.Add(msgDetails.CateName)
            ls.Add(msgDetails.CategoryName)
            ' The "dd-MMM-yyyy" format uses the current culture's month abbreviation, so the
            ' stored text depends on the machine's culture.
            ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
            ls.Add("Y")
            Dim RangeSave = "Contacts!A2:E"
            spSheet.CreateEntry(RangeSave, ls)
        Catch ex As Exception

        End Try
    End Sub

    Friend Function ContactExists(cnts As String) As Boolean
        Dim dt As DataTable = spSheet.ReadEntries("Contacts!A:D", cnts, "CellNumber")

        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns column B of the first active category, the column insertNew fills with CategoryName.
    ''' It returns Nothing when the read fails or when no category has Status "Y", because Rows(0)
    ''' then throws inside the Try.
    ''' </summary>
    Friend Function getDefaultCate() As String
        Dim cate As String
        Try
            Dim dt = spSheet.ReadEntries("Categories!A:F", "Y", "Status")
            cate = dt.Rows(0)(1).ToString()
        Catch ex As Exception
            cate = Nothing
        End Try
        Return cate
    End Function

    Friend Function getSelectedCellNumber(cellNo As String) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.ReadEntries("contacts!A:F", cellNo, "cellnumber")
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    Friend Function GetAllActiveCategories() As DataTable
        Dim dt As DataTable = Nothing
        Try
            dt = spSheet.ReadEntries("Categories!A:F", "Y", "Status")

        Catch ex As Exception
            dt = Nothing
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Returns 0 when the lookup throws, so callers cannot tell a failure apart from a returned
    ''' index of 0.
    ''' </summary>
    Friend Function getRowIndex(cell As String, cate As String) As Integer
        Dim ind As Integer
        Try
            ind = spSheet.getRowIndex(cell, cate)
        Catch ex As Exception
            ind = 0
        End Try
        Return ind
    End Function


    Friend Function getAllContactsByCell(cell As String) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.getAllContactsByCell(cell)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    Function SaveMultipleQuery() As Integer

    End Function
    Function getMachtingMessages(msgText As String) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.getMachtingMessages(msgText)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function
    Function GetSearchedContacts(contcs As Contacts) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.GetSearchedContacts(contcs)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    Function GetSearchedCategories(cate As MessageDetailsModel) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.GetSearchedCategories(cate)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    Function GetSearchedMessages(msgDetails As MessageDetailsModel) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.GetSearchedMessages(msgDetails)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    Function GetSearchedRules(rules As ClsRuleModel) As DataTable
        Dim dt As DataTable
        Try
            dt = spSheet.GetSearchedRules(rules)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Returns the name of the first "R" category. With none, dt.Rows(0) throws outside the Try, and the
    ''' caller's Catch turns this into 0.
    ''' </summary>
    Private Function GetRemovalCate(cate As String)
        Dim dt As DataTable = Nothing
        Try
            dt = spSheet.ReadEntries("Categories!A:E", "R", "CategoryType")
        Catch ex As Exception
            Return String.Empty
        End Try
        Return dt.Rows(0)("CategoryName").ToString()
    End Function

    Public Function GetAllContactsByStatus(status As String) As DataTable
        Return spSheet.GetAllContactsByStatus(status)
    End Function
    ''' <summary>
    ''' Sets column E (the status) back to "Y" on the first contact row found for the cell. There is
    ''' no Try here, so an unknown cell throws on Rows(0) in the caller's context.
    ''' </summary>
    Public Function RegisterAgain(cell As String) As Task(Of Integer)
        Dim dt As DataTable = spSheet.getAllContactsByCell(cell)
        Dim range = "contacts!E" + dt.Rows(0)("index").ToString()
        Dim ls = New List(Of Object)()
        ls.Add("Y")
        Return spSheet.UpdateEntry(range, ls)
    End Function

#End Region

#Region "Add New Method"
    ''' <summary>
    ''' Any exception from insertNew is caught, and the method returns 0.
    ''' </summary>
    Friend Async Function SaveCategory(msgDetails As MessageDetailsModel) As Task(Of Integer)
        Dim inserted As Integer = 0
        Try
            inserted = Await insertNew(msgDetails)
        Catch ex As Exception
            Return inserted
        End Try
        Return inserted
    End Function

    ''' <summary>
    ''' Column order A:F is MessageID, CategoryName, KeyWord, CategoryType, creation date and
    ''' status. getDefaultCate reads column B, and isCategeoryExists reads CategoryType and
    ''' CategoryName, so those positions must stay as they are.
    ''' </summary>
    Private Async Function insertNew(msgDetails As MessageDetailsModel) As Task(Of Integer)
        Dim ls = New List(Of Object)()
        ls.Add(msgDetails.MessageID)
        ls.Add(msgDetails.CategoryName)
        ls.Add(msgDetails.KeyWord)
        ls.Add(msgDetails.CategoryType)
        ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
        ls.Add(msgDetails.CateStatus)
        Dim RangeSave = "Categories!A2:F"
        Return Await spSheet.CreateEntry(RangeSave, ls)
    End Function

    ''' <summary>
    ''' Rewrites only column C (the category) of the first contact row matching the cell number.
    ''' Returns 0 if no row is found or the update fails.
    ''' </summary>
    Friend Async Function updateContactsCateg(msgDetails As MessageDetailsModel) As Task(Of Integer)
        Try
            Dim ls = New List(Of Object)()
            ls.Add(msgDetails.CategoryName)
            Dim dt As DataTable = spSheet.getAllContactsByCell(msgDetails.CellNumber)
            Dim range As String = "contacts!C" & dt.Rows(0)("Index")
            Return Await spSheet.UpdateEntry(range, ls)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Deletes the whole A:F span of the first row with that CategoryName; an index of 5 gives
    ''' "Categories!A5:F5". When no category matches, Rows(0) throws and the exception reaches the
    ''' awaiting caller.
    ''' </summary>
    Friend Async Function deleteCate(cateDetails As MessageDetailsModel) As Task(Of Integer)
        Dim dt = spSheet.ReadEntries("Categories!A:E", cateDetails.CategoryName, "CategoryName")
        Dim range = String.Format("Categories!A{0}:F{1}", dt.Rows(0)("index").ToString(), dt.Rows(0)("index").ToString())
        Return Await spSheet.DeleteEntry(range)
    End Function
    Friend Async Function SaveMessages(messageDetails As MessageDetailsModel) As Task(Of Integer)
        Dim x As Integer = 0
        Try
            Dim ls = New List(Of Object)()
            ' The first column is always written as 1. The rest follow in this order: category
            ' name, cell number, body, message type, the model's CateName, date and status "Y".
            ls.Add(1)
            ls.Add(messageDetails.CategoryName)
            ls.Add(messageDetails.CellNumber)
            ls.Add(messageDetails.MessageBody)
            ls.Add(messageDetails.MessageType)
            ls.Add(messageDetails.CateName)
            ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
            ls.Add("Y")
            Dim RangeSave = "MessagesHeaders!A2:H"
            x = Await spSheet.CreateEntry(RangeSave, ls)
        Catch ex As Exception
            x = 0
        End Try
        Return x


    End Function

    ''' <summary>
    ''' A number not yet in the model's category gets a new 11-column row. Otherwise updateContacts
    ''' overwrites columns A:F of an existing row and leaves the Var columns G:K unchanged.
    ''' </summary>
    Friend Async Function SaveContacts(msgDetails As MessageDetailsModel) As Task(Of Integer)
        If isNewInSameCate(msgDetails) Then
            Try
                Dim ls = New List(Of Object)()
                ls.Add(msgDetails.CellNumber)
                ls.Add(msgDetails.CateName)
                ls.Add(msgDetails.CategoryName)
                ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
                ls.Add("Y")
                ls.Add(msgDetails.Note)
                ls.Add(msgDetails.Var1)
                ls.Add(msgDetails.Var2)
                ls.Add(msgDetails.Var3)
                ls.Add(msgDetails.Var4)
                ls.Add(msgDetails.Var5)
                Dim RangeSave = "Contacts!A2:K"
                Return Await spSheet.CreateEntry(RangeSave, ls)
            Catch ex As Exception

                Return 0
            End Try
        Else
            Return Await updateContacts(msgDetails)
        End If
    End Function

    ''' <summary>
    ''' Writes a whole batch of pre-built rows in one call. Each inner list should follow the same
    ''' A:K column order that SaveContacts uses.
    ''' </summary>
    Friend Async Function SaveContactRange(lst As List(Of IList(Of Object))) As Task(Of Integer)
        Try
            Dim RangeSave = "Contacts!A2:K"
            Return Await spSheet.CreateRangeEntry(RangeSave, lst)

        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Async Function updateContacts(msgDetails As MessageDetailsModel) As Task(Of Integer)
        Try
            Dim ls = New List(Of Object)()
            ls.Add(msgDetails.CellNumber)
            ls.Add(msgDetails.CateName)
            ls.Add(msgDetails.CategoryName)
            ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
            ls.Add("Y")
            ls.Add(msgDetails.Note)
            Dim dt As DataTable = spSheet.ReadEntries("contacts!A:F", msgDetails.CellNumber, "CellNumber")
            ' The target row comes from the shared GoogleSheetHelper.RowIndex value as it stands
            ' after the ReadEntries call above. Moving or removing that call changes which row
            ' gets overwritten.
            Dim range = "contacts!A" & GoogleSheetHelper.RowIndex & ":F"
            Return Await spSheet.UpdateEntry(range, ls)
        Catch ex As Exception
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' A keyword or operand containing "=" anywhere is stored with a leading "/", so "a=b" is saved
    ''' as "/a=b". Code that reads these rules back has to allow for that prefix.
    ''' </summary>
    Friend Async Function SaveAutoRules(rules As ClsRuleModel) As Task(Of Integer)
        Dim oprnd = String.Empty
        If rules.Operand.Contains("=") Then
            oprnd = "/" + rules.Operand
        Else
            oprnd = rules.Operand
        End If

        Dim rk = String.Empty
        If rules.RuleKeyword.Contains("=") Then
            rk = "/" + rules.RuleKeyword
        Else
            rk = rules.RuleKeyword
        End If

        Try
            Dim ls = New List(Of Object)()
            ls.Add(rules.RuleName)
            ls.Add(rk)
            ls.Add(oprnd)
            ls.Add(rules.RuleStatus)
            ls.Add(rules.RuleMessage)
            ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
            ls.Add(rules.RuleCate)
            Dim RangeSave = "RulesForAutoReply!A2:G"
            Return Await spSheet.CreateEntry(RangeSave, ls)
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region

#Region "Delete Methods"
    ''' <summary>
    ''' Soft delete: it only sets status column E to "N" on the first row for the number, and the
    ''' row stays in the sheet.
    ''' </summary>
    Friend Async Function DeleteContacts(_Number As String) As Task(Of Integer)
        Try
            Dim dt As DataTable = spSheet.getAllContactsByCell(_Number)
            Dim range = "contacts!E" + dt.Rows(0)("index").ToString()
            Dim ls = New List(Of Object)()
            ls.Add("N")
            Return Await spSheet.UpdateEntry(range, ls)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Friend Async Function RemoveMessagesByCell(cellNumber As String) As Task(Of Integer)
        Try
            Dim dt = spSheet.ReadEntries("MessagesHeaders!A:D", cellNumber, "CateCellNumber")
            ' As in updateContacts, the row number is the shared GoogleSheetHelper.RowIndex read
            ' after the lookup, not a value taken from dt.
            Dim range = "MessagesHeaders!A" & GoogleSheetHelper.RowIndex
            Return Await spSheet.DeleteEntry(range)
        Catch ex As Exception
            Return 0
        End Try


    End Function

#End Region
    ''' <summary>
    ''' Marks the given row inactive by writing "N" to column E. The row comes from RowIndex, not
    ''' from a lookup of cell, and a Nothing cell skips the write and returns 0.
    ''' </summary>
    Friend Async Function AddContactsToBlckkList(cell As String, cate As String, RowIndex As Integer) As Task(Of Integer)
        Dim res = 0
        Try
            If cell IsNot Nothing Then
                Dim ls = New List(Of Object)()
                ls.Add("N")
                Dim range = "contacts!E" & RowIndex
                res = Await spSheet.UpdateEntry(range, ls)
            End If
        Catch ex As Exception
            res = 0
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Any exception is reported as False, so a failed check looks the same as a contact that is
    ''' not blocked.
    ''' </summary>
    Public Async Function Is_Blocked_Contacts_Found(cellNo As String) As Task(Of Boolean)
        Try
            Return Await spSheet.Is_Blocked_Contacts_Found(cellNo)
        Catch ex As Exception
            Return False

        End Try
    End Function

    ''' <summary>
    ''' "save" builds a contact from the list item, using "N/A" when the name is blank and empty Var
    ''' fields, and passes it to SaveContacts, which either inserts or updates. "remove" moves every
    ''' row for the sender into the removal category. The comparison ignores case.
    ''' </summary>
    Private Async Sub saveRemoveContactByCategory(li As ListViewItem, status As String, cate As String)
        If status.ToUpper = "save".ToUpper Then
            Dim msgDetails As New MessageDetailsModel()
            Dim cntName As String = String.Empty
            If Not String.IsNullOrEmpty(li.SubItems(1).Text.Trim()) Then
                cntName = li.SubItems(1).Text.Trim()
            Else
                cntName = "N/A"
            End If
            msgDetails.CateName = cntName
            msgDetails.CellNumber = li.Tag.ToString()
            msgDetails.CategoryName = cate
            msgDetails.CreatedDate = DateTime.Now
            msgDetails.Note = "-"
            msgDetails.Var1 = ""
            msgDetails.Var2 = ""
            msgDetails.Var3 = ""
            msgDetails.Var4 = ""
            msgDetails.Var5 = ""

            Await Me.SaveContacts(msgDetails)
        ElseIf status.ToUpper = "remove".ToUpper Then
            Dim dt As DataTable = getAllContactsByCell(li.Tag.ToString())
            ' The null-conditional operator makes a Nothing table compare as not greater than 0,
            ' so the blacklist step is skipped when the lookup failed.
            If dt?.Rows.Count > 0 Then
                Await AddContactsToBlckkList(dt)
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each row, columns A:F are rewritten in place, keeping the number and name, switching the
    ''' category to the first "R" category and setting status to "N". res keeps only the result of
    ''' the last update. An exception partway through leaves the earlier rows changed and returns 0.
    ''' </summary>
    Friend Async Function AddContactsToBlckkList(dt As DataTable) As Task(Of Integer)
        Dim res = 0
        Try
            If dt IsNot Nothing Then
                For Each dtr As DataRow In dt.Rows
                    Dim ls = New List(Of Object)()
                    ls.Add(dtr("CellNumber").ToString())
                    ls.Add(dtr("Name").ToString())
                    ' GetRemovalCate reads the Categories sheet again on every pass through the
                    ' loop.
                    ls.Add(Me.GetRemovalCate("R"))
                    ls.Add(DateTime.Now.ToString("dd-MMM-yyyy"))
                    ls.Add("N")
                    ls.Add("-")
                    Dim range = "contacts!A" + dtr("Index").ToString()
                    res = Await spSheet.UpdateEntry(range, ls)
                Next
            End If
        Catch ex As Exception
            res = 0
        End Try
        Return res
    End Function

    Public Async Function DeleteContact(startIndex As Integer, endIndex As Integer) As Task(Of Integer)
        Return Await spSheet.DeleteContact(startIndex, endIndex)
    End Function
    Public Async Function DeleteContactPermanentlyByRange(range As String) As Task(Of Integer)
        Return Await spSheet.DeleteEntry(range)
    End Function

    ''' <summary>
    ''' Stores an incoming message with type "R". The contact's name, or "N/A", goes into
    ''' CategoryName, and "AutoSaved" goes into CateName, which matches the column order
    ''' SaveMessages writes.
    ''' </summary>
    Private Async Sub SaveReceivedMessage(li As ListViewItem)
        Dim msgDetails As New MessageDetailsModel()
        msgDetails.CellNumber = li.Tag.ToString()

        Try
            ' When the item has no third subitem, the exception is swallowed and the message is
            ' saved without a body.
            msgDetails.MessageBody = li.SubItems(2).Text
        Catch ex As Exception
        End Try

        msgDetails.MessageType = "R"

        Dim cntName As String = String.Empty
        If Not String.IsNullOrEmpty(li.SubItems(1).Text.Trim()) Then
            cntName = li.SubItems(1).Text.Trim()
        Else
            cntName = "N/A"
        End If

        msgDetails.CategoryName = cntName
        msgDetails.CateName = "AutoSaved"
        msgDetails.CreatedDate = DateTime.Now
        msgDetails.Note = "-"
        ' Because this is an Async Sub, savingMsgsContacts continues before the message row has
        ' been written.
        Await SaveMessages(msgDetails)
    End Sub

End Class
