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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNEW = New System.Windows.Forms.ToolStripButton()
        Me.btnEdit = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEXCEL = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnOpenFile = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.СправкаToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PanelNewFile = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dExp = New System.Windows.Forms.DateTimePicker()
        Me.dIssued = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCreateNew = New System.Windows.Forms.Button()
        Me.chkUnlim = New System.Windows.Forms.CheckBox()
        Me.tUnlimited = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnManageGroups = New System.Windows.Forms.Button()
        Me.Combo = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnAddFile = New System.Windows.Forms.Button()
        Me.btnClearFile = New System.Windows.Forms.Button()
        Me.LabelSelectedFile = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tName = New System.Windows.Forms.TextBox()
        Me.tSerial = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancelNew = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SavedStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TotalNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UnlimitedNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OneYearNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OneMonthNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TwoWeeksNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ExpNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CustomNotice = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CopyRightLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.cName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSerialNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFile = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBase64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.PanelNewFile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNEW, Me.btnEdit, Me.btnDelete, Me.ToolStripSeparator1, Me.btnEXCEL, Me.ToolStripSeparator2, Me.btnOpenFile, Me.ToolStripButton1, Me.СправкаToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1094, 58)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNEW
        '
        Me.btnNEW.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnNEW.ForeColor = System.Drawing.Color.Blue
        Me.btnNEW.Image = CType(resources.GetObject("btnNEW.Image"), System.Drawing.Image)
        Me.btnNEW.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNEW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNEW.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.btnNEW.Name = "btnNEW"
        Me.btnNEW.Size = New System.Drawing.Size(43, 55)
        Me.btnNEW.Text = "New"
        Me.btnNEW.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNEW.ToolTipText = "Add new documet to the table"
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.ForeColor = System.Drawing.Color.Olive
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(38, 55)
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEdit.ToolTipText = "Edit selected document properties"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(56, 55)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelete.ToolTipText = "Remove selected document from database"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 58)
        '
        'btnEXCEL
        '
        Me.btnEXCEL.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEXCEL.ForeColor = System.Drawing.Color.Green
        Me.btnEXCEL.Image = CType(resources.GetObject("btnEXCEL.Image"), System.Drawing.Image)
        Me.btnEXCEL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEXCEL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEXCEL.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.btnEXCEL.Name = "btnEXCEL"
        Me.btnEXCEL.Size = New System.Drawing.Size(102, 55)
        Me.btnEXCEL.Text = "Send to Excel"
        Me.btnEXCEL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEXCEL.ToolTipText = "Open this table list in Excel"
        Me.btnEXCEL.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 58)
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpenFile.ForeColor = System.Drawing.Color.Blue
        Me.btnOpenFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOpenFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpenFile.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(76, 55)
        Me.btnOpenFile.Text = "Open File"
        Me.btnOpenFile.ToolTipText = "Exctract and open selected file from database"
        Me.btnOpenFile.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(82, 55)
        Me.ToolStripButton1.Text = "Settings"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'СправкаToolStripButton
        '
        Me.СправкаToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.СправкаToolStripButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.СправкаToolStripButton.Image = CType(resources.GetObject("СправкаToolStripButton.Image"), System.Drawing.Image)
        Me.СправкаToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.СправкаToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.СправкаToolStripButton.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.СправкаToolStripButton.Name = "СправкаToolStripButton"
        Me.СправкаToolStripButton.Size = New System.Drawing.Size(36, 55)
        Me.СправкаToolStripButton.Text = "About..."
        Me.СправкаToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'PanelNewFile
        '
        Me.PanelNewFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelNewFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelNewFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelNewFile.Controls.Add(Me.GroupBox1)
        Me.PanelNewFile.Controls.Add(Me.GroupBox2)
        Me.PanelNewFile.Controls.Add(Me.GroupBox4)
        Me.PanelNewFile.Controls.Add(Me.GroupBox3)
        Me.PanelNewFile.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelNewFile.Location = New System.Drawing.Point(791, 58)
        Me.PanelNewFile.Name = "PanelNewFile"
        Me.PanelNewFile.Size = New System.Drawing.Size(303, 505)
        Me.PanelNewFile.TabIndex = 3
        Me.PanelNewFile.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.dExp)
        Me.GroupBox1.Controls.Add(Me.dIssued)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnCreateNew)
        Me.GroupBox1.Controls.Add(Me.chkUnlim)
        Me.GroupBox1.Controls.Add(Me.tUnlimited)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'dExp
        '
        Me.dExp.CustomFormat = "dd.MM.yyyy"
        Me.dExp.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dExp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dExp.Location = New System.Drawing.Point(49, 42)
        Me.dExp.Name = "dExp"
        Me.dExp.Size = New System.Drawing.Size(131, 20)
        Me.dExp.TabIndex = 1
        '
        'dIssued
        '
        Me.dIssued.CustomFormat = "dd.MM.yyyy"
        Me.dIssued.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dIssued.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dIssued.Location = New System.Drawing.Point(49, 16)
        Me.dIssued.Name = "dIssued"
        Me.dIssued.Size = New System.Drawing.Size(152, 20)
        Me.dIssued.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Expire:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Issued:"
        '
        'btnCreateNew
        '
        Me.btnCreateNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCreateNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCreateNew.Location = New System.Drawing.Point(207, 9)
        Me.btnCreateNew.Name = "btnCreateNew"
        Me.btnCreateNew.Size = New System.Drawing.Size(88, 53)
        Me.btnCreateNew.TabIndex = 8
        Me.btnCreateNew.TabStop = False
        Me.btnCreateNew.Text = "CREATE"
        Me.ToolTip1.SetToolTip(Me.btnCreateNew, "Apply changes")
        Me.btnCreateNew.UseVisualStyleBackColor = False
        '
        'chkUnlim
        '
        Me.chkUnlim.AutoSize = True
        Me.chkUnlim.Checked = True
        Me.chkUnlim.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnlim.Location = New System.Drawing.Point(186, 45)
        Me.chkUnlim.Name = "chkUnlim"
        Me.chkUnlim.Size = New System.Drawing.Size(15, 14)
        Me.chkUnlim.TabIndex = 10
        Me.chkUnlim.TabStop = False
        Me.ToolTip1.SetToolTip(Me.chkUnlim, "Tick to mark as unlimited (not expireable)")
        Me.chkUnlim.UseVisualStyleBackColor = True
        '
        'tUnlimited
        '
        Me.tUnlimited.AutoSize = True
        Me.tUnlimited.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tUnlimited.ForeColor = System.Drawing.Color.Navy
        Me.tUnlimited.Location = New System.Drawing.Point(48, 46)
        Me.tUnlimited.Name = "tUnlimited"
        Me.tUnlimited.Size = New System.Drawing.Size(59, 13)
        Me.tUnlimited.TabIndex = 11
        Me.tUnlimited.Text = "Unlimited"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnManageGroups)
        Me.GroupBox2.Controls.Add(Me.Combo)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 51)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Document group:"
        '
        'btnManageGroups
        '
        Me.btnManageGroups.BackColor = System.Drawing.Color.White
        Me.btnManageGroups.Location = New System.Drawing.Point(223, 18)
        Me.btnManageGroups.Name = "btnManageGroups"
        Me.btnManageGroups.Size = New System.Drawing.Size(72, 23)
        Me.btnManageGroups.TabIndex = 1
        Me.btnManageGroups.TabStop = False
        Me.btnManageGroups.Text = "Manage"
        Me.ToolTip1.SetToolTip(Me.btnManageGroups, "Change a group list")
        Me.btnManageGroups.UseVisualStyleBackColor = False
        '
        'Combo
        '
        Me.Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo.FormattingEnabled = True
        Me.Combo.Location = New System.Drawing.Point(6, 19)
        Me.Combo.Name = "Combo"
        Me.Combo.Size = New System.Drawing.Size(211, 21)
        Me.Combo.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnAddFile)
        Me.GroupBox4.Controls.Add(Me.btnClearFile)
        Me.GroupBox4.Controls.Add(Me.LabelSelectedFile)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(0, 91)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(301, 77)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Attachment"
        '
        'btnAddFile
        '
        Me.btnAddFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddFile.BackColor = System.Drawing.Color.White
        Me.btnAddFile.Location = New System.Drawing.Point(186, 50)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(61, 21)
        Me.btnAddFile.TabIndex = 2
        Me.btnAddFile.TabStop = False
        Me.btnAddFile.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.btnAddFile, "Select a file to attach")
        Me.btnAddFile.UseVisualStyleBackColor = False
        '
        'btnClearFile
        '
        Me.btnClearFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClearFile.Location = New System.Drawing.Point(248, 50)
        Me.btnClearFile.Name = "btnClearFile"
        Me.btnClearFile.Size = New System.Drawing.Size(50, 21)
        Me.btnClearFile.TabIndex = 11
        Me.btnClearFile.TabStop = False
        Me.btnClearFile.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClearFile, "Detach selected file")
        Me.btnClearFile.UseVisualStyleBackColor = False
        '
        'LabelSelectedFile
        '
        Me.LabelSelectedFile.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelectedFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelSelectedFile.Enabled = False
        Me.LabelSelectedFile.FlatAppearance.BorderSize = 0
        Me.LabelSelectedFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.LabelSelectedFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.LabelSelectedFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LabelSelectedFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelSelectedFile.Location = New System.Drawing.Point(3, 16)
        Me.LabelSelectedFile.Name = "LabelSelectedFile"
        Me.LabelSelectedFile.Size = New System.Drawing.Size(295, 58)
        Me.LabelSelectedFile.TabIndex = 10
        Me.LabelSelectedFile.TabStop = False
        Me.LabelSelectedFile.Text = "No File Attached"
        Me.LabelSelectedFile.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelSelectedFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.LabelSelectedFile.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.tName)
        Me.GroupBox3.Controls.Add(Me.tSerial)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.btnCancelNew)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(301, 91)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Document details"
        '
        'tName
        '
        Me.tName.Location = New System.Drawing.Point(47, 41)
        Me.tName.Name = "tName"
        Me.tName.Size = New System.Drawing.Size(248, 20)
        Me.tName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tName, "Free text name")
        '
        'tSerial
        '
        Me.tSerial.Location = New System.Drawing.Point(47, 62)
        Me.tSerial.Name = "tSerial"
        Me.tSerial.Size = New System.Drawing.Size(248, 20)
        Me.tSerial.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tSerial, "Document serial number (optional)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Name:"
        '
        'btnCancelNew
        '
        Me.btnCancelNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancelNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCancelNew.ForeColor = System.Drawing.Color.White
        Me.btnCancelNew.Location = New System.Drawing.Point(276, 1)
        Me.btnCancelNew.Name = "btnCancelNew"
        Me.btnCancelNew.Size = New System.Drawing.Size(24, 22)
        Me.btnCancelNew.TabIndex = 9
        Me.btnCancelNew.TabStop = False
        Me.btnCancelNew.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnCancelNew, "Close edit panel")
        Me.btnCancelNew.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "S/N:"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImage = CType(resources.GetObject("StatusStrip1.BackgroundImage"), System.Drawing.Image)
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SavedStatus, Me.TotalNotice, Me.UnlimitedNotice, Me.OneYearNotice, Me.OneMonthNotice, Me.TwoWeeksNotice, Me.ExpNotice, Me.CustomNotice, Me.CopyRightLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 563)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1094, 28)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SavedStatus
        '
        Me.SavedStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.SavedStatus.ForeColor = System.Drawing.Color.Green
        Me.SavedStatus.Margin = New System.Windows.Forms.Padding(0, 3, 5, 2)
        Me.SavedStatus.Name = "SavedStatus"
        Me.SavedStatus.Size = New System.Drawing.Size(62, 23)
        Me.SavedStatus.Text = "Saved..."
        Me.SavedStatus.Visible = False
        '
        'TotalNotice
        '
        Me.TotalNotice.BackColor = System.Drawing.Color.Transparent
        Me.TotalNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.TotalNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TotalNotice.ForeColor = System.Drawing.Color.Navy
        Me.TotalNotice.Margin = New System.Windows.Forms.Padding(5, 3, 10, 2)
        Me.TotalNotice.Name = "TotalNotice"
        Me.TotalNotice.Size = New System.Drawing.Size(62, 23)
        Me.TotalNotice.Text = "Total:  0"
        Me.TotalNotice.ToolTipText = "Total docs count"
        '
        'UnlimitedNotice
        '
        Me.UnlimitedNotice.BackColor = System.Drawing.Color.Gainsboro
        Me.UnlimitedNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.UnlimitedNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.UnlimitedNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.UnlimitedNotice.ForeColor = System.Drawing.Color.Black
        Me.UnlimitedNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.UnlimitedNotice.Name = "UnlimitedNotice"
        Me.UnlimitedNotice.Size = New System.Drawing.Size(98, 23)
        Me.UnlimitedNotice.Text = "Unlimited:  0"
        Me.UnlimitedNotice.ToolTipText = "Docs marked as not expires"
        '
        'OneYearNotice
        '
        Me.OneYearNotice.BackColor = System.Drawing.Color.Lime
        Me.OneYearNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.OneYearNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.OneYearNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.OneYearNotice.ForeColor = System.Drawing.Color.Black
        Me.OneYearNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.OneYearNotice.Name = "OneYearNotice"
        Me.OneYearNotice.Size = New System.Drawing.Size(122, 23)
        Me.OneYearNotice.Text = "1 Year && Less:  0"
        Me.OneYearNotice.ToolTipText = "Expire less that in 12 month"
        '
        'OneMonthNotice
        '
        Me.OneMonthNotice.BackColor = System.Drawing.Color.Yellow
        Me.OneMonthNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.OneMonthNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.OneMonthNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.OneMonthNotice.ForeColor = System.Drawing.Color.Black
        Me.OneMonthNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.OneMonthNotice.Name = "OneMonthNotice"
        Me.OneMonthNotice.Size = New System.Drawing.Size(135, 23)
        Me.OneMonthNotice.Text = "1 Month && Less:  0"
        Me.OneMonthNotice.ToolTipText = "Expire less that in 12 month"
        '
        'TwoWeeksNotice
        '
        Me.TwoWeeksNotice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TwoWeeksNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TwoWeeksNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.TwoWeeksNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TwoWeeksNotice.ForeColor = System.Drawing.Color.Black
        Me.TwoWeeksNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.TwoWeeksNotice.Name = "TwoWeeksNotice"
        Me.TwoWeeksNotice.Size = New System.Drawing.Size(136, 23)
        Me.TwoWeeksNotice.Text = "2 Weeks && Less:  0"
        Me.TwoWeeksNotice.ToolTipText = "Expire less that in 12 month"
        '
        'ExpNotice
        '
        Me.ExpNotice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ExpNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ExpNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.ExpNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ExpNotice.ForeColor = System.Drawing.Color.White
        Me.ExpNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.ExpNotice.Name = "ExpNotice"
        Me.ExpNotice.Size = New System.Drawing.Size(84, 23)
        Me.ExpNotice.Text = "Expired:  0"
        Me.ExpNotice.ToolTipText = "Already expired documents"
        '
        'CustomNotice
        '
        Me.CustomNotice.BackColor = System.Drawing.Color.White
        Me.CustomNotice.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CustomNotice.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.CustomNotice.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CustomNotice.ForeColor = System.Drawing.Color.Black
        Me.CustomNotice.Margin = New System.Windows.Forms.Padding(0, 3, 10, 2)
        Me.CustomNotice.Name = "CustomNotice"
        Me.CustomNotice.Size = New System.Drawing.Size(83, 23)
        Me.CustomNotice.Text = "Custom:  0"
        Me.CustomNotice.ToolTipText = "Already expired documents"
        '
        'CopyRightLabel
        '
        Me.CopyRightLabel.Name = "CopyRightLabel"
        Me.CopyRightLabel.Size = New System.Drawing.Size(284, 23)
        Me.CopyRightLabel.Spring = True
        Me.CopyRightLabel.Text = "Copyright © 2023 Alex Sample"
        Me.CopyRightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        Me.DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cName, Me.cSerialNumber, Me.cFrom, Me.cTo, Me.cGroup, Me.cFile, Me.cFilePath, Me.colBase64})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 58)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(791, 505)
        Me.DGV.TabIndex = 5
        Me.DGV.TabStop = False
        '
        'cName
        '
        Me.cName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cName.FillWeight = 417.2704!
        Me.cName.HeaderText = "Name"
        Me.cName.Name = "cName"
        Me.cName.ReadOnly = True
        Me.cName.Width = 150
        '
        'cSerialNumber
        '
        Me.cSerialNumber.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cSerialNumber.FillWeight = 177.665!
        Me.cSerialNumber.HeaderText = "Serial Number"
        Me.cSerialNumber.Name = "cSerialNumber"
        Me.cSerialNumber.ReadOnly = True
        Me.cSerialNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cSerialNumber.Width = 150
        '
        'cFrom
        '
        Me.cFrom.FillWeight = 19.77046!
        Me.cFrom.HeaderText = "Issued"
        Me.cFrom.Name = "cFrom"
        Me.cFrom.ReadOnly = True
        Me.cFrom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cFrom.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cTo
        '
        Me.cTo.FillWeight = 22.27465!
        Me.cTo.HeaderText = "Expired"
        Me.cTo.Name = "cTo"
        Me.cTo.ReadOnly = True
        Me.cTo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cTo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cGroup
        '
        Me.cGroup.FillWeight = 36.64872!
        Me.cGroup.HeaderText = "Group"
        Me.cGroup.Name = "cGroup"
        Me.cGroup.ReadOnly = True
        '
        'cFile
        '
        Me.cFile.FillWeight = 14.06974!
        Me.cFile.HeaderText = "HasFile"
        Me.cFile.Name = "cFile"
        Me.cFile.ReadOnly = True
        Me.cFile.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cFile.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cFilePath
        '
        Me.cFilePath.HeaderText = "File Name"
        Me.cFilePath.Name = "cFilePath"
        Me.cFilePath.ReadOnly = True
        Me.cFilePath.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colBase64
        '
        Me.colBase64.HeaderText = "Base64 Data"
        Me.colBase64.Name = "colBase64"
        Me.colBase64.ReadOnly = True
        Me.colBase64.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1094, 591)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.PanelNewFile)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(1000, 630)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caption"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelNewFile.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PanelNewFile As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tName As System.Windows.Forms.TextBox
    Friend WithEvents btnAddFile As System.Windows.Forms.Button
    Friend WithEvents btnNEW As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEXCEL As System.Windows.Forms.ToolStripButton
    Friend WithEvents СправкаToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents SavedStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpenFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelSelectedFile As System.Windows.Forms.Button
    Friend WithEvents btnClearFile As System.Windows.Forms.Button
    Friend WithEvents btnManageGroups As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tSerial As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dExp As System.Windows.Forms.DateTimePicker
    Friend WithEvents dIssued As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancelNew As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCreateNew As System.Windows.Forms.Button
    Friend WithEvents chkUnlim As System.Windows.Forms.CheckBox
    Friend WithEvents tUnlimited As System.Windows.Forms.Label
    Friend WithEvents ExpNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UnlimitedNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CopyRightLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSerialNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFile As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cFilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBase64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OneYearNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OneMonthNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TwoWeeksNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CustomNotice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
