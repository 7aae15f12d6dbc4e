<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatabaseImage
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbContacts = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lstContacts = New System.Windows.Forms.ListView()
        Me.colSno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colContact = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCntcType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCategory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNote = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCdate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnContactsSearch = New System.Windows.Forms.Button()
        Me.txtContactsSearching = New System.Windows.Forms.TextBox()
        Me.rdStatus = New System.Windows.Forms.RadioButton()
        Me.rdCellNote = New System.Windows.Forms.RadioButton()
        Me.rdCateg = New System.Windows.Forms.RadioButton()
        Me.rdName = New System.Windows.Forms.RadioButton()
        Me.rdCellNO = New System.Windows.Forms.RadioButton()
        Me.tbCategories = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lstCategories = New System.Windows.Forms.ListView()
        Me.colCSNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCCategoryName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCCategoryType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCCDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnCateSearch = New System.Windows.Forms.Button()
        Me.txtCategorySearch = New System.Windows.Forms.TextBox()
        Me.rdCateStatus = New System.Windows.Forms.RadioButton()
        Me.rdCategoryType = New System.Windows.Forms.RadioButton()
        Me.rdCategName = New System.Windows.Forms.RadioButton()
        Me.tbMessagesHeaders = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lstMessages = New System.Windows.Forms.ListView()
        Me.colMSno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMCategoryName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMCateCellNO = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMMsgDetls = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMMType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMCategory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMCDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnMessageSearch = New System.Windows.Forms.Button()
        Me.txtMessagesSearch = New System.Windows.Forms.TextBox()
        Me.rdMsgCategory = New System.Windows.Forms.RadioButton()
        Me.rdMsgtype = New System.Windows.Forms.RadioButton()
        Me.rdMsgMessage = New System.Windows.Forms.RadioButton()
        Me.rdMsgCateName = New System.Windows.Forms.RadioButton()
        Me.rdMsgCellNo = New System.Windows.Forms.RadioButton()
        Me.tbRulesForAutoReply = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lstRules = New System.Windows.Forms.ListView()
        Me.colRSno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRKeyWord = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colROperand = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRRuleMsg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRCDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRCategory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnRuleSearch = New System.Windows.Forms.Button()
        Me.txtRuleSearch = New System.Windows.Forms.TextBox()
        Me.rdRuleMsg = New System.Windows.Forms.RadioButton()
        Me.rdRuleOperand = New System.Windows.Forms.RadioButton()
        Me.rdRuleKeyWrd = New System.Windows.Forms.RadioButton()
        Me.rdRuleName = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockedContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XmlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.tbContacts.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbCategories.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tbMessagesHeaders.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tbRulesForAutoReply.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tbContacts)
        Me.TabControl1.Controls.Add(Me.tbCategories)
        Me.TabControl1.Controls.Add(Me.tbMessagesHeaders)
        Me.TabControl1.Controls.Add(Me.tbRulesForAutoReply)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(875, 580)
        Me.TabControl1.TabIndex = 1
        '
        'tbContacts
        '
        Me.tbContacts.AutoScroll = True
        Me.tbContacts.AutoScrollMinSize = New System.Drawing.Size(120, 0)
        Me.tbContacts.Controls.Add(Me.Panel2)
        Me.tbContacts.Controls.Add(Me.Panel1)
        Me.tbContacts.Location = New System.Drawing.Point(4, 22)
        Me.tbContacts.Name = "tbContacts"
        Me.tbContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.tbContacts.Size = New System.Drawing.Size(867, 554)
        Me.tbContacts.TabIndex = 0
        Me.tbContacts.Text = "Contacts"
        Me.tbContacts.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lstContacts)
        Me.Panel2.Location = New System.Drawing.Point(3, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(861, 475)
        Me.Panel2.TabIndex = 1
        '
        'lstContacts
        '
        Me.lstContacts.BackColor = System.Drawing.SystemColors.Window
        Me.lstContacts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSno, Me.colContact, Me.colName, Me.colCntcType, Me.colCategory, Me.colNote, Me.colStatus, Me.colCdate})
        Me.lstContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstContacts.ForeColor = System.Drawing.Color.Black
        Me.lstContacts.FullRowSelect = True
        Me.lstContacts.GridLines = True
        Me.lstContacts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstContacts.HideSelection = False
        Me.lstContacts.Location = New System.Drawing.Point(0, 0)
        Me.lstContacts.MultiSelect = False
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.RightToLeftLayout = True
        Me.lstContacts.Size = New System.Drawing.Size(859, 473)
        Me.lstContacts.TabIndex = 1
        Me.lstContacts.UseCompatibleStateImageBehavior = False
        Me.lstContacts.View = System.Windows.Forms.View.Details
        '
        'colSno
        '
        Me.colSno.Text = "S. No"
        Me.colSno.Width = 40
        '
        'colContact
        '
        Me.colContact.Text = "Cell Number"
        Me.colContact.Width = 200
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 200
        '
        'colCntcType
        '
        Me.colCntcType.Text = "Type"
        '
        'colCategory
        '
        Me.colCategory.Text = "Category"
        Me.colCategory.Width = 150
        '
        'colNote
        '
        Me.colNote.Text = "Cell Note"
        Me.colNote.Width = 150
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 80
        '
        'colCdate
        '
        Me.colCdate.Text = "Created Date"
        Me.colCdate.Width = 150
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnContactsSearch)
        Me.Panel1.Controls.Add(Me.txtContactsSearching)
        Me.Panel1.Controls.Add(Me.rdStatus)
        Me.Panel1.Controls.Add(Me.rdCellNote)
        Me.Panel1.Controls.Add(Me.rdCateg)
        Me.Panel1.Controls.Add(Me.rdName)
        Me.Panel1.Controls.Add(Me.rdCellNO)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(861, 67)
        Me.Panel1.TabIndex = 0
        '
        'btnContactsSearch
        '
        Me.btnContactsSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContactsSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnContactsSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnContactsSearch.ForeColor = System.Drawing.Color.White
        Me.btnContactsSearch.Location = New System.Drawing.Point(430, 25)
        Me.btnContactsSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnContactsSearch.Name = "btnContactsSearch"
        Me.btnContactsSearch.Size = New System.Drawing.Size(77, 27)
        Me.btnContactsSearch.TabIndex = 16
        Me.btnContactsSearch.Text = "Search"
        Me.btnContactsSearch.UseVisualStyleBackColor = False
        '
        'txtContactsSearching
        '
        Me.txtContactsSearching.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactsSearching.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactsSearching.Location = New System.Drawing.Point(513, 26)
        Me.txtContactsSearching.Name = "txtContactsSearching"
        Me.txtContactsSearching.Size = New System.Drawing.Size(342, 24)
        Me.txtContactsSearching.TabIndex = 3
        '
        'rdStatus
        '
        Me.rdStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdStatus.AutoSize = True
        Me.rdStatus.Location = New System.Drawing.Point(429, 3)
        Me.rdStatus.Name = "rdStatus"
        Me.rdStatus.Size = New System.Drawing.Size(70, 17)
        Me.rdStatus.TabIndex = 2
        Me.rdStatus.TabStop = True
        Me.rdStatus.Text = "By Status"
        Me.rdStatus.UseVisualStyleBackColor = True
        '
        'rdCellNote
        '
        Me.rdCellNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCellNote.AutoSize = True
        Me.rdCellNote.Location = New System.Drawing.Point(505, 3)
        Me.rdCellNote.Name = "rdCellNote"
        Me.rdCellNote.Size = New System.Drawing.Size(83, 17)
        Me.rdCellNote.TabIndex = 2
        Me.rdCellNote.TabStop = True
        Me.rdCellNote.Text = "By Cell Note"
        Me.rdCellNote.UseVisualStyleBackColor = True
        '
        'rdCateg
        '
        Me.rdCateg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCateg.AutoSize = True
        Me.rdCateg.Location = New System.Drawing.Point(594, 3)
        Me.rdCateg.Name = "rdCateg"
        Me.rdCateg.Size = New System.Drawing.Size(82, 17)
        Me.rdCateg.TabIndex = 2
        Me.rdCateg.TabStop = True
        Me.rdCateg.Text = "By Category"
        Me.rdCateg.UseVisualStyleBackColor = True
        '
        'rdName
        '
        Me.rdName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdName.AutoSize = True
        Me.rdName.Location = New System.Drawing.Point(682, 3)
        Me.rdName.Name = "rdName"
        Me.rdName.Size = New System.Drawing.Size(68, 17)
        Me.rdName.TabIndex = 2
        Me.rdName.TabStop = True
        Me.rdName.Text = "By Name"
        Me.rdName.UseVisualStyleBackColor = True
        '
        'rdCellNO
        '
        Me.rdCellNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCellNO.AutoSize = True
        Me.rdCellNO.Location = New System.Drawing.Point(758, 3)
        Me.rdCellNO.Name = "rdCellNO"
        Me.rdCellNO.Size = New System.Drawing.Size(97, 17)
        Me.rdCellNO.TabIndex = 2
        Me.rdCellNO.TabStop = True
        Me.rdCellNO.Text = "By Cell Number"
        Me.rdCellNO.UseVisualStyleBackColor = True
        '
        'tbCategories
        '
        Me.tbCategories.Controls.Add(Me.Panel6)
        Me.tbCategories.Controls.Add(Me.Panel3)
        Me.tbCategories.Location = New System.Drawing.Point(4, 22)
        Me.tbCategories.Name = "tbCategories"
        Me.tbCategories.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCategories.Size = New System.Drawing.Size(867, 554)
        Me.tbCategories.TabIndex = 1
        Me.tbCategories.Text = "Categories"
        Me.tbCategories.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lstCategories)
        Me.Panel6.Location = New System.Drawing.Point(3, 76)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(861, 475)
        Me.Panel6.TabIndex = 2
        '
        'lstCategories
        '
        Me.lstCategories.BackColor = System.Drawing.SystemColors.Window
        Me.lstCategories.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstCategories.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCSNo, Me.colCCategoryName, Me.colCCategoryType, Me.colCCDate, Me.colCStatus})
        Me.lstCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCategories.FullRowSelect = True
        Me.lstCategories.GridLines = True
        Me.lstCategories.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstCategories.HideSelection = False
        Me.lstCategories.Location = New System.Drawing.Point(0, 0)
        Me.lstCategories.MultiSelect = False
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.RightToLeftLayout = True
        Me.lstCategories.Size = New System.Drawing.Size(859, 473)
        Me.lstCategories.TabIndex = 1
        Me.lstCategories.UseCompatibleStateImageBehavior = False
        Me.lstCategories.View = System.Windows.Forms.View.Details
        '
        'colCSNo
        '
        Me.colCSNo.Text = "S. No"
        Me.colCSNo.Width = 40
        '
        'colCCategoryName
        '
        Me.colCCategoryName.Text = "Category Name"
        Me.colCCategoryName.Width = 200
        '
        'colCCategoryType
        '
        Me.colCCategoryType.Text = "CategoryType"
        Me.colCCategoryType.Width = 200
        '
        'colCCDate
        '
        Me.colCCDate.Text = "Created Date"
        Me.colCCDate.Width = 150
        '
        'colCStatus
        '
        Me.colCStatus.Text = "Status"
        Me.colCStatus.Width = 80
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnCateSearch)
        Me.Panel3.Controls.Add(Me.txtCategorySearch)
        Me.Panel3.Controls.Add(Me.rdCateStatus)
        Me.Panel3.Controls.Add(Me.rdCategoryType)
        Me.Panel3.Controls.Add(Me.rdCategName)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(861, 67)
        Me.Panel3.TabIndex = 1
        '
        'btnCateSearch
        '
        Me.btnCateSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCateSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCateSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnCateSearch.ForeColor = System.Drawing.Color.White
        Me.btnCateSearch.Location = New System.Drawing.Point(430, 25)
        Me.btnCateSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnCateSearch.Name = "btnCateSearch"
        Me.btnCateSearch.Size = New System.Drawing.Size(77, 27)
        Me.btnCateSearch.TabIndex = 16
        Me.btnCateSearch.Text = "Search"
        Me.btnCateSearch.UseVisualStyleBackColor = False
        '
        'txtCategorySearch
        '
        Me.txtCategorySearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCategorySearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategorySearch.Location = New System.Drawing.Point(513, 26)
        Me.txtCategorySearch.Name = "txtCategorySearch"
        Me.txtCategorySearch.Size = New System.Drawing.Size(342, 21)
        Me.txtCategorySearch.TabIndex = 3
        '
        'rdCateStatus
        '
        Me.rdCateStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCateStatus.AutoSize = True
        Me.rdCateStatus.Location = New System.Drawing.Point(550, 3)
        Me.rdCateStatus.Name = "rdCateStatus"
        Me.rdCateStatus.Size = New System.Drawing.Size(70, 17)
        Me.rdCateStatus.TabIndex = 2
        Me.rdCateStatus.TabStop = True
        Me.rdCateStatus.Text = "By Status"
        Me.rdCateStatus.UseVisualStyleBackColor = True
        '
        'rdCategoryType
        '
        Me.rdCategoryType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCategoryType.AutoSize = True
        Me.rdCategoryType.Location = New System.Drawing.Point(626, 3)
        Me.rdCategoryType.Name = "rdCategoryType"
        Me.rdCategoryType.Size = New System.Drawing.Size(109, 17)
        Me.rdCategoryType.TabIndex = 2
        Me.rdCategoryType.TabStop = True
        Me.rdCategoryType.Text = "By Category Type"
        Me.rdCategoryType.UseVisualStyleBackColor = True
        '
        'rdCategName
        '
        Me.rdCategName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdCategName.AutoSize = True
        Me.rdCategName.Location = New System.Drawing.Point(758, 3)
        Me.rdCategName.Name = "rdCategName"
        Me.rdCategName.Size = New System.Drawing.Size(82, 17)
        Me.rdCategName.TabIndex = 2
        Me.rdCategName.TabStop = True
        Me.rdCategName.Text = "By Category"
        Me.rdCategName.UseVisualStyleBackColor = True
        '
        'tbMessagesHeaders
        '
        Me.tbMessagesHeaders.Controls.Add(Me.Panel7)
        Me.tbMessagesHeaders.Controls.Add(Me.Panel4)
        Me.tbMessagesHeaders.Location = New System.Drawing.Point(4, 22)
        Me.tbMessagesHeaders.Name = "tbMessagesHeaders"
        Me.tbMessagesHeaders.Size = New System.Drawing.Size(867, 554)
        Me.tbMessagesHeaders.TabIndex = 2
        Me.tbMessagesHeaders.Text = "Messages"
        Me.tbMessagesHeaders.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lstMessages)
        Me.Panel7.Location = New System.Drawing.Point(0, 73)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(861, 475)
        Me.Panel7.TabIndex = 2
        '
        'lstMessages
        '
        Me.lstMessages.BackColor = System.Drawing.SystemColors.Window
        Me.lstMessages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstMessages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMSno, Me.colMCategoryName, Me.colMCateCellNO, Me.colMMsgDetls, Me.colMMType, Me.colMCategory, Me.colMCDate, Me.colMStatus})
        Me.lstMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMessages.FullRowSelect = True
        Me.lstMessages.GridLines = True
        Me.lstMessages.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstMessages.HideSelection = False
        Me.lstMessages.Location = New System.Drawing.Point(0, 0)
        Me.lstMessages.MultiSelect = False
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.RightToLeftLayout = True
        Me.lstMessages.Size = New System.Drawing.Size(859, 473)
        Me.lstMessages.TabIndex = 1
        Me.lstMessages.UseCompatibleStateImageBehavior = False
        Me.lstMessages.View = System.Windows.Forms.View.Details
        '
        'colMSno
        '
        Me.colMSno.Text = "S. No"
        Me.colMSno.Width = 40
        '
        'colMCategoryName
        '
        Me.colMCategoryName.Text = "Category Name"
        Me.colMCategoryName.Width = 200
        '
        'colMCateCellNO
        '
        Me.colMCateCellNO.Text = "Category Cell Number"
        Me.colMCateCellNO.Width = 200
        '
        'colMMsgDetls
        '
        Me.colMMsgDetls.Text = "Message Details"
        Me.colMMsgDetls.Width = 350
        '
        'colMMType
        '
        Me.colMMType.Text = "Message Type"
        Me.colMMType.Width = 100
        '
        'colMCategory
        '
        Me.colMCategory.Text = "Massage Category"
        Me.colMCategory.Width = 100
        '
        'colMCDate
        '
        Me.colMCDate.Text = "Created Date"
        Me.colMCDate.Width = 100
        '
        'colMStatus
        '
        Me.colMStatus.Text = "Status"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnMessageSearch)
        Me.Panel4.Controls.Add(Me.txtMessagesSearch)
        Me.Panel4.Controls.Add(Me.rdMsgCategory)
        Me.Panel4.Controls.Add(Me.rdMsgtype)
        Me.Panel4.Controls.Add(Me.rdMsgMessage)
        Me.Panel4.Controls.Add(Me.rdMsgCateName)
        Me.Panel4.Controls.Add(Me.rdMsgCellNo)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(867, 67)
        Me.Panel4.TabIndex = 1
        '
        'btnMessageSearch
        '
        Me.btnMessageSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMessageSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMessageSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnMessageSearch.ForeColor = System.Drawing.Color.White
        Me.btnMessageSearch.Location = New System.Drawing.Point(430, 25)
        Me.btnMessageSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnMessageSearch.Name = "btnMessageSearch"
        Me.btnMessageSearch.Size = New System.Drawing.Size(77, 27)
        Me.btnMessageSearch.TabIndex = 16
        Me.btnMessageSearch.Text = "Search"
        Me.btnMessageSearch.UseVisualStyleBackColor = False
        '
        'txtMessagesSearch
        '
        Me.txtMessagesSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessagesSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessagesSearch.Location = New System.Drawing.Point(513, 26)
        Me.txtMessagesSearch.Name = "txtMessagesSearch"
        Me.txtMessagesSearch.Size = New System.Drawing.Size(342, 21)
        Me.txtMessagesSearch.TabIndex = 3
        '
        'rdMsgCategory
        '
        Me.rdMsgCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdMsgCategory.AutoSize = True
        Me.rdMsgCategory.Location = New System.Drawing.Point(345, 3)
        Me.rdMsgCategory.Name = "rdMsgCategory"
        Me.rdMsgCategory.Size = New System.Drawing.Size(128, 17)
        Me.rdMsgCategory.TabIndex = 2
        Me.rdMsgCategory.TabStop = True
        Me.rdMsgCategory.Text = "By Message Category"
        Me.rdMsgCategory.UseVisualStyleBackColor = True
        '
        'rdMsgtype
        '
        Me.rdMsgtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdMsgtype.AutoSize = True
        Me.rdMsgtype.Location = New System.Drawing.Point(479, 3)
        Me.rdMsgtype.Name = "rdMsgtype"
        Me.rdMsgtype.Size = New System.Drawing.Size(110, 17)
        Me.rdMsgtype.TabIndex = 2
        Me.rdMsgtype.TabStop = True
        Me.rdMsgtype.Text = "By Message Type"
        Me.rdMsgtype.UseVisualStyleBackColor = True
        '
        'rdMsgMessage
        '
        Me.rdMsgMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdMsgMessage.AutoSize = True
        Me.rdMsgMessage.Location = New System.Drawing.Point(595, 3)
        Me.rdMsgMessage.Name = "rdMsgMessage"
        Me.rdMsgMessage.Size = New System.Drawing.Size(83, 17)
        Me.rdMsgMessage.TabIndex = 2
        Me.rdMsgMessage.TabStop = True
        Me.rdMsgMessage.Text = "By Message"
        Me.rdMsgMessage.UseVisualStyleBackColor = True
        '
        'rdMsgCateName
        '
        Me.rdMsgCateName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdMsgCateName.AutoSize = True
        Me.rdMsgCateName.Location = New System.Drawing.Point(684, 3)
        Me.rdMsgCateName.Name = "rdMsgCateName"
        Me.rdMsgCateName.Size = New System.Drawing.Size(68, 17)
        Me.rdMsgCateName.TabIndex = 2
        Me.rdMsgCateName.TabStop = True
        Me.rdMsgCateName.Text = "By Name"
        Me.rdMsgCateName.UseVisualStyleBackColor = True
        '
        'rdMsgCellNo
        '
        Me.rdMsgCellNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdMsgCellNo.AutoSize = True
        Me.rdMsgCellNo.Location = New System.Drawing.Point(758, 3)
        Me.rdMsgCellNo.Name = "rdMsgCellNo"
        Me.rdMsgCellNo.Size = New System.Drawing.Size(97, 17)
        Me.rdMsgCellNo.TabIndex = 2
        Me.rdMsgCellNo.TabStop = True
        Me.rdMsgCellNo.Text = "By Cell Number"
        Me.rdMsgCellNo.UseVisualStyleBackColor = True
        '
        'tbRulesForAutoReply
        '
        Me.tbRulesForAutoReply.Controls.Add(Me.Panel8)
        Me.tbRulesForAutoReply.Controls.Add(Me.Panel5)
        Me.tbRulesForAutoReply.Location = New System.Drawing.Point(4, 22)
        Me.tbRulesForAutoReply.Name = "tbRulesForAutoReply"
        Me.tbRulesForAutoReply.Size = New System.Drawing.Size(867, 554)
        Me.tbRulesForAutoReply.TabIndex = 3
        Me.tbRulesForAutoReply.Text = "Auto Reply Rules"
        Me.tbRulesForAutoReply.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.lstRules)
        Me.Panel8.Location = New System.Drawing.Point(0, 73)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(861, 475)
        Me.Panel8.TabIndex = 2
        '
        'lstRules
        '
        Me.lstRules.BackColor = System.Drawing.SystemColors.Window
        Me.lstRules.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstRules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRSno, Me.colRName, Me.colRKeyWord, Me.colROperand, Me.colRStatus, Me.colRRuleMsg, Me.colRCDate, Me.colRCategory})
        Me.lstRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstRules.FullRowSelect = True
        Me.lstRules.GridLines = True
        Me.lstRules.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstRules.HideSelection = False
        Me.lstRules.Location = New System.Drawing.Point(0, 0)
        Me.lstRules.MultiSelect = False
        Me.lstRules.Name = "lstRules"
        Me.lstRules.RightToLeftLayout = True
        Me.lstRules.Size = New System.Drawing.Size(859, 473)
        Me.lstRules.TabIndex = 1
        Me.lstRules.UseCompatibleStateImageBehavior = False
        Me.lstRules.View = System.Windows.Forms.View.Details
        '
        'colRSno
        '
        Me.colRSno.Text = "S. No"
        Me.colRSno.Width = 40
        '
        'colRName
        '
        Me.colRName.Text = "Rule Name"
        Me.colRName.Width = 200
        '
        'colRKeyWord
        '
        Me.colRKeyWord.Text = "Key Word"
        Me.colRKeyWord.Width = 100
        '
        'colROperand
        '
        Me.colROperand.Text = "Operand"
        '
        'colRStatus
        '
        Me.colRStatus.Text = "Status"
        '
        'colRRuleMsg
        '
        Me.colRRuleMsg.Text = "Rule Message"
        Me.colRRuleMsg.Width = 350
        '
        'colRCDate
        '
        Me.colRCDate.Text = "Created Date"
        Me.colRCDate.Width = 100
        '
        'colRCategory
        '
        Me.colRCategory.Text = "Category"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.btnRuleSearch)
        Me.Panel5.Controls.Add(Me.txtRuleSearch)
        Me.Panel5.Controls.Add(Me.rdRuleMsg)
        Me.Panel5.Controls.Add(Me.rdRuleOperand)
        Me.Panel5.Controls.Add(Me.rdRuleKeyWrd)
        Me.Panel5.Controls.Add(Me.rdRuleName)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(867, 67)
        Me.Panel5.TabIndex = 1
        '
        'btnRuleSearch
        '
        Me.btnRuleSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRuleSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRuleSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.btnRuleSearch.ForeColor = System.Drawing.Color.White
        Me.btnRuleSearch.Location = New System.Drawing.Point(430, 25)
        Me.btnRuleSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnRuleSearch.Name = "btnRuleSearch"
        Me.btnRuleSearch.Size = New System.Drawing.Size(77, 27)
        Me.btnRuleSearch.TabIndex = 16
        Me.btnRuleSearch.Text = "Search"
        Me.btnRuleSearch.UseVisualStyleBackColor = False
        '
        'txtRuleSearch
        '
        Me.txtRuleSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRuleSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRuleSearch.Location = New System.Drawing.Point(513, 26)
        Me.txtRuleSearch.Name = "txtRuleSearch"
        Me.txtRuleSearch.Size = New System.Drawing.Size(342, 21)
        Me.txtRuleSearch.TabIndex = 3
        '
        'rdRuleMsg
        '
        Me.rdRuleMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdRuleMsg.AutoSize = True
        Me.rdRuleMsg.Location = New System.Drawing.Point(489, 3)
        Me.rdRuleMsg.Name = "rdRuleMsg"
        Me.rdRuleMsg.Size = New System.Drawing.Size(83, 17)
        Me.rdRuleMsg.TabIndex = 2
        Me.rdRuleMsg.TabStop = True
        Me.rdRuleMsg.Text = "By Message"
        Me.rdRuleMsg.UseVisualStyleBackColor = True
        '
        'rdRuleOperand
        '
        Me.rdRuleOperand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdRuleOperand.AutoSize = True
        Me.rdRuleOperand.Location = New System.Drawing.Point(578, 3)
        Me.rdRuleOperand.Name = "rdRuleOperand"
        Me.rdRuleOperand.Size = New System.Drawing.Size(81, 17)
        Me.rdRuleOperand.TabIndex = 2
        Me.rdRuleOperand.TabStop = True
        Me.rdRuleOperand.Text = "By Operand"
        Me.rdRuleOperand.UseVisualStyleBackColor = True
        '
        'rdRuleKeyWrd
        '
        Me.rdRuleKeyWrd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdRuleKeyWrd.AutoSize = True
        Me.rdRuleKeyWrd.Location = New System.Drawing.Point(665, 2)
        Me.rdRuleKeyWrd.Name = "rdRuleKeyWrd"
        Me.rdRuleKeyWrd.Size = New System.Drawing.Size(87, 17)
        Me.rdRuleKeyWrd.TabIndex = 2
        Me.rdRuleKeyWrd.TabStop = True
        Me.rdRuleKeyWrd.Text = "By Key Word"
        Me.rdRuleKeyWrd.UseVisualStyleBackColor = True
        '
        'rdRuleName
        '
        Me.rdRuleName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdRuleName.AutoSize = True
        Me.rdRuleName.Location = New System.Drawing.Point(758, 3)
        Me.rdRuleName.Name = "rdRuleName"
        Me.rdRuleName.Size = New System.Drawing.Size(93, 17)
        Me.rdRuleName.TabIndex = 2
        Me.rdRuleName.TabStop = True
        Me.rdRuleName.Text = "By Rule Name"
        Me.rdRuleName.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactsToolStripMenuItem, Me.ExportToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(875, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ContactsToolStripMenuItem
        '
        Me.ContactsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewToolStripMenuItem, Me.ClearListToolStripMenuItem, Me.ToolStripMenuItem1, Me.AllContactsToolStripMenuItem, Me.BlockedContactsToolStripMenuItem})
        Me.ContactsToolStripMenuItem.Name = "ContactsToolStripMenuItem"
        Me.ContactsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ContactsToolStripMenuItem.Text = "אנשי קשר"
        '
        'AddNewToolStripMenuItem
        '
        Me.AddNewToolStripMenuItem.Name = "AddNewToolStripMenuItem"
        Me.AddNewToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AddNewToolStripMenuItem.Text = "הוספת חדש"
        '
        'ClearListToolStripMenuItem
        '
        Me.ClearListToolStripMenuItem.Name = "ClearListToolStripMenuItem"
        Me.ClearListToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ClearListToolStripMenuItem.Text = "ניקוי רשימה"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(164, 6)
        '
        'AllContactsToolStripMenuItem
        '
        Me.AllContactsToolStripMenuItem.Name = "AllContactsToolStripMenuItem"
        Me.AllContactsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AllContactsToolStripMenuItem.Text = "כל אנשי הקשר"
        '
        'BlockedContactsToolStripMenuItem
        '
        Me.BlockedContactsToolStripMenuItem.Name = "BlockedContactsToolStripMenuItem"
        Me.BlockedContactsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.BlockedContactsToolStripMenuItem.Text = "אנשי קשר חסומים"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XmlToolStripMenuItem, Me.ExcelToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ExportToolStripMenuItem.Text = "ייצוא"
        '
        'XmlToolStripMenuItem
        '
        Me.XmlToolStripMenuItem.Name = "XmlToolStripMenuItem"
        Me.XmlToolStripMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.XmlToolStripMenuItem.Text = "Exml"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(101, 22)
        Me.ExcelToolStripMenuItem.Text = "Excel"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ExitToolStripMenuItem.Text = "יציאה"
        '
        'FrmDatabaseImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(875, 607)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmDatabaseImage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Image"
        Me.TabControl1.ResumeLayout(False)
        Me.tbContacts.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbCategories.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tbMessagesHeaders.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tbRulesForAutoReply.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbContacts As System.Windows.Forms.TabPage
    Friend WithEvents tbCategories As System.Windows.Forms.TabPage
    Friend WithEvents tbMessagesHeaders As System.Windows.Forms.TabPage
    Friend WithEvents tbRulesForAutoReply As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lstContacts As System.Windows.Forms.ListView
    Friend WithEvents colSno As System.Windows.Forms.ColumnHeader
    Friend WithEvents colContact As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNote As System.Windows.Forms.ColumnHeader
    Friend WithEvents colStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCdate As System.Windows.Forms.ColumnHeader
    Friend WithEvents rdStatus As System.Windows.Forms.RadioButton
    Friend WithEvents rdCellNote As System.Windows.Forms.RadioButton
    Friend WithEvents rdCateg As System.Windows.Forms.RadioButton
    Friend WithEvents rdName As System.Windows.Forms.RadioButton
    Friend WithEvents rdCellNO As System.Windows.Forms.RadioButton
    Friend WithEvents txtContactsSearching As System.Windows.Forms.TextBox
    Friend WithEvents btnContactsSearch As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnCateSearch As System.Windows.Forms.Button
    Friend WithEvents txtCategorySearch As System.Windows.Forms.TextBox
    Friend WithEvents rdCateStatus As System.Windows.Forms.RadioButton
    Friend WithEvents rdCategoryType As System.Windows.Forms.RadioButton
    Friend WithEvents rdCategName As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnMessageSearch As System.Windows.Forms.Button
    Friend WithEvents txtMessagesSearch As System.Windows.Forms.TextBox
    Friend WithEvents rdMsgCategory As System.Windows.Forms.RadioButton
    Friend WithEvents rdMsgtype As System.Windows.Forms.RadioButton
    Friend WithEvents rdMsgMessage As System.Windows.Forms.RadioButton
    Friend WithEvents rdMsgCateName As System.Windows.Forms.RadioButton
    Friend WithEvents rdMsgCellNo As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnRuleSearch As System.Windows.Forms.Button
    Friend WithEvents txtRuleSearch As System.Windows.Forms.TextBox
    Friend WithEvents rdRuleMsg As System.Windows.Forms.RadioButton
    Friend WithEvents rdRuleOperand As System.Windows.Forms.RadioButton
    Friend WithEvents rdRuleKeyWrd As System.Windows.Forms.RadioButton
    Friend WithEvents rdRuleName As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lstCategories As System.Windows.Forms.ListView
    Friend WithEvents colCSNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCCategoryName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCCategoryType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCCDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lstMessages As System.Windows.Forms.ListView
    Friend WithEvents colMCategoryName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMCateCellNO As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMMsgDetls As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMMType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMCDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lstRules As System.Windows.Forms.ListView
    Friend WithEvents colRSno As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRKeyWord As System.Windows.Forms.ColumnHeader
    Friend WithEvents colROperand As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRRuleMsg As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRCDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMSno As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockedContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XmlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colCntcType As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
