''' <summary>
''' Lets the user view, add and delete categories held through GSheetStorage. On load, loadDefaults
''' fills the list view from GetAllCategories, and the form's captions are then set from Language
''' keys. Double-clicking a row copies its name, keyword and type into the editors and takes that
''' row off the list, so the entry can be saved again or deleted by name. Save and Delete each ask
''' for confirmation, build a MessageDetailsModel from the editors and await the storage call. On a
''' positive result they clear the editors and reload the list from storage.
''' </summary>
Public Class FrmAddCategory
    Dim dbServices As New GSheetStorage


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmAddCategory_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Column 0 of each table row becomes the item text, and columns 1 to 3 become sub-items. If
    ''' the table is Nothing, the list is left as it was.
    ''' </summary>
    Private Sub loadDefaults()

        Dim dt As DataTable = dbServices.GetAllCategories()


        If Not dt Is Nothing Then

            ' An empty table clears the list, so a deleted last category leaves the screen too.
            Me.lstCate.Items.Clear()
            If (dt.Rows.Count > 0) Then

                For Each row As DataRow In dt.Rows


                    Dim itm As New ListViewItem

                    itm.Text = row.Item("ID").ToString
                    itm.SubItems.Add(row.Item(1).ToString)
                    itm.SubItems.Add(row.Item(2).ToString)
                    itm.SubItems.Add(row.Item(3).ToString)
                    ' A null fifth column is shown as "N/A" rather than passed to Add.
                    If Not IsDBNull(row.Item(4)) Then
                        itm.SubItems.Add(row.Item(4))
                    Else
                        itm.SubItems.Add("N/A")
                    End If
                    lstCate.Items.Add(itm)
                    lstCate.Refresh()

                Next
            Else
            End If

        End If

    End Sub

    Private Sub lstCate_DoubleClick(sender As Object, e As EventArgs) Handles lstCate.DoubleClick

        If lstCate.SelectedItems.Count > 0 Then

            Me.TextBox1.Text = lstCate.SelectedItems.Item(0).SubItems(1).Text
            Me.txtKeyWord.Text = lstCate.SelectedItems.Item(0).SubItems(2).Text

            ' The type is trimmed and compared case-insensitively, so " r " checks the removal box
            ' and any other value clears it.
            If lstCate.SelectedItems.Item(0).SubItems(3).Text.Trim().ToUpper = "R".ToUpper Then

                chkRemovalContact.CheckState = CheckState.Checked

            Else


                chkRemovalContact.CheckState = CheckState.Unchecked

            End If

            ' The row leaves only the list view, not storage, so the next loadDefaults shows it
            ' again.
            Me.lstCate.Items.Remove(lstCate.SelectedItems.Item(0))
            lstCate.Refresh()

        End If

    End Sub

    Private Sub FrmAddCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        loadDefaults()

        Me.Text = Language.GetLangbyKey("FrmAddCategory.TextValue")
        Me.Label1.Text = Language.GetLangbyKey("FrmAddCategory.Label1")
        Me.lblKeyWord.Text = Language.GetLangbyKey("FrmAddCategory.lblKeyWord")
        Me.Label2.Text = Language.GetLangbyKey("FrmAddCategory.Label2")
        Me.contactsBtnOK.Text = Language.GetLangbyKey("FrmAddCategory.contactsBtnOK")
        Me.btnDelete.Text = Language.GetLangbyKey("FrmAddCategory.contactsBtnCancel")
        Me.chkRemovalContact.Text = Language.GetLangbyKey("FrmAddCategory.chkRemovalContact")
        Me.btnClose.Text = Language.GetLangbyKey("FrmAddCategory.btnClose")
        Me.GroupBox2.Text = Language.GetLangbyKey("FrmAddCategory.GroupBox2")
        Me.colID.Text = Language.GetLangbyKey("FrmAddCategory.colID")
        Me.colName.Text = Language.GetLangbyKey("FrmAddCategory.colName")
        Me.colDate.Text = Language.GetLangbyKey("FrmAddCategory.colDate")
        Me.colType.Text = Language.GetLangbyKey("FrmAddCategory.colType")


    End Sub

    Private Async Sub contactsBtnOK_Click(sender As Object, e As EventArgs) Handles contactsBtnOK.Click


        If MessageBox.Show(Language.GetLangbyKey("Are_you_Sure_you_want_to_Save"), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim mdm As New MessageDetailsModel



            ' When the removal box is checked the type is forced to "R"; otherwise it comes from
            ' lblCateType. If lblCateType's text is Nothing, neither is assigned.
            If Not Me.lblCateType.Text Is Nothing Then
                If chkRemovalContact.CheckState = CheckState.Checked Then


                    mdm.CategoryType = "R"

                Else

                    mdm.CategoryType = Me.lblCateType.Text

                End If

            End If

            ' The id is read from the sheet's Categories columns A to E before the save is
            ' awaited.
            mdm.MessageID = dbServices.getMaxId("Categories!A:E")
            mdm.CategoryName = TextBox1.Text
            mdm.KeyWord = txtKeyWord.Text
            ' Formatting and then parsing back drops the time of day, so a save at 15:45 records
            ' today's date with no time.
            mdm.CreatedDate = CDate(DateTime.Now.ToString("dd-MMM-yyyy"))
            mdm.CateStatus = "Y"

            ' Only a result above zero counts as success. Zero or less leaves the editors filled
            ' and the list unchanged.
            Dim id = Await dbServices.SaveCategory(mdm)

            If id > 0 Then

                MessageBox.Show(Language.GetLangbyKey("Saved_successfully"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

                TextBox1.Text = String.Empty
                Me.txtKeyWord.Text = String.Empty

                If chkRemovalContact.CheckState = CheckState.Checked Then

                    chkRemovalContact.CheckState = CheckState.Unchecked

                End If

                loadDefaults()

            Else


            End If

        End If

    End Sub

    ''' <summary>
    ''' Only the type and the name go to deleteCate, so the name in TextBox1 is what picks the
    ''' category.
    ''' </summary>
    Private Async Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        If MessageBox.Show(Language.GetLangbyKey("Are_you_sure_to_delete_selected_items"), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim mdm As New MessageDetailsModel

            If Not Me.lblCateType.Text Is Nothing Then
                mdm.CategoryType = Me.lblCateType.Text
            End If

            mdm.CategoryName = TextBox1.Text

            Dim id = Await dbServices.deleteCate(mdm)

            If id > 0 Then

                MessageBox.Show(Language.GetLangbyKey("Selected_items_successfully_deleted"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextBox1.Text = String.Empty

                loadDefaults()

            Else


            End If

        End If

    End Sub

End Class
