<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each sheet test gets its own spreadsheet: a copy of src/SheetTemplate in the stand-in's
''' Sheets/&lt;id&gt; folder, set as the default database the way FormDBSetUp sets it.
''' </summary>
Friend Module SheetFixture
    Friend ReadOnly Settings As Global.WBSenderPro.My.MySettings = Global.WBSenderPro.My.MySettings.Default

    Friend Function NewSheet() As GSheetStorage
        Dim folder = Path.GetDirectoryName(GetType(GSheetStorage).Assembly.Location)
        Dim id = Guid.NewGuid().ToString("N")
        Dim sheet = Directory.CreateDirectory(Path.Combine(folder, "Sheets", id)).FullName
        For Each file In Directory.GetFiles(Path.Combine(folder, "SheetTemplate"))
            IO.File.Copy(file, Path.Combine(sheet, Path.GetFileName(file)))
        Next
        Settings.isSpreadSheet = True
        Settings.SpreadSheetId = id
        Settings.isDbSetupped = True
        Settings.isAutoMessageSave = False
        Settings.isAutoCheckCellNo = False
        WhatsappBulkSenderModule.contactsBackUpList = Nothing
        Return New GSheetStorage
    End Function

    Friend Function Contact(number As String, name As String, category As String, note As String) As MessageDetailsModel
        Return New MessageDetailsModel With {.CellNumber = number, .CateName = name, .CategoryName = category, .Note = note,
            .Var1 = "", .Var2 = "", .Var3 = "", .Var4 = "", .Var5 = ""}
    End Function

    ''' <summary>A received message as the front end hands it on: Tag the sender, then name and text.</summary>
    Friend Function Received(number As String, name As String, text As String) As ListViewItem
        Dim li As New ListViewItem("")
        li.Tag = number
        li.SubItems.Add(name)
        li.SubItems.Add(text)
        Return li
    End Function

    Friend Function Column(table As DataTable, name As String) As String()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r(name).ToString()).ToArray()
    End Function

    ''' <summary>Runs a screen's handler, closing each message box it shows; returns their captions.</summary>
    Friend Function Dismissed(handler As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           captions.Add(box.Text)
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            handler()
        End Using
        Return captions
    End Function
End Module
