''' <summary>The storage jobs, through GSheetStorage as the screens and the front end call it.</summary>
Public Class StorageTests
    ''' <summary>Saves a category as FrmAddCategory does: ID from getMaxId, status "Y".</summary>
    Friend Shared Async Function AddCategory(storage As GSheetStorage, name As String, keyWord As String, type As String) As Task
        ' Asks getMaxId over Categories!A:E for the id before saving, as the screen does.
        ' SavedCategoriesListWithTheNextId shows that the first category on the template sheet
        ' gets 1 and the next gets 2. SaveCategory is expected to return 1.
        Dim mdm As New MessageDetailsModel With {.CategoryType = type, .CategoryName = name, .KeyWord = keyWord, .CateStatus = "Y"}
        mdm.MessageID = storage.getMaxId("Categories!A:E")
        Assert.Equal(1, Await storage.SaveCategory(mdm))
    End Function

    <Fact>
    Public Async Function SavedCategoriesListWithTheNextId() As Task
        Dim storage = NewSheet()
        Await AddCategory(storage, "Friends", "join", "G")
        Await AddCategory(storage, "Leave", "", "R")
        Dim dt = storage.GetAllCategories()
        Assert.Equal({"1", "2"}, Column(dt, "ID"))
        Assert.Equal({"Friends", "Leave"}, Column(dt, "CategoryName"))
        ' With a type given, only categories of that CategoryType are listed; Leave has "R", so
        ' only Friends is left.
        Assert.Equal({"Friends"}, Column(storage.GetAllCategories("G"), "CategoryName"))
    End Function

    <Fact>
    Public Async Function SavingANumberAgainInTheSameCategoryUpdatesItsRow() As Task
        Dim storage = NewSheet()
        Assert.Equal(1, Await storage.SaveContacts(Contact("111@c.us", "Dana", "Friends", "first")))
        Assert.Equal(1, Await storage.SaveContacts(Contact("222@c.us", "Eli", "Friends", "")))
        Assert.Equal(1, Await storage.SaveContacts(Contact("111@c.us", "Dana Levi", "Friends", "second")))
        Dim dt = storage.GetAllContactsByStatus(String.Empty)
        Assert.Equal({"111@c.us", "222@c.us"}, Column(dt, "CellNumber"))
        Assert.Equal({"Dana Levi", "Eli"}, Column(dt, "Name"))
        Assert.Equal({"second", ""}, Column(dt, "CellNote"))
    End Function

    <Fact>
    Public Async Function BlockingAndUnblockingSetTheStatus() As Task
        Dim storage = NewSheet()
        Await storage.SaveContacts(Contact("111@c.us", "Dana", "Friends", "n"))
        ' DeleteContacts keeps the row and sets its status to N; RegisterAgain sets the status
        ' back to Y, so the N list ends up empty.
        Assert.Equal(1, Await storage.DeleteContacts("111@c.us"))
        Assert.Equal({"111@c.us"}, Column(storage.GetAllContactsByStatus("N"), "CellNumber"))
        Assert.Equal(1, Await storage.RegisterAgain("111@c.us"))
        Assert.Empty(storage.GetAllContactsByStatus("N").Rows)
        Assert.Equal({"Y"}, Column(storage.GetAllContactsByStatus(String.Empty), "Status"))
    End Function

    <Fact>
    Public Async Function DeletingAContactRemovesItsRowAndMovesTheRowsBelowUp() As Task
        Dim storage = NewSheet()
        For Each number In {"111@c.us", "222@c.us", "333@c.us"}
            Await storage.SaveContacts(Contact(number, "N" & number, "Friends", "n"))
        Next
        Dim row = CInt(storage.getAllContactsByCell("222@c.us").Rows(0)("Index"))
        Assert.Equal(1, Await storage.DeleteContact(row - 1, row))
        Assert.Equal({"111@c.us", "333@c.us"}, Column(storage.GetAllContactsByStatus(String.Empty), "CellNumber"))
        Assert.Equal(row.ToString(), storage.getAllContactsByCell("333@c.us").Rows(0)("Index"))
    End Function

    <Fact>
    Public Sub AReceivedMessageIsLoggedAndFoundByPhraseAndByNumber()
        Dim storage = NewSheet()
        Settings.isAutoMessageSave = True
        ' The comma, the doubled quotes and the line feed only survive if the sheet's CSV quoting
        ' and ParseCsv round-trip them exactly.
        Dim text = "Is the ""sale"", still on?" & vbLf & "Thanks"
        storage.savingMsgsContacts(Received("972500000001@c.us", "Dana", text))
        ' The second argument picks what is searched: 1 matches the message text, so the number
        ' finds nothing there, and 2 matches the sender's number.
        Assert.Equal({"972500000001@c.us"}, Column(storage.SearchForKeyContact("sale", 1), "CateCellNumber"))
        Assert.Equal({text}, Column(storage.SearchForKeyContact("972500000001", 2), "MessageDetails"))
        Assert.Empty(storage.SearchForKeyContact("972500000001", 1).Rows)
    End Sub

    <Fact>
    Public Async Function KeywordMessagesAddTheSenderToAListOrMoveThemToTheRemovalList() As Task
        Dim storage = NewSheet()
        Await AddCategory(storage, "Friends", "join", "G")
        Await AddCategory(storage, "Leave", "stop", "R")
        ' With isAutoCheckCellNo on, a message equal to a category keyword changes the sender's
        ' contact. "hello" matches no keyword, so no contact is made. "join" adds the sender to
        ' Friends with status Y. " stop " matches despite its spaces and moves the sender to
        ' Leave, the "R" category, with status N.
        Settings.isAutoCheckCellNo = True
        storage.savingMsgsContacts(Received("111@c.us", "Dana", "hello"))
        Assert.Empty(storage.GetAllContactsByStatus(String.Empty).Rows)
        storage.savingMsgsContacts(Received("111@c.us", "Dana", "join"))
        Dim dt = storage.GetAllContactsByStatus(String.Empty)
        Assert.Equal({"Friends"}, Column(dt, "Category"))
        Assert.Equal({"Y"}, Column(dt, "Status"))
        storage.savingMsgsContacts(Received("111@c.us", "Dana", " stop "))
        dt = storage.GetAllContactsByStatus(String.Empty)
        Assert.Equal({"Leave"}, Column(dt, "Category"))
        Assert.Equal({"N"}, Column(dt, "Status"))
        ' NewSheet leaves isAutoMessageSave False, so none of these messages is expected in the
        ' message log.
        Assert.Empty(storage.SearchForKeyContact("join", 1).Rows)
        Await storage.SaveContacts(Contact("222@c.us", "Eli", "Friends", "old friend"))
        ' A keyword message from a known number with an empty name must keep the stored name and
        ' note rather than blank them.
        storage.savingMsgsContacts(Received("222@c.us", "", "join"))
        dt = storage.getSelectedCellNumber("222@c.us")
        Assert.Equal({"Eli"}, Column(dt, "Name"))
        Assert.Equal({"old friend"}, Column(dt, "CellNote"))
    End Function

    <Fact>
    Public Async Function ABlockedNumberIsToldFromAnActiveOne() As Task
        Dim storage = NewSheet()
        Await storage.SaveContacts(Contact("111@c.us", "Dana", "Friends", ""))
        Await storage.SaveContacts(Contact("222@c.us", "Eli", "Friends", ""))
        Await storage.DeleteContacts("222@c.us")
        ' True only for the number whose status DeleteContacts set to N. NewSheet clears
        ' contactsBackUpList, which this call fills, so the lookup reads this test's sheet.
        Assert.True(Await storage.Is_Blocked_Contacts_Found("222@c.us"))
        Assert.False(Await storage.Is_Blocked_Contacts_Found("111@c.us"))
    End Function
End Class
