''' <summary>
''' Dialog that lists category names from GSheetStorage for the type in lblType and closes with an
''' OK result; on load it fills the combo box first, then sets translated captions.
''' </summary>
Public Class FrmImportContactsByCat
    Dim dbServices As New GSheetStorage
    Private Sub FrmImportContactsByCat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadCategoriesToComboBox()
        loadTranslations()
    End Sub

    Private Sub loadTranslations()
        Label1.Text = Language.GetLangbyKey("FrmImportContactsByCat.Label1")
        contactsBtnCancel.Text = Language.GetLangbyKey("FrmImportContactsByCat.contactsBtnCancel")
        contactsBtnOK.Text = Language.GetLangbyKey("FrmImportContactsByCat.contactsBtnOK")
    End Sub

    Sub LoadCategoriesToComboBox()
        Dim dt As New DataTable
        If lblType.Text <> String.Empty Then
            dt = dbServices.GetAllCategories(lblType.Text)
        End If
        ' An empty table leaves the combo box items untouched rather than cleared, including when
        ' lblType is blank and no lookup runs.
        If dt.Rows.Count > 0 Then
            ComboBox1.Items.Clear()
            For Each row In dt.Rows
                ComboBox1.Items.Add(row("CategoryName").ToString())
            Next

        End If

    End Sub

    Private Sub contactsBtnOK_Click(sender As Object, e As EventArgs) Handles contactsBtnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCategory_Click(sender As Object, e As EventArgs)


    End Sub
End Class
