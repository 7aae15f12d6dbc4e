<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContactCateChange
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRemAll = New System.Windows.Forms.Button()
        Me.btnAddAll = New System.Windows.Forms.Button()
        Me.btnRemSingle = New System.Windows.Forms.Button()
        Me.btnAddSingle = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tvSavingCate = New System.Windows.Forms.TreeView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tvSource = New System.Windows.Forms.TreeView()
        Me.lstContacts = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.rdContacts = New System.Windows.Forms.RadioButton()
        Me.rdName = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnRemAll)
        Me.Panel1.Controls.Add(Me.btnAddAll)
        Me.Panel1.Controls.Add(Me.btnRemSingle)
        Me.Panel1.Controls.Add(Me.btnAddSingle)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 385)
        Me.Panel1.TabIndex = 0
        '
        'btnRemAll
        '
        Me.btnRemAll.BackColor = System.Drawing.Color.Red
        Me.btnRemAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemAll.ForeColor = System.Drawing.Color.White
        Me.btnRemAll.Location = New System.Drawing.Point(214, 231)
        Me.btnRemAll.Name = "btnRemAll"
        Me.btnRemAll.Size = New System.Drawing.Size(48, 23)
        Me.btnRemAll.TabIndex = 1
        Me.btnRemAll.Text = ">>"
        Me.btnRemAll.UseVisualStyleBackColor = False
        '
        'btnAddAll
        '
        Me.btnAddAll.BackColor = System.Drawing.Color.Green
        Me.btnAddAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAll.ForeColor = System.Drawing.Color.White
        Me.btnAddAll.Location = New System.Drawing.Point(214, 202)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(48, 23)
        Me.btnAddAll.TabIndex = 1
        Me.btnAddAll.Text = "<<"
        Me.btnAddAll.UseVisualStyleBackColor = False
        '
        'btnRemSingle
        '
        Me.btnRemSingle.BackColor = System.Drawing.Color.Red
        Me.btnRemSingle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemSingle.ForeColor = System.Drawing.Color.White
        Me.btnRemSingle.Location = New System.Drawing.Point(214, 173)
        Me.btnRemSingle.Name = "btnRemSingle"
        Me.btnRemSingle.Size = New System.Drawing.Size(48, 23)
        Me.btnRemSingle.TabIndex = 1
        Me.btnRemSingle.Text = ">"
        Me.btnRemSingle.UseVisualStyleBackColor = False
        '
        'btnAddSingle
        '
        Me.btnAddSingle.BackColor = System.Drawing.Color.Green
        Me.btnAddSingle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSingle.ForeColor = System.Drawing.Color.White
        Me.btnAddSingle.Location = New System.Drawing.Point(214, 144)
        Me.btnAddSingle.Name = "btnAddSingle"
        Me.btnAddSingle.Size = New System.Drawing.Size(48, 23)
        Me.btnAddSingle.TabIndex = 1
        Me.btnAddSingle.Text = "<"
        Me.btnAddSingle.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.tvSavingCate)
        Me.Panel3.Location = New System.Drawing.Point(268, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(204, 373)
        Me.Panel3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(204, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "קטגוריית יעד"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tvSavingCate
        '
        Me.tvSavingCate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tvSavingCate.Location = New System.Drawing.Point(0, 26)
        Me.tvSavingCate.Name = "tvSavingCate"
        Me.tvSavingCate.Size = New System.Drawing.Size(204, 347)
        Me.tvSavingCate.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.tvSource)
        Me.Panel2.Location = New System.Drawing.Point(4, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(204, 373)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "כל הרשימות"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tvSource
        '
        Me.tvSource.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tvSource.Location = New System.Drawing.Point(0, 26)
        Me.tvSource.Name = "tvSource"
        Me.tvSource.Size = New System.Drawing.Size(204, 347)
        Me.tvSource.TabIndex = 1
        '
        'lstContacts
        '
        Me.lstContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstContacts.BackColor = System.Drawing.Color.White
        Me.lstContacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstContacts.CheckBoxes = True
        Me.lstContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstContacts.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lstContacts.FullRowSelect = True
        Me.lstContacts.GridLines = True
        Me.lstContacts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstContacts.HideSelection = False
        Me.lstContacts.Location = New System.Drawing.Point(0, 114)
        Me.lstContacts.MultiSelect = False
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.RightToLeftLayout = True
        Me.lstContacts.Size = New System.Drawing.Size(284, 310)
        Me.lstContacts.TabIndex = 1
        Me.lstContacts.UseCompatibleStateImageBehavior = False
        Me.lstContacts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "שם"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "מספר"
        Me.ColumnHeader2.Width = 130
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtSearch)
        Me.Panel4.Controls.Add(Me.rdContacts)
        Me.Panel4.Controls.Add(Me.rdName)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.cmbCategory)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lstContacts)
        Me.Panel4.Location = New System.Drawing.Point(502, 12)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(286, 426)
        Me.Panel4.TabIndex = 2
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(3, 87)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(278, 21)
        Me.txtSearch.TabIndex = 7
        '
        'rdContacts
        '
        Me.rdContacts.Location = New System.Drawing.Point(7, 68)
        Me.rdContacts.Name = "rdContacts"
        Me.rdContacts.Size = New System.Drawing.Size(141, 17)
        Me.rdContacts.TabIndex = 6
        Me.rdContacts.TabStop = True
        Me.rdContacts.Text = "חיפוש לפי מספר"
        Me.rdContacts.UseVisualStyleBackColor = True
        '
        'rdName
        '
        Me.rdName.Location = New System.Drawing.Point(154, 68)
        Me.rdName.Name = "rdName"
        Me.rdName.Size = New System.Drawing.Size(120, 17)
        Me.rdName.TabIndex = 6
        Me.rdName.TabStop = True
        Me.rdName.Text = "חיפוש לפי שם"
        Me.rdName.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.Label4.Location = New System.Drawing.Point(102, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "בחירת רשימה"
        '
        'cmbCategory
        '
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(3, 44)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(278, 21)
        Me.cmbCategory.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(284, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "ניהול אנשי קשר ברשימות" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(210, 406)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(145, 34)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "ביטול"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Green
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(12, 406)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(192, 34)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "שליחה לרשימה החדשה"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'FrmContactCateChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 450)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmContactCateChange"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tvSource As System.Windows.Forms.TreeView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tvSavingCate As System.Windows.Forms.TreeView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRemAll As System.Windows.Forms.Button
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
    Friend WithEvents btnRemSingle As System.Windows.Forms.Button
    Friend WithEvents btnAddSingle As System.Windows.Forms.Button
    Friend WithEvents lstContacts As System.Windows.Forms.ListView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents rdContacts As System.Windows.Forms.RadioButton
    Friend WithEvents rdName As System.Windows.Forms.RadioButton
End Class
