''' <summary>
''' Lets the user pick a Google Sheet, identified by the ID typed in the text box, as the
''' application's database, and turn two automatic-save options on or off, all stored in
''' My.Settings. On load, the form copies the stored settings into its controls and then sets
''' translated captions through GetLangbyKey. Saving and deleting both ask for confirmation, write
''' the settings, persist them with My.Settings.Save and then call restartApplication. When a sheet
''' is already configured, the ID box is filled and disabled, which also satisfies the delete
''' button's non-empty check.
''' </summary>
Public Class FormDBSetUp


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Only a Yes answer changes settings; No and Cancel skip straight to the DialogResult
            ' line below.
            If MessageBox.Show("Are you sure to make Google Sheet as default database ?", "Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' A blank or whitespace-only ID turns the sheet database off and clears its ID, so
                ' pressing Save with an empty box resets the setup flags.
                If txtSheetId.Text.Trim <> String.Empty Then
                    My.Settings.isSpreadSheet = True
                    My.Settings.SpreadSheetId = txtSheetId.Text.Trim
                    My.Settings.isDbSetupped = True
                Else
                    My.Settings.isSpreadSheet = False
                    My.Settings.SpreadSheetId = String.Empty
                    My.Settings.isDbSetupped = False
                End If
                ' Each checkbox maps to one boolean setting and is written whether or not a sheet
                ' ID was given.
                If chkAutoMessageSave.CheckState = CheckState.Checked Then
                    My.Settings.isAutoMessageSave = True
                Else
                    My.Settings.isAutoMessageSave = False
                End If
                If chkAutoSaveRemoveCellNo.CheckState = CheckState.Checked Then
                    My.Settings.isAutoCheckCellNo = True
                Else
                    My.Settings.isAutoCheckCellNo = False
                End If
                ' Persisted before restartApplication is called, so the new values are stored
                ' first.
                My.Settings.Save()
                MessageBox.Show("Google were sheet marked as a defalut Database.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                restartApplication()
            End If
            ' Reached after any answer, including No or Cancel; on a form shown with ShowDialog,
            ' setting DialogResult closes it.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub FormDBSetUp_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Both flags must be true; otherwise the status label keeps its designer text and the ID
        ' box stays editable.
        If My.Settings.isSpreadSheet AndAlso My.Settings.isDbSetupped Then
            lblDbStatus.Text = GetLangbyKey("FormDBSetUp.lblDbStatus.Sheet")
            lblDbStatus.BackColor = Color.Green
            txtSheetId.Text = My.Settings.SpreadSheetId
            txtSheetId.Enabled = False
        End If
        If My.Settings.isAutoMessageSave Then

            chkAutoMessageSave.CheckState = CheckState.Checked
        Else
            chkAutoMessageSave.CheckState = CheckState.Unchecked
        End If
        If My.Settings.isAutoCheckCellNo Then

            chkAutoSaveRemoveCellNo.CheckState = CheckState.Checked
        Else
            chkAutoSaveRemoveCellNo.CheckState = CheckState.Unchecked
        End If

        ' Runs after the settings are applied; the status label's text was already set from its
        ' own key above.
        loadTranslations()
    End Sub
    Private Sub loadTranslations()
        btnSave.Text = GetLangbyKey("FormDBSetUp.btnSave")
        btnCancel.Text = GetLangbyKey("FormDBSetUp.btnCancel")
        btnDelete.Text = GetLangbyKey("btnDelete")
        chkAutoMessageSave.Text = GetLangbyKey("FormDBSetUp.chkAutoMessageSave")
        chkAutoSaveRemoveCellNo.Text = GetLangbyKey("FormDBSetUp.chkAutoSaveRemoveCellNo")
        Label3.Text = GetLangbyKey("FormDBSetUp.Label3")
        Label2.Text = GetLangbyKey("FormDBSetUp.Label2")

    End Sub
    Private Sub chkAutoMessageSave_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoMessageSave.CheckedChanged, chkAutoSaveRemoveCellNo.CheckedChanged

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            ' The box holds text here when a sheet was loaded at startup or the user typed
            ' something; with a blank box nothing is reset.
            If txtSheetId.Text.Trim <> String.Empty Then
                If MessageBox.Show("Are you sure to delet Google Sheet database ?", "Question", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' This inner handler reports failures of the reset or save with its own
                    ' message, apart from the outer handler.
                    Try
                        ' Resets all five stored values, including both auto-save options, not
                        ' only the sheet ID.
                        My.Settings.isSpreadSheet = False
                        My.Settings.SpreadSheetId = ""
                        My.Settings.isDbSetupped = False
                        My.Settings.isAutoMessageSave = False
                        My.Settings.isAutoCheckCellNo = False
                        My.Settings.Save()
                        MessageBox.Show("Google sheet deleted successfully.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        restartApplication()
                    Catch ex As Exception
                        MessageBox.Show("Something went wrong!" & vbNewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End Try


                End If
            Else
                MessageBox.Show("Sorry!" & vbNewLine & "Default database not found.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Set on every path that does not throw, including No, Cancel and the not-found
            ' message.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
