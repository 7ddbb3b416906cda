<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblLoggedInAs = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ContactSearch = New System.Windows.Forms.TabPage()
        Me.cmdAllContactFields = New System.Windows.Forms.Button()
        Me.cboSearchField = New System.Windows.Forms.ComboBox()
        Me.txtContactSearch = New System.Windows.Forms.TextBox()
        Me.cmdBillTo = New System.Windows.Forms.Button()
        Me.cmdShip = New System.Windows.Forms.Button()
        Me.cmdSoldTo = New System.Windows.Forms.Button()
        Me.DataGridContacts = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Settings = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdRefreshFromLansaTro = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboDefaultOppOwner = New System.Windows.Forms.ComboBox()
        Me.cmdCancelSave = New System.Windows.Forms.Button()
        Me.txtaction = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.cmdSaveLoginDetails = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Opportunity = New System.Windows.Forms.TabPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtOppProbability = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtOppSource = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtOppNotes = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtOppFollowup = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtOppCompanyID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtOppEmail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOppPhone = New System.Windows.Forms.TextBox()
        Me.lblOppContact = New System.Windows.Forms.Label()
        Me.txtOppContact = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOppCompany = New System.Windows.Forms.TextBox()
        Me.dtCloseDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdSaveOpp = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboOwner = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOppTitle = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOppID = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ContactSearch.SuspendLayout()
        CType(Me.DataGridContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Settings.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Opportunity.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.lblLoggedInAs)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 28)
        Me.Panel1.TabIndex = 14
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(568, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1, 0)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblLoggedInAs
        '
        Me.lblLoggedInAs.AutoSize = True
        Me.lblLoggedInAs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblLoggedInAs.Location = New System.Drawing.Point(8, 8)
        Me.lblLoggedInAs.Name = "lblLoggedInAs"
        Me.lblLoggedInAs.Size = New System.Drawing.Size(60, 13)
        Me.lblLoggedInAs.TabIndex = 21
        Me.lblLoggedInAs.Text = "User Name"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.Image = My.Resources.Resources.gear
        Me.Button4.Location = New System.Drawing.Point(699, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(38, 28)
        Me.Button4.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button4, "Settings and Configuration")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.ContactSearch)
        Me.TabControl1.Controls.Add(Me.Settings)
        Me.TabControl1.Controls.Add(Me.Opportunity)
        Me.TabControl1.Location = New System.Drawing.Point(7, 108)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(734, 383)
        Me.TabControl1.TabIndex = 20
        '
        'ContactSearch
        '
        Me.ContactSearch.Controls.Add(Me.cmdAllContactFields)
        Me.ContactSearch.Controls.Add(Me.cboSearchField)
        Me.ContactSearch.Controls.Add(Me.txtContactSearch)
        Me.ContactSearch.Controls.Add(Me.cmdBillTo)
        Me.ContactSearch.Controls.Add(Me.cmdShip)
        Me.ContactSearch.Controls.Add(Me.cmdSoldTo)
        Me.ContactSearch.Controls.Add(Me.DataGridContacts)
        Me.ContactSearch.Controls.Add(Me.Button1)
        Me.ContactSearch.Location = New System.Drawing.Point(4, 4)
        Me.ContactSearch.Name = "ContactSearch"
        Me.ContactSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.ContactSearch.Size = New System.Drawing.Size(726, 357)
        Me.ContactSearch.TabIndex = 1
        Me.ContactSearch.Text = "Contact Search"
        Me.ContactSearch.UseVisualStyleBackColor = True
        '
        'cmdAllContactFields
        '
        Me.cmdAllContactFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAllContactFields.Location = New System.Drawing.Point(514, 317)
        Me.cmdAllContactFields.Name = "cmdAllContactFields"
        Me.cmdAllContactFields.Size = New System.Drawing.Size(163, 34)
        Me.cmdAllContactFields.TabIndex = 21
        Me.cmdAllContactFields.Text = "[ALL]"
        Me.cmdAllContactFields.UseVisualStyleBackColor = True
        '
        'cboSearchField
        '
        Me.cboSearchField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchField.FormattingEnabled = True
        Me.cboSearchField.Items.AddRange(New Object() {"Company", "Name"})
        Me.cboSearchField.Location = New System.Drawing.Point(7, 13)
        Me.cboSearchField.Name = "cboSearchField"
        Me.cboSearchField.Size = New System.Drawing.Size(73, 21)
        Me.cboSearchField.TabIndex = 20
        '
        'txtContactSearch
        '
        Me.txtContactSearch.Location = New System.Drawing.Point(86, 14)
        Me.txtContactSearch.Name = "txtContactSearch"
        Me.txtContactSearch.Size = New System.Drawing.Size(211, 20)
        Me.txtContactSearch.TabIndex = 19
        '
        'cmdBillTo
        '
        Me.cmdBillTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBillTo.Location = New System.Drawing.Point(345, 317)
        Me.cmdBillTo.Name = "cmdBillTo"
        Me.cmdBillTo.Size = New System.Drawing.Size(163, 34)
        Me.cmdBillTo.TabIndex = 18
        Me.cmdBillTo.Text = "Bill To"
        Me.cmdBillTo.UseVisualStyleBackColor = True
        '
        'cmdShip
        '
        Me.cmdShip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdShip.Location = New System.Drawing.Point(176, 317)
        Me.cmdShip.Name = "cmdShip"
        Me.cmdShip.Size = New System.Drawing.Size(163, 34)
        Me.cmdShip.TabIndex = 17
        Me.cmdShip.Text = "Ship To"
        Me.cmdShip.UseVisualStyleBackColor = True
        '
        'cmdSoldTo
        '
        Me.cmdSoldTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSoldTo.Location = New System.Drawing.Point(7, 317)
        Me.cmdSoldTo.Name = "cmdSoldTo"
        Me.cmdSoldTo.Size = New System.Drawing.Size(163, 34)
        Me.cmdSoldTo.TabIndex = 16
        Me.cmdSoldTo.Text = "Sold To"
        Me.cmdSoldTo.UseVisualStyleBackColor = True
        '
        'DataGridContacts
        '
        Me.DataGridContacts.AllowUserToAddRows = False
        Me.DataGridContacts.AllowUserToDeleteRows = False
        Me.DataGridContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridContacts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridContacts.Location = New System.Drawing.Point(7, 40)
        Me.DataGridContacts.MultiSelect = False
        Me.DataGridContacts.Name = "DataGridContacts"
        Me.DataGridContacts.ReadOnly = True
        Me.DataGridContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridContacts.ShowEditingIcon = False
        Me.DataGridContacts.Size = New System.Drawing.Size(713, 271)
        Me.DataGridContacts.TabIndex = 15
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(303, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 21)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.Button1, "Search LansaTro for a contact")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.Settings.Controls.Add(Me.PictureBox2)
        Me.Settings.Controls.Add(Me.GroupBox3)
        Me.Settings.Controls.Add(Me.cmdCancelSave)
        Me.Settings.Controls.Add(Me.txtaction)
        Me.Settings.Controls.Add(Me.GroupBox1)
        Me.Settings.Controls.Add(Me.cmdSaveLoginDetails)
        Me.Settings.Controls.Add(Me.cmdExit)
        Me.Settings.Location = New System.Drawing.Point(4, 4)
        Me.Settings.Name = "Settings"
        Me.Settings.Padding = New System.Windows.Forms.Padding(3)
        Me.Settings.Size = New System.Drawing.Size(726, 357)
        Me.Settings.TabIndex = 0
        Me.Settings.Text = "Settings"
        Me.Settings.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Image = My.Resources.Resources.Settings
        Me.PictureBox2.InitialImage = My.Resources.Resources.Settings
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(251, 240)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdRefreshFromLansaTro)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.cboDefaultOppOwner)
        Me.GroupBox3.Location = New System.Drawing.Point(259, 126)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(301, 58)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Defaults"
        '
        'cmdRefreshFromLansaTro
        '
        Me.cmdRefreshFromLansaTro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRefreshFromLansaTro.BackColor = System.Drawing.SystemColors.Window
        Me.cmdRefreshFromLansaTro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefreshFromLansaTro.ForeColor = System.Drawing.SystemColors.Window
        Me.cmdRefreshFromLansaTro.Image = My.Resources.Resources.Refresh1
        Me.cmdRefreshFromLansaTro.Location = New System.Drawing.Point(249, 17)
        Me.cmdRefreshFromLansaTro.Name = "cmdRefreshFromLansaTro"
        Me.cmdRefreshFromLansaTro.Size = New System.Drawing.Size(38, 28)
        Me.cmdRefreshFromLansaTro.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cmdRefreshFromLansaTro, "Refresh Data from LansaTro")
        Me.cmdRefreshFromLansaTro.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Opportunity Owner"
        '
        'cboDefaultOppOwner
        '
        Me.cboDefaultOppOwner.FormattingEnabled = True
        Me.cboDefaultOppOwner.Location = New System.Drawing.Point(108, 24)
        Me.cboDefaultOppOwner.Name = "cboDefaultOppOwner"
        Me.cboDefaultOppOwner.Size = New System.Drawing.Size(113, 21)
        Me.cboDefaultOppOwner.TabIndex = 15
        '
        'cmdCancelSave
        '
        Me.cmdCancelSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelSave.Location = New System.Drawing.Point(638, 321)
        Me.cmdCancelSave.Name = "cmdCancelSave"
        Me.cmdCancelSave.Size = New System.Drawing.Size(82, 30)
        Me.cmdCancelSave.TabIndex = 11
        Me.cmdCancelSave.Text = "Cancel"
        Me.cmdCancelSave.UseVisualStyleBackColor = True
        '
        'txtaction
        '
        Me.txtaction.Location = New System.Drawing.Point(613, 6)
        Me.txtaction.Name = "txtaction"
        Me.txtaction.Size = New System.Drawing.Size(107, 20)
        Me.txtaction.TabIndex = 10
        Me.txtaction.Text = "list-contacts"
        Me.txtaction.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtURL)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Location = New System.Drawing.Point(260, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 114)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "LansaTro Login"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "URL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "User Name"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(76, 71)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(211, 20)
        Me.txtURL.TabIndex = 8
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(76, 45)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(211, 20)
        Me.txtPassword.TabIndex = 7
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(76, 19)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(211, 20)
        Me.txtUser.TabIndex = 6
        '
        'cmdSaveLoginDetails
        '
        Me.cmdSaveLoginDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveLoginDetails.Location = New System.Drawing.Point(550, 321)
        Me.cmdSaveLoginDetails.Name = "cmdSaveLoginDetails"
        Me.cmdSaveLoginDetails.Size = New System.Drawing.Size(82, 30)
        Me.cmdSaveLoginDetails.TabIndex = 10
        Me.cmdSaveLoginDetails.Text = "Save"
        Me.cmdSaveLoginDetails.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdExit.Image = My.Resources.Resources.MiseEnVeille
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.Location = New System.Drawing.Point(6, 312)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(124, 39)
        Me.cmdExit.TabIndex = 12
        Me.cmdExit.Text = "Exit Application"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdExit, "Exit Application")
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Opportunity
        '
        Me.Opportunity.Controls.Add(Me.PictureBox3)
        Me.Opportunity.Controls.Add(Me.Label17)
        Me.Opportunity.Controls.Add(Me.txtOppProbability)
        Me.Opportunity.Controls.Add(Me.Label16)
        Me.Opportunity.Controls.Add(Me.txtOppSource)
        Me.Opportunity.Controls.Add(Me.Label15)
        Me.Opportunity.Controls.Add(Me.txtOppNotes)
        Me.Opportunity.Controls.Add(Me.Label14)
        Me.Opportunity.Controls.Add(Me.dtOppFollowup)
        Me.Opportunity.Controls.Add(Me.Label13)
        Me.Opportunity.Controls.Add(Me.GroupBox2)
        Me.Opportunity.Controls.Add(Me.dtCloseDate)
        Me.Opportunity.Controls.Add(Me.cmdSaveOpp)
        Me.Opportunity.Controls.Add(Me.Label8)
        Me.Opportunity.Controls.Add(Me.txtAmount)
        Me.Opportunity.Controls.Add(Me.Label7)
        Me.Opportunity.Controls.Add(Me.cboStatus)
        Me.Opportunity.Controls.Add(Me.Label6)
        Me.Opportunity.Controls.Add(Me.cboOwner)
        Me.Opportunity.Controls.Add(Me.Label5)
        Me.Opportunity.Controls.Add(Me.txtOppTitle)
        Me.Opportunity.Controls.Add(Me.Label4)
        Me.Opportunity.Controls.Add(Me.txtOppID)
        Me.Opportunity.Location = New System.Drawing.Point(4, 4)
        Me.Opportunity.Name = "Opportunity"
        Me.Opportunity.Padding = New System.Windows.Forms.Padding(3)
        Me.Opportunity.Size = New System.Drawing.Size(726, 357)
        Me.Opportunity.TabIndex = 2
        Me.Opportunity.Text = "Opportunity"
        Me.Opportunity.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.money
        Me.PictureBox3.Location = New System.Drawing.Point(195, 103)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(19, 17)
        Me.PictureBox3.TabIndex = 33
        Me.PictureBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(21, 138)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Probability"
        '
        'txtOppProbability
        '
        Me.txtOppProbability.Location = New System.Drawing.Point(77, 131)
        Me.txtOppProbability.Name = "txtOppProbability"
        Me.txtOppProbability.Size = New System.Drawing.Size(113, 20)
        Me.txtOppProbability.TabIndex = 31
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(216, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Source"
        '
        'txtOppSource
        '
        Me.txtOppSource.Location = New System.Drawing.Point(277, 131)
        Me.txtOppSource.Name = "txtOppSource"
        Me.txtOppSource.Size = New System.Drawing.Size(113, 20)
        Me.txtOppSource.TabIndex = 29
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(24, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Notes"
        '
        'txtOppNotes
        '
        Me.txtOppNotes.Location = New System.Drawing.Point(77, 174)
        Me.txtOppNotes.Multiline = True
        Me.txtOppNotes.Name = "txtOppNotes"
        Me.txtOppNotes.Size = New System.Drawing.Size(641, 60)
        Me.txtOppNotes.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Followup"
        '
        'dtOppFollowup
        '
        Me.dtOppFollowup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtOppFollowup.Location = New System.Drawing.Point(77, 70)
        Me.dtOppFollowup.Name = "dtOppFollowup"
        Me.dtOppFollowup.Size = New System.Drawing.Size(112, 20)
        Me.dtOppFollowup.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(220, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Est Close"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOppCompanyID)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtOppEmail)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtOppPhone)
        Me.GroupBox2.Controls.Add(Me.lblOppContact)
        Me.GroupBox2.Controls.Add(Me.txtOppContact)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtOppCompany)
        Me.GroupBox2.Location = New System.Drawing.Point(411, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(307, 129)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opportunity For:"
        '
        'txtOppCompanyID
        '
        Me.txtOppCompanyID.Location = New System.Drawing.Point(253, 19)
        Me.txtOppCompanyID.Name = "txtOppCompanyID"
        Me.txtOppCompanyID.ReadOnly = True
        Me.txtOppCompanyID.Size = New System.Drawing.Size(47, 20)
        Me.txtOppCompanyID.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Email"
        '
        'txtOppEmail
        '
        Me.txtOppEmail.Location = New System.Drawing.Point(67, 97)
        Me.txtOppEmail.Name = "txtOppEmail"
        Me.txtOppEmail.ReadOnly = True
        Me.txtOppEmail.Size = New System.Drawing.Size(233, 20)
        Me.txtOppEmail.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Phone"
        '
        'txtOppPhone
        '
        Me.txtOppPhone.Location = New System.Drawing.Point(67, 71)
        Me.txtOppPhone.Name = "txtOppPhone"
        Me.txtOppPhone.ReadOnly = True
        Me.txtOppPhone.Size = New System.Drawing.Size(233, 20)
        Me.txtOppPhone.TabIndex = 27
        '
        'lblOppContact
        '
        Me.lblOppContact.AutoSize = True
        Me.lblOppContact.Location = New System.Drawing.Point(15, 48)
        Me.lblOppContact.Name = "lblOppContact"
        Me.lblOppContact.Size = New System.Drawing.Size(44, 13)
        Me.lblOppContact.TabIndex = 26
        Me.lblOppContact.Text = "Contact"
        '
        'txtOppContact
        '
        Me.txtOppContact.Location = New System.Drawing.Point(67, 45)
        Me.txtOppContact.Name = "txtOppContact"
        Me.txtOppContact.ReadOnly = True
        Me.txtOppContact.Size = New System.Drawing.Size(233, 20)
        Me.txtOppContact.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Company"
        '
        'txtOppCompany
        '
        Me.txtOppCompany.Location = New System.Drawing.Point(67, 19)
        Me.txtOppCompany.Name = "txtOppCompany"
        Me.txtOppCompany.ReadOnly = True
        Me.txtOppCompany.Size = New System.Drawing.Size(180, 20)
        Me.txtOppCompany.TabIndex = 23
        '
        'dtCloseDate
        '
        Me.dtCloseDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtCloseDate.Location = New System.Drawing.Point(278, 70)
        Me.dtCloseDate.Name = "dtCloseDate"
        Me.dtCloseDate.Size = New System.Drawing.Size(112, 20)
        Me.dtCloseDate.TabIndex = 20
        '
        'cmdSaveOpp
        '
        Me.cmdSaveOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveOpp.Location = New System.Drawing.Point(635, 321)
        Me.cmdSaveOpp.Name = "cmdSaveOpp"
        Me.cmdSaveOpp.Size = New System.Drawing.Size(82, 30)
        Me.cmdSaveOpp.TabIndex = 11
        Me.cmdSaveOpp.Text = "Save"
        Me.cmdSaveOpp.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(77, 102)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(112, 20)
        Me.txtAmount.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(220, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(277, 37)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(113, 21)
        Me.cboStatus.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Owner"
        '
        'cboOwner
        '
        Me.cboOwner.FormattingEnabled = True
        Me.cboOwner.Location = New System.Drawing.Point(77, 37)
        Me.cboOwner.Name = "cboOwner"
        Me.cboOwner.Size = New System.Drawing.Size(113, 21)
        Me.cboOwner.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Title"
        '
        'txtOppTitle
        '
        Me.txtOppTitle.Location = New System.Drawing.Point(77, 6)
        Me.txtOppTitle.Name = "txtOppTitle"
        Me.txtOppTitle.Size = New System.Drawing.Size(432, 20)
        Me.txtOppTitle.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(515, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "ID"
        '
        'txtOppID
        '
        Me.txtOppID.Location = New System.Drawing.Point(539, 6)
        Me.txtOppID.Name = "txtOppID"
        Me.txtOppID.ReadOnly = True
        Me.txtOppID.Size = New System.Drawing.Size(68, 20)
        Me.txtOppID.TabIndex = 0
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DorvoTec Integration to LansaTro"
        Me.NotifyIcon1.Visible = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.sp_logo
        Me.PictureBox1.Location = New System.Drawing.Point(7, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(262, 76)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(7, 470)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(734, 48)
        Me.Panel2.TabIndex = 21
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(744, 473)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(754, 505)
        Me.Name = "Form1"
        Me.Text = "DorvoTec Integration to LansaTro!"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ContactSearch.ResumeLayout(False)
        Me.ContactSearch.PerformLayout()
        CType(Me.DataGridContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Settings.ResumeLayout(False)
        Me.Settings.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Opportunity.ResumeLayout(False)
        Me.Opportunity.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Settings As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents ContactSearch As System.Windows.Forms.TabPage
    Friend WithEvents cboSearchField As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdBillTo As System.Windows.Forms.Button
    Friend WithEvents cmdShip As System.Windows.Forms.Button
    Friend WithEvents cmdSoldTo As System.Windows.Forms.Button
    Friend WithEvents DataGridContacts As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdCancelSave As System.Windows.Forms.Button
    Friend WithEvents txtaction As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSaveLoginDetails As System.Windows.Forms.Button
    Friend WithEvents lblLoggedInAs As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Opportunity As System.Windows.Forms.TabPage
    Friend WithEvents cmdSaveOpp As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOppTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOppID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOppCompanyID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOppEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOppPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblOppContact As System.Windows.Forms.Label
    Friend WithEvents txtOppContact As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOppCompany As System.Windows.Forms.TextBox
    Friend WithEvents dtCloseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOppNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtOppFollowup As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOppSource As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtOppProbability As System.Windows.Forms.TextBox
    Friend WithEvents cmdAllContactFields As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRefreshFromLansaTro As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultOppOwner As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
