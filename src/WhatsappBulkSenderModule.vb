Module WhatsappBulkSenderModule
    ''' <summary>
    ''' Cache of the Contacts sheet, filled by ClsSpreadSheet.Is_Blocked_Contacts_Found.
    ''' </summary>
    Public contactsBackUpList As IList(Of IList(Of Object))

    ''' <summary>
    ''' Opens the screen whose class name is the first argument (FrmDatabaseImage by default), as the
    ''' front end would open it.
    ''' </summary>
    Public Sub Main(args As String())
        Dim screenName = If(args.Length > 0, args(0), "FrmDatabaseImage")
        FrmAddCategory.lblCateType.Text = "G"
        FrmImportContactsByCat.lblType.Text = "G"
        Application.Run(CallByName(My.Forms, screenName, CallType.Get))
    End Sub
End Module
