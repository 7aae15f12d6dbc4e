''' <summary>
''' Drives the screens directly. One test collects every literal key passed to GetLangbyKey in the
''' src files and requires each one to have its own text. Another exports the received-messages list
''' through the Excel stub and reads the CSV back from the path that stub prints to the console;
''' Console.Out is swapped for a StringWriter and restored in Finally so later output is unaffected.
''' The third searches a spreadsheet id that has no folder and expects each search to end in exactly
''' one message box, which SheetFixture.Dismissed closes and counts.
''' </summary>
Public Class ScreenTests
    <Fact>
    Public Sub EveryTextKeyHasATranslation()
        ' Climbs four folders up from the test assembly to reach src, so this path depends on the
        ' build output layout.
        Dim src = Path.Combine(Path.GetDirectoryName(GetType(GSheetStorage).Assembly.Location), "..", "..", "..", "..", "src")
        Dim keys = Directory.GetFiles(src, "*.vb").
            SelectMany(Function(f) Text.RegularExpressions.Regex.Matches(File.ReadAllText(f), "GetLangbyKey\(""([^""]*)""\)").Cast(Of Text.RegularExpressions.Match)()).
            Select(Function(m) m.Groups(1).Value).Distinct().ToList()
        Assert.Equal(51, keys.Count)
        ' GetLangbyKey returns the key itself when Language.json has no entry for it, so an equal
        ' result means the key is untranslated.
        Assert.All(keys, Sub(key) Assert.NotEqual(key, Language.GetLangbyKey(key)))
    End Sub

    <Fact>
    Public Sub ExportToExcelWritesTheHeaderRowAndEveryListedMessage()
        Dim form As New FormMessagesHistory
        Dim item = form.ListReceivedMessages.Items.Add("15-Dec-2026")
        item.SubItems.Add("972500000001@c.us")
        item.SubItems.Add("Hello, ""all""")
        form.ListReceivedMessages.Items.Add("16-Dec-2026").SubItems.AddRange({"972500000002@c.us", "Bye"})
        Dim output As New StringWriter
        Dim console = System.Console.Out
        System.Console.SetOut(output)
        Try
            form.ExportToExcel(form.ListReceivedMessages)
        Finally
            System.Console.SetOut(console)
        End Try
        Assert.Equal({"תאריך,שולח,הודעה", "15-Dec-2026,972500000001@c.us,""Hello, """"all""""""", "16-Dec-2026,972500000002@c.us,Bye"},
                     File.ReadAllLines(output.ToString().Trim()))
    End Sub

    <Fact>
    Public Sub SearchesOnASheetThatCannotBeReadSayNothingWasFound()
        NewSheet()
        ' "missing" has no Sheets folder, so every request made with this id throws in
        ' LocalSheet.TabFiles.
        Settings.SpreadSheetId = "missing"
        Dim images As New FrmDatabaseImage
        images.Show()
        images.rdStatus.Checked = True
        images.txtContactsSearching.Text = "Y"
        Dim history As New FormMessagesHistory
        history.Show()
        history.txtSearch.Text = "hi"
        Assert.Single(Dismissed(Sub() images.btnContactsSearch.PerformClick()))
        Assert.Single(Dismissed(Sub() history.btnOk.PerformClick()))
        images.Close()
        history.Close()
    End Sub
End Class
