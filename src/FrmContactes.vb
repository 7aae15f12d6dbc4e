''' <summary>
''' A form that adds one contact to a chosen category. On load it fills the category combo box from
''' the storage service, only if the box is empty, and applies translated captions. OK asks for
''' confirmation, builds a MessageDetailsModel from the inputs and awaits SaveContacts. It sets
''' DialogResult to OK only when the save reports more than zero.
''' </summary>
Public Class FrmContactes

    Private frmImportContactsByCat As FrmImportContactsByCat

    Private Sub contactsBtnCancel_Click(sender As Object, e As EventArgs) Handles contactsBtnCancel.Click
        MyBase.Dispose()
    End Sub

    Dim dbServices As New GSheetStorage
    Private Sub FrmContactes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Items already in the box are kept, so the storage call runs only when the box is empty.
        If cmbCates.Items.Count <= 0 Then
            LoadCategoriesToComboBox()
        End If
        loadTranslations()
    End Sub

    Private Sub loadTranslations()
        Label1.Text = Language.GetLangbyKey("FrmContactes.Label1")
        Label3.Text = Language.GetLangbyKey("FrmContactes.Label3")
        Label2.Text = Language.GetLangbyKey("FrmContactes.Label2")
        Label5.Text = Language.GetLangbyKey("FrmContactes.Label5")
        contactsBtnOK.Text = Language.GetLangbyKey("FrmContactes.contactsBtnOK")
        contactsBtnCancel.Text = Language.GetLangbyKey("FrmContactes.contactsBtnCancel")
    End Sub

    Public Sub LoadCategoriesToComboBox()
        Dim Categories As DataTable = dbServices.GetAllCategories("G")
        ' When no categories come back, the existing items are left in place instead of cleared.
        If (Categories.Rows.Count > 0) Then
            cmbCates.Items.Clear()
            For Each obj In Categories.Rows
                cmbCates.Items.Add(obj("CategoryName").ToString())
            Next
        End If
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Async Sub contactsBtnOK_Click(sender As Object, e As EventArgs) Handles contactsBtnOK.Click
        Dim r = MessageBox.Show("Are you sure to save this in database ?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If r = System.Windows.Forms.DialogResult.Yes Then
            Dim cont As New MessageDetailsModel
            Dim successAdded As Integer = 0
            cont.CateName = txtName.Text
            cont.CellNumber = txtContact.Text & "@c.us"
            ' Stored as text whose month abbreviation follows the current culture.
            cont.CreatedDate = Date.Now.ToString("dd-MMM-yyyy")
            cont.Note = txtNotes.Text.Trim
            cont.CategoryName = cmbCates.Text
            cont.Var1 = ""
            cont.Var2 = ""
            cont.Var3 = ""
            cont.Var4 = ""
            cont.Var5 = ""

            successAdded = Await dbServices.SaveContacts(cont)
            ' On a zero result no message appears and the form stays open with DialogResult
            ' unchanged.
            If successAdded > 0 Then
                MessageBox.Show("Successfully Saved/Updated in database.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = DialogResult.OK
            End If
        End If
    End Sub
End Class
