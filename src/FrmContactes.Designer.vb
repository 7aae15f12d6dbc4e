<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmContactes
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
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.contactsBtnOK = New System.Windows.Forms.Button()
        Me.contactsBtnCancel = New System.Windows.Forms.Button()
        Me.cmbCates = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(12, 89)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(200, 25)
        Me.txtContact.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(229, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "מספר:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(12, 58)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 25)
        Me.txtName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "שם:"
        '
        'contactsBtnOK
        '
        Me.contactsBtnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.contactsBtnOK.Location = New System.Drawing.Point(100, 228)
        Me.contactsBtnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.contactsBtnOK.Name = "contactsBtnOK"
        Me.contactsBtnOK.Size = New System.Drawing.Size(75, 30)
        Me.contactsBtnOK.TabIndex = 4
        Me.contactsBtnOK.Text = "שמירה"
        Me.contactsBtnOK.UseVisualStyleBackColor = False
        '
        'contactsBtnCancel
        '
        Me.contactsBtnCancel.BackColor = System.Drawing.Color.Red
        Me.contactsBtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.contactsBtnCancel.Location = New System.Drawing.Point(12, 228)
        Me.contactsBtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.contactsBtnCancel.Name = "contactsBtnCancel"
        Me.contactsBtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.contactsBtnCancel.TabIndex = 5
        Me.contactsBtnCancel.Text = "ביטול"
        Me.contactsBtnCancel.UseVisualStyleBackColor = False
        '
        'cmbCates
        '
        Me.cmbCates.FormattingEnabled = True
        Me.cmbCates.Location = New System.Drawing.Point(12, 26)
        Me.cmbCates.Name = "cmbCates"
        Me.cmbCates.Size = New System.Drawing.Size(200, 25)
        Me.cmbCates.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(229, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "קטגוריה: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(229, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "הערה:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(12, 128)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(200, 93)
        Me.txtNotes.TabIndex = 3
        '
        'FrmContactes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(311, 273)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbCates)
        Me.Controls.Add(Me.contactsBtnCancel)
        Me.Controls.Add(Me.contactsBtnOK)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmContactes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtContact As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents contactsBtnOK As Button
    Friend WithEvents contactsBtnCancel As Button
    Friend WithEvents cmbCates As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNotes As TextBox
End Class
