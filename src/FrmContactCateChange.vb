''' <summary>
''' Lets the user move contacts into other categories. On load it fills the category combo box and
''' the source tree with one flat node per category row, then sets the translated captions. Category
''' nodes move between tvSource and tvSavingCate one at a time or all at once. Picking a category in
''' the combo lists its active contacts, and typing in the search box lifts a matching contact to
''' the top. Button6 asks for confirmation, then sends one update for each pairing of a saved
''' category with a checked contact, and closes the form if any update counts.
''' </summary>
Public Class FrmContactCateChange
    Dim dbServices As New GSheetStorage

    Private Sub FrmContactCateChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadCategoriesToComboBox()
        loadTranslation()
    End Sub
    Private Sub loadTranslation()
        Label2.Text = Language.GetLangbyKey("FrmContactCateChange.Label2")
        Label1.Text = Language.GetLangbyKey("FrmContactCateChange.Label1")
        Label3.Text = Language.GetLangbyKey("FrmContactCateChange.Label3")
        Label4.Text = Language.GetLangbyKey("FrmContactCateChange.Label4")
        Button6.Text = Language.GetLangbyKey("FrmContactCateChange.Button6")
        Button5.Text = Language.GetLangbyKey("FrmContactCateChange.Button5")
        rdName.Text = Language.GetLangbyKey("FrmContactCateChange.rdName")
        rdContacts.Text = Language.GetLangbyKey("FrmContactCateChange.rdContcts")

        ColumnHeader1.Text = Language.GetLangbyKey("FrmContactCateChange.ColumnHeader1")
        ColumnHeader2.Text = Language.GetLangbyKey("FrmContactCateChange.ColumnHeader2")
    End Sub
    Sub LoadCategoriesToComboBox()
        ' When the table has no rows, neither the combo nor the tree is cleared or refilled, so
        ' their earlier contents stay. The combo reads the "CategoryName" column, while BuildTree
        ' reads column index 1.
        Dim dt As DataTable = dbServices.GetAllCategories(String.Empty)

        If dt.Rows.Count > 0 Then
            cmbCategory.Items.Clear()

            For Each row In dt.Rows
                cmbCategory.Items.Add(row("CategoryName").ToString)
            Next
            BuildTree(dt, tvSource)
        End If

    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub
    ''' <summary>
    ''' Every row becomes a top-level node and no child nodes are made, so the tree stays a flat
    ''' list.
    ''' </summary>
    Public Sub BuildTree(ByVal dt As DataTable, ByVal trv As TreeView, Optional ByVal expandAll As Boolean = True)
        trv.Nodes.Clear()

        For Each drv As DataRow In dt.Rows
            trv.Nodes.Add(New TreeNode(drv(1).ToString))
        Next

        If expandAll Then
            trv.ExpandAll()
        End If
    End Sub

    Private Sub btnAddSingle_Click(sender As Object, e As EventArgs) Handles btnAddSingle.Click

        Dim selectedTreeNode As TreeNode = tvSource.SelectedNode

        If selectedTreeNode Is Nothing Then
            MsgBox(Language.GetLangbyKey("Selected_Node_not_found"))
            Return
        End If

        ' Only the text is copied into the new node. The selected node is then removed from the
        ' source, so a category sits in only one of the two trees.
        tvSavingCate.Nodes.Add(New TreeNode(selectedTreeNode.Text))
        tvSource.Nodes.Remove(selectedTreeNode)
        tvSource.Refresh()
    End Sub

    Private Sub btnRemSingle_Click(sender As Object, e As EventArgs) Handles btnRemSingle.Click
        Dim removedNode As TreeNode = tvSavingCate.SelectedNode
        If removedNode Is Nothing Then
            MsgBox(Language.GetLangbyKey("Selected_Node_not_found"))
            Return
        End If

        ' This mirrors btnAddSingle_Click: the category is rebuilt from its text in the source
        ' tree and dropped from the saved tree.
        tvSource.Nodes.Add(New TreeNode(removedNode.Text))
        tvSavingCate.Nodes.Remove(removedNode)
        tvSavingCate.Refresh()

    End Sub

    Private Sub btnAddAll_Click(sender As Object, e As EventArgs) Handles btnAddAll.Click
        ' Clones are added while the loop runs, and the source is cleared only after it, so the
        ' collection being enumerated is not changed mid-loop.
        For Each node As TreeNode In tvSource.Nodes
            If Not node Is Nothing Then
                tvSavingCate.Nodes.Add(node.Clone)
                tvSavingCate.Refresh()
            End If
        Next
        tvSource.Nodes.Clear()
    End Sub

    Private Sub btnRemAll_Click(sender As Object, e As EventArgs) Handles btnRemAll.Click
        For Each node As TreeNode In tvSavingCate.Nodes
            If Not node Is Nothing Then
                tvSource.Nodes.Add(node.Clone)
                tvSource.Refresh()
            End If
        Next
        tvSavingCate.Nodes.Clear()
    End Sub

    Private Sub cmbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged

        ' SelectedIndex is -1 when nothing is chosen. The lookup uses the trimmed combo text, not
        ' the index.
        If cmbCategory.SelectedIndex > -1 Then

            Dim dt As DataTable = dbServices.GetAllActiveContactsByCategory(cmbCategory.Text.Trim)

            lstContacts.Items.Clear()
            If Not dt Is Nothing Then
                If dt.Rows.Count > 0 Then

                    ' Column 1 becomes the item text and column 0 becomes SubItems(1). Button6
                    ' reads SubItems(1) as the cell number, so column 0 must hold the number.
                    For Each row As DataRow In dt.Rows
                        Dim lb As New ListViewItem
                        lb.Text = row.Item(1)
                        lb.SubItems.Add(row.Item(0))
                        lstContacts.Items.Add(lb)
                        lstContacts.Refresh()
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If lstContacts.Items.Count > 0 Then
            Dim lstItm As ListViewItem
            ' The first item whose text begins with the search text is moved to index 0 and
            ' highlighted. Items highlighted by earlier searches stay yellow until a search finds
            ' nothing, which resets every item to white and unselected.
            lstItm = lstContacts.FindItemWithText(txtSearch.Text.Trim.ToUpper)
            If Not lstItm Is Nothing Then
                lstContacts.Items.Remove(lstItm)
                lstContacts.Items.Insert(0, lstItm)
                lstItm.BackColor = Color.Yellow
                lstItm.Selected = True
            Else
                For Each itm As ListViewItem In lstContacts.Items
                    itm.BackColor = Color.White
                    itm.Selected = False
                Next
            End If
            lstContacts.Refresh()
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()

    End Sub

    Private Sub rdName_CheckedChanged(sender As Object, e As EventArgs) Handles rdName.CheckedChanged

    End Sub

    Private Async Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        ' Answering No returns before any update is sent.
        If MessageBox.Show(Language.GetLangbyKey("change_contact_category"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        End If

        Dim result As Integer = 0
        If tvSavingCate.Nodes.Count > 0 Then

            ' The updates are awaited one after another. With 2 saved categories and 3 checked
            ' contacts, 6 calls are made, and the last category node is sent last for each
            ' contact.
            For Each node As TreeNode In tvSavingCate.Nodes
                ' With no contacts checked, the message is shown and the sub exits before any
                ' update is made.
                If lstContacts.CheckedItems.Count > 0 Then
                    For Each item As ListViewItem In lstContacts.CheckedItems
                        Dim msgDetails As New MessageDetailsModel
                        msgDetails.CategoryName = node.Text
                        msgDetails.CellNumber = item.SubItems(1).Text
                        msgDetails.CreatedDate = Date.Now
                        ' result counts the updates made, so one that lands is reported even if a
                        ' later one fails.
                        result += Await dbServices.updateContactsCateg(msgDetails)

                    Next
                Else
                    MsgBox(Language.GetLangbyKey("Checked_contacts_not_found"))
                    Exit Sub
                End If
            Next
            ' When result stays 0, no message is shown and the form stays open.
            If result > 0 Then
                MsgBox(Language.GetLangbyKey("Messages.Success"))
                Me.Dispose()
            End If

        Else
            ' An empty saved-category tree shows the same "contacts not found" message.
            MsgBox(Language.GetLangbyKey("Checked_contacts_not_found"))
            Exit Sub
        End If
    End Sub


End Class
