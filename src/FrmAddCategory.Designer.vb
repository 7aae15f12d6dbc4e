<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAddCategory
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
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.contactsBtnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblCateType = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblKeyWord = New System.Windows.Forms.Label()
        Me.txtKeyWord = New System.Windows.Forms.TextBox()
        Me.chkRemovalContact = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstCate = New System.Windows.Forms.ListView()
        Me.colID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDelete.BackColor = System.Drawing.Color.Red
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDelete.Location = New System.Drawing.Point(133, 150)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(164, 37)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "ביטול"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'contactsBtnOK
        '
        Me.contactsBtnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.contactsBtnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.contactsBtnOK.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.contactsBtnOK.Location = New System.Drawing.Point(327, 150)
        Me.contactsBtnOK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.contactsBtnOK.Name = "contactsBtnOK"
        Me.contactsBtnOK.Size = New System.Drawing.Size(183, 37)
        Me.contactsBtnOK.TabIndex = 11
        Me.contactsBtnOK.Text = "אישור"
        Me.contactsBtnOK.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(369, 63)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Category Name :"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(305, 86)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(207, 22)
        Me.TextBox1.TabIndex = 14
        '
        'lblCateType
        '
        Me.lblCateType.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCateType.AutoSize = True
        Me.lblCateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCateType.Location = New System.Drawing.Point(57, 159)
        Me.lblCateType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCateType.Name = "lblCateType"
        Me.lblCateType.Size = New System.Drawing.Size(39, 16)
        Me.lblCateType.TabIndex = 13
        Me.lblCateType.Text = "Type"
        Me.lblCateType.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.lblKeyWord)
        Me.GroupBox1.Controls.Add(Me.txtKeyWord)
        Me.GroupBox1.Controls.Add(Me.chkRemovalContact)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.contactsBtnOK)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblCateType)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(539, 196)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'lblKeyWord
        '
        Me.lblKeyWord.AutoSize = True
        Me.lblKeyWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeyWord.Location = New System.Drawing.Point(145, 63)
        Me.lblKeyWord.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblKeyWord.Name = "lblKeyWord"
        Me.lblKeyWord.Size = New System.Drawing.Size(108, 16)
        Me.lblKeyWord.TabIndex = 18
        Me.lblKeyWord.Text = "Category Name :"
        '
        'txtKeyWord
        '
        Me.txtKeyWord.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtKeyWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyWord.Location = New System.Drawing.Point(89, 86)
        Me.txtKeyWord.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtKeyWord.Name = "txtKeyWord"
        Me.txtKeyWord.Size = New System.Drawing.Size(207, 22)
        Me.txtKeyWord.TabIndex = 17
        '
        'chkRemovalContact
        '
        Me.chkRemovalContact.AutoSize = True
        Me.chkRemovalContact.Location = New System.Drawing.Point(167, 121)
        Me.chkRemovalContact.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkRemovalContact.Name = "chkRemovalContact"
        Me.chkRemovalContact.Size = New System.Drawing.Size(282, 20)
        Me.chkRemovalContact.TabIndex = 16
        Me.chkRemovalContact.Text = "סמנו כדי להגדיר את שם הרשימה כמילת הסרה"
        Me.chkRemovalContact.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(531, 18)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "לכל רשימה ניתן לבחור מילה להרשמה אוטומטית אליה (לא חובה)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox2.Controls.Add(Me.lstCate)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 218)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(539, 255)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Details"
        '
        'lstCate
        '
        Me.lstCate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lstCate.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName, Me.ColumnHeader1, Me.colType, Me.colDate})
        Me.lstCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCate.FullRowSelect = True
        Me.lstCate.GridLines = True
        Me.lstCate.HideSelection = False
        Me.lstCate.Location = New System.Drawing.Point(4, 19)
        Me.lstCate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstCate.MultiSelect = False
        Me.lstCate.Name = "lstCate"
        Me.lstCate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstCate.RightToLeftLayout = True
        Me.lstCate.Size = New System.Drawing.Size(531, 232)
        Me.lstCate.TabIndex = 0
        Me.lstCate.UseCompatibleStateImageBehavior = False
        Me.lstCate.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "ID"
        Me.colID.Width = 0
        '
        'colName
        '
        Me.colName.Text = "שם"
        Me.colName.Width = 150
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "מילת מפתח"
        Me.ColumnHeader1.Width = 90
        '
        'colDate
        '
        Me.colDate.Text = "תאריך"
        Me.colDate.Width = 100
        '
        'colType
        '
        Me.colType.Text = "סוג"
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnClose.Location = New System.Drawing.Point(451, 482)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 37)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'FrmAddCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 535)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmAddCategory"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents contactsBtnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents lblCateType As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstCate As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkRemovalContact As System.Windows.Forms.CheckBox
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblKeyWord As Label
    Friend WithEvents txtKeyWord As TextBox
    Friend WithEvents ColumnHeader1 As ColumnHeader
End Class
