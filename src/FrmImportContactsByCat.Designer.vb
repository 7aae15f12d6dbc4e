<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImportContactsByCat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.contactsBtnOK = New System.Windows.Forms.Button()
        Me.contactsBtnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'contactsBtnOK
        '
        Me.contactsBtnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.contactsBtnOK.Location = New System.Drawing.Point(302, 69)
        Me.contactsBtnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.contactsBtnOK.Name = "contactsBtnOK"
        Me.contactsBtnOK.Size = New System.Drawing.Size(75, 30)
        Me.contactsBtnOK.TabIndex = 9
        Me.contactsBtnOK.Text = "אישור"
        Me.contactsBtnOK.UseVisualStyleBackColor = False
        '
        'contactsBtnCancel
        '
        Me.contactsBtnCancel.BackColor = System.Drawing.Color.Red
        Me.contactsBtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.contactsBtnCancel.Location = New System.Drawing.Point(221, 69)
        Me.contactsBtnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.contactsBtnCancel.Name = "contactsBtnCancel"
        Me.contactsBtnCancel.Size = New System.Drawing.Size(75, 30)
        Me.contactsBtnCancel.TabIndex = 10
        Me.contactsBtnCancel.Text = "ביטול"
        Me.contactsBtnCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "בחירת רשימה "
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(128, 23)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(249, 25)
        Me.ComboBox1.TabIndex = 12
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(55, 76)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(33, 16)
        Me.lblType.TabIndex = 11
        Me.lblType.Text = "type"
        Me.lblType.Visible = False
        '
        'FrmImportContactsByCat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(389, 112)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.contactsBtnCancel)
        Me.Controls.Add(Me.contactsBtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmImportContactsByCat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "בחירת רשימה"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents contactsBtnOK As System.Windows.Forms.Button
    Friend WithEvents contactsBtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Public WithEvents ComboBox1 As ComboBox
    Public WithEvents lblType As Label
End Class
