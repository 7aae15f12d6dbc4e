<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormDBSetUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtSheetId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblDbStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkAutoSaveRemoveCellNo = New System.Windows.Forms.CheckBox()
        Me.chkAutoMessageSave = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSheetId
        '
        Me.txtSheetId.Location = New System.Drawing.Point(4, 29)
        Me.txtSheetId.Name = "txtSheetId"
        Me.txtSheetId.Size = New System.Drawing.Size(370, 20)
        Me.txtSheetId.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.Label2.Location = New System.Drawing.Point(235, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "מזהה Google Sheet"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtSheetId)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(15, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(385, 58)
        Me.Panel1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(61, 196)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 27)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "ביטול"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(146, 196)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 27)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "שמירה"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblDbStatus
        '
        Me.lblDbStatus.BackColor = System.Drawing.Color.Red
        Me.lblDbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDbStatus.ForeColor = System.Drawing.Color.White
        Me.lblDbStatus.Location = New System.Drawing.Point(144, 9)
        Me.lblDbStatus.Name = "lblDbStatus"
        Me.lblDbStatus.Size = New System.Drawing.Size(122, 23)
        Me.lblDbStatus.TabIndex = 17
        Me.lblDbStatus.Text = "Not Ready"
        Me.lblDbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkAutoSaveRemoveCellNo)
        Me.Panel2.Controls.Add(Me.chkAutoMessageSave)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(15, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(385, 89)
        Me.Panel2.TabIndex = 19
        '
        'chkAutoSaveRemoveCellNo
        '
        Me.chkAutoSaveRemoveCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.chkAutoSaveRemoveCellNo.Location = New System.Drawing.Point(11, 60)
        Me.chkAutoSaveRemoveCellNo.Name = "chkAutoSaveRemoveCellNo"
        Me.chkAutoSaveRemoveCellNo.Size = New System.Drawing.Size(355, 20)
        Me.chkAutoSaveRemoveCellNo.TabIndex = 20
        Me.chkAutoSaveRemoveCellNo.Text = "שמירה אוטמטית של אנשי קשר"
        Me.chkAutoSaveRemoveCellNo.UseVisualStyleBackColor = True
        '
        'chkAutoMessageSave
        '
        Me.chkAutoMessageSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.chkAutoMessageSave.Location = New System.Drawing.Point(11, 29)
        Me.chkAutoMessageSave.Name = "chkAutoMessageSave"
        Me.chkAutoMessageSave.Size = New System.Drawing.Size(355, 20)
        Me.chkAutoMessageSave.TabIndex = 20
        Me.chkAutoMessageSave.Text = "סמנו לשמירה אוטמטית של הודעות"
        Me.chkAutoMessageSave.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(383, 26)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "שמירת הודעות נכנסות באופן אוטמטי"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Red
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Location = New System.Drawing.Point(229, 196)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(130, 27)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "ניתוק מסד נתונים"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'FormDBSetUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 237)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblDbStatus)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormDBSetUp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtSheetId As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblDbStatus As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents chkAutoMessageSave As CheckBox
    Friend WithEvents btnDelete As Button
    Friend WithEvents chkAutoSaveRemoveCellNo As CheckBox
End Class
