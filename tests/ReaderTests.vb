''' <summary>
''' The readers on a sheet that holds what the screens save: a contact without a note, a rule
''' without a category and a deleted category between two others.
''' </summary>
Public Class ReaderTests
    Private Shared Async Function FilledSheet() As Task(Of GSheetStorage)
        Dim storage = NewSheet()
        Await StorageTests.AddCategory(storage, "Friends", "join", "G")
        Await StorageTests.AddCategory(storage, "Family", "", "G")
        Await StorageTests.AddCategory(storage, "Leave", "stop", "R")
        Await storage.deleteCate(New MessageDetailsModel With {.CategoryName = "Family"})
        Await storage.SaveContacts(Contact("111@c.us", "Dana Cohen", "Friends", ""))
        Await storage.SaveContacts(Contact("222@c.us", "Dana Levi", "Friends", "met at work"))
        Await storage.SaveContacts(Contact("333@c.us", "Eli", "Friends", ""))
        Await storage.DeleteContacts("333@c.us")
        Await storage.SaveAutoRules(New ClsRuleModel With {.RuleName = "auto hello", .RuleKeyword = "hi", .Operand = "=", .RuleStatus = "Y", .RuleMessage = "Hello!", .RuleCate = ""})
        Await storage.SaveAutoRules(New ClsRuleModel With {.RuleName = "auto price", .RuleKeyword = "price", .Operand = "contains", .RuleStatus = "Y", .RuleMessage = "10$", .RuleCate = "Friends"})
        Return storage
    End Function

    <Fact>
    Public Async Function ACategoryListsEveryActiveContact() As Task
        Dim storage = Await FilledSheet()
        Assert.Equal({"111@c.us", "222@c.us"}, Column(storage.GetAllActiveContactsByCategory("Friends"), "CellNumber"))
    End Function

    <Fact>
    Public Async Function TheContactSearchByNameFindsEveryMatch() As Task
        Dim storage = Await FilledSheet()
        ' The partial name "Dana" must match both contacts, and the contact saved without a note
        ' must still give a row with CellNote "".
        Dim dt = storage.GetSearchedContacts(New Contacts With {.Name = "Dana"})
        Assert.Equal({"111@c.us", "222@c.us"}, Column(dt, "CellNumber"))
        Assert.Equal({"", "met at work"}, Column(dt, "CellNote"))
    End Function

    <Fact>
    Public Async Function AContactWithoutANoteOpensForANoteWithAnEmptyNote() As Task
        Dim storage = Await FilledSheet()
        Dim dt = storage.getSelectedCellNumber("111@c.us")
        Assert.Equal({""}, Column(dt, "CellNote"))
        ' The expected "2" fits a 1-based sheet row number with one header row above it, which is
        ' the numbering DeleteContact relies on in StorageTests.
        Assert.Equal({"2"}, Column(dt, "index"))
    End Function

    <Fact>
    Public Async Function AllContactsListsEveryRow() As Task
        Dim storage = Await FilledSheet()
        ' An empty status lists every contact in the order they were saved, including the one with
        ' status N.
        Assert.Equal({"Y", "Y", "N"}, Column(storage.GetAllContactsByStatus(String.Empty), "Status"))
    End Function

    <Fact>
    Public Async Function TheRuleSearchFindsRulesWithoutACategory() As Task
        Dim storage = Await FilledSheet()
        ' "auto" matches both rule names, and the first rule's blank category must come back as ""
        ' rather than drop the rule from the result.
        Dim dt = storage.GetSearchedRules(New ClsRuleModel With {.RuleName = "auto"})
        Assert.Equal({"auto hello", "auto price"}, Column(dt, "RulesName"))
        Assert.Equal({"", "Friends"}, Column(dt, "Category"))
    End Function

    <Fact>
    Public Async Function TheCategorySearchMatchesNameTypeAndStatus() As Task
        Dim storage = Await FilledSheet()
        ' Each search sets only one field; the fields that are left unset must not narrow the
        ' result.
        Assert.Equal({"Leave"}, Column(storage.GetSearchedCategories(New MessageDetailsModel With {.CategoryName = "Leave"}), "CategoryName"))
        Assert.Equal({"Leave"}, Column(storage.GetSearchedCategories(New MessageDetailsModel With {.CategoryType = "R"}), "CategoryName"))
    End Function

    <Fact>
    Public Async Function OnlyActiveCategoriesAndContactsAreListedAndADeletedCategoryIsGone() As Task
        Dim storage = Await FilledSheet()
        ' "Old" has status N, so it must be missing from GetAllActiveCategories, and
        ' getDefaultCate must still give Friends.
        Await storage.SaveCategory(New MessageDetailsModel With {.MessageID = 4, .CategoryName = "Old", .CategoryType = "G", .CateStatus = "N"})
        Assert.Equal("Friends", storage.getDefaultCate())
        Assert.Equal({"Friends", "Leave"}, Column(storage.GetAllActiveCategories(), "CategoryName"))
        Assert.Equal({"111@c.us", "222@c.us"}, Column(storage.GetAllActiveContacts(), "CellNumber"))
        Await storage.deleteCate(New MessageDetailsModel With {.CategoryName = "Friends"})
        ' After Friends is deleted, a status-Y search leaves only Leave: Old is excluded by its N
        ' status, and Friends and Family by deletion.
        Assert.Equal({"Leave"}, Column(storage.GetSearchedCategories(New MessageDetailsModel With {.CateStatus = "Y"}), "CategoryName"))
    End Function
End Class
