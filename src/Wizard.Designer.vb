<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wizard))
        Me.background = New System.Windows.Forms.PictureBox
        Me.Picsclean = New System.Windows.Forms.PictureBox
        Me.Picsreg = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUnselectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cboFind = New System.Windows.Forms.ComboBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChCase = New System.Windows.Forms.CheckBox
        Me.cboHive = New System.Windows.Forms.ComboBox
        Me.ChData = New System.Windows.Forms.CheckBox
        Me.ChValues = New System.Windows.Forms.CheckBox
        Me.ChKeys = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Picbun = New System.Windows.Forms.PictureBox
        Me.Picsun = New System.Windows.Forms.PictureBox
        Me.Picbreg = New System.Windows.Forms.PictureBox
        Me.Picbclean = New System.Windows.Forms.PictureBox
        Me.RegPanel = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Fileslv = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.LV = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.FilePanel = New System.Windows.Forms.Panel
        Me.lblFileSearch = New System.Windows.Forms.Label
        Me.lblSearching = New System.Windows.Forms.Label
        Me.ss = New System.Windows.Forms.Label
        Me.PBar2 = New System.Windows.Forms.ProgressBar
        Me.cmdStopFile = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblFinished = New System.Windows.Forms.Label
        Me.Flag = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tick2 = New System.Windows.Forms.PictureBox
        Me.tick3 = New System.Windows.Forms.PictureBox
        Me.tick1 = New System.Windows.Forms.PictureBox
        CType(Me.background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picsclean, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picsreg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Picbun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picsun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picbreg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picbclean, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RegPanel.SuspendLayout()
        Me.FilePanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tick2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tick3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tick1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'background
        '
        Me.background.Dock = System.Windows.Forms.DockStyle.Fill
        Me.background.Image = CType(resources.GetObject("background.Image"), System.Drawing.Image)
        Me.background.Location = New System.Drawing.Point(0, 0)
        Me.background.Name = "background"
        Me.background.Size = New System.Drawing.Size(498, 358)
        Me.background.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.background.TabIndex = 0
        Me.background.TabStop = False
        '
        'Picsclean
        '
        Me.Picsclean.Image = CType(resources.GetObject("Picsclean.Image"), System.Drawing.Image)
        Me.Picsclean.Location = New System.Drawing.Point(201, 219)
        Me.Picsclean.Name = "Picsclean"
        Me.Picsclean.Size = New System.Drawing.Size(47, 39)
        Me.Picsclean.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picsclean.TabIndex = 1
        Me.Picsclean.TabStop = False
        '
        'Picsreg
        '
        Me.Picsreg.Image = CType(resources.GetObject("Picsreg.Image"), System.Drawing.Image)
        Me.Picsreg.Location = New System.Drawing.Point(201, 160)
        Me.Picsreg.Name = "Picsreg"
        Me.Picsreg.Size = New System.Drawing.Size(35, 38)
        Me.Picsreg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picsreg.TabIndex = 2
        Me.Picsreg.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(251, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 31)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "1. Use original uninstall                  program"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(251, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 33)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "2. Scan registry for left over         entries"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(251, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "3. Scan drives for left             over files"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(311, 326)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(72, 24)
        Me.cmdNext.TabIndex = 11
        Me.cmdNext.Text = "Next >"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(417, 326)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(68, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(248, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(227, 59)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Label6"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuUnselectAll})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(130, 48)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.Size = New System.Drawing.Size(129, 22)
        Me.mnuSelectAll.Text = "Select All"
        '
        'mnuUnselectAll
        '
        Me.mnuUnselectAll.Image = CType(resources.GetObject("mnuUnselectAll.Image"), System.Drawing.Image)
        Me.mnuUnselectAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnselectAll.Name = "mnuUnselectAll"
        Me.mnuUnselectAll.Size = New System.Drawing.Size(129, 22)
        Me.mnuUnselectAll.Text = "Unselect All"
        '
        'cboFind
        '
        Me.cboFind.Location = New System.Drawing.Point(44, 244)
        Me.cboFind.Name = "cboFind"
        Me.cboFind.Size = New System.Drawing.Size(44, 21)
        Me.cboFind.TabIndex = 41
        Me.cboFind.Visible = False
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(44, 21)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(23, 24)
        Me.cmdFind.TabIndex = 6
        Me.cmdFind.Text = "Search"
        Me.cmdFind.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChCase)
        Me.GroupBox1.Controls.Add(Me.cboHive)
        Me.GroupBox1.Controls.Add(Me.ChData)
        Me.GroupBox1.Controls.Add(Me.ChValues)
        Me.GroupBox1.Controls.Add(Me.ChKeys)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(88, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(38, 22)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scope"
        Me.GroupBox1.Visible = False
        '
        'ChCase
        '
        Me.ChCase.Location = New System.Drawing.Point(16, 88)
        Me.ChCase.Name = "ChCase"
        Me.ChCase.Size = New System.Drawing.Size(88, 16)
        Me.ChCase.TabIndex = 5
        Me.ChCase.Text = "Match Case"
        '
        'cboHive
        '
        Me.cboHive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHive.Location = New System.Drawing.Point(56, 16)
        Me.cboHive.Name = "cboHive"
        Me.cboHive.Size = New System.Drawing.Size(224, 21)
        Me.cboHive.TabIndex = 1
        '
        'ChData
        '
        Me.ChData.Location = New System.Drawing.Point(224, 48)
        Me.ChData.Name = "ChData"
        Me.ChData.Size = New System.Drawing.Size(56, 16)
        Me.ChData.TabIndex = 4
        Me.ChData.Text = "Data"
        '
        'ChValues
        '
        Me.ChValues.Location = New System.Drawing.Point(144, 48)
        Me.ChValues.Name = "ChValues"
        Me.ChValues.Size = New System.Drawing.Size(72, 16)
        Me.ChValues.TabIndex = 3
        Me.ChValues.Text = "Values"
        '
        'ChKeys
        '
        Me.ChKeys.Checked = True
        Me.ChKeys.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChKeys.Location = New System.Drawing.Point(72, 48)
        Me.ChKeys.Name = "ChKeys"
        Me.ChKeys.Size = New System.Drawing.Size(48, 16)
        Me.ChKeys.TabIndex = 2
        Me.ChKeys.Text = "Keys"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Hive:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Look at:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 66)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(28, 21)
        Me.TextBox1.TabIndex = 42
        Me.TextBox1.Visible = False
        '
        'Picbun
        '
        Me.Picbun.Image = CType(resources.GetObject("Picbun.Image"), System.Drawing.Image)
        Me.Picbun.Location = New System.Drawing.Point(190, 88)
        Me.Picbun.Name = "Picbun"
        Me.Picbun.Size = New System.Drawing.Size(55, 52)
        Me.Picbun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picbun.TabIndex = 45
        Me.Picbun.TabStop = False
        Me.Picbun.Visible = False
        '
        'Picsun
        '
        Me.Picsun.Image = CType(resources.GetObject("Picsun.Image"), System.Drawing.Image)
        Me.Picsun.Location = New System.Drawing.Point(201, 93)
        Me.Picsun.Name = "Picsun"
        Me.Picsun.Size = New System.Drawing.Size(41, 42)
        Me.Picsun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picsun.TabIndex = 46
        Me.Picsun.TabStop = False
        '
        'Picbreg
        '
        Me.Picbreg.Image = CType(resources.GetObject("Picbreg.Image"), System.Drawing.Image)
        Me.Picbreg.Location = New System.Drawing.Point(190, 151)
        Me.Picbreg.Name = "Picbreg"
        Me.Picbreg.Size = New System.Drawing.Size(50, 55)
        Me.Picbreg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picbreg.TabIndex = 47
        Me.Picbreg.TabStop = False
        Me.Picbreg.Visible = False
        '
        'Picbclean
        '
        Me.Picbclean.Image = CType(resources.GetObject("Picbclean.Image"), System.Drawing.Image)
        Me.Picbclean.Location = New System.Drawing.Point(190, 212)
        Me.Picbclean.Name = "Picbclean"
        Me.Picbclean.Size = New System.Drawing.Size(54, 53)
        Me.Picbclean.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picbclean.TabIndex = 48
        Me.Picbclean.TabStop = False
        Me.Picbclean.Visible = False
        '
        'RegPanel
        '
        Me.RegPanel.BackColor = System.Drawing.Color.White
        Me.RegPanel.Controls.Add(Me.Label5)
        Me.RegPanel.Controls.Add(Me.Fileslv)
        Me.RegPanel.Controls.Add(Me.LV)
        Me.RegPanel.Controls.Add(Me.Label11)
        Me.RegPanel.Location = New System.Drawing.Point(164, 0)
        Me.RegPanel.Name = "RegPanel"
        Me.RegPanel.Size = New System.Drawing.Size(334, 315)
        Me.RegPanel.TabIndex = 50
        Me.RegPanel.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(3, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Items to be removed"
        '
        'Fileslv
        '
        Me.Fileslv.CheckBoxes = True
        Me.Fileslv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.Fileslv.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Fileslv.GridLines = True
        Me.Fileslv.Location = New System.Drawing.Point(3, 177)
        Me.Fileslv.Name = "Fileslv"
        Me.Fileslv.Size = New System.Drawing.Size(328, 135)
        Me.Fileslv.TabIndex = 44
        Me.Fileslv.UseCompatibleStateImageBehavior = False
        Me.Fileslv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Left over Files"
        Me.ColumnHeader4.Width = 551
        '
        'LV
        '
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.Location = New System.Drawing.Point(3, 39)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(328, 137)
        Me.LV.TabIndex = 40
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Registry Item"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Location"
        Me.ColumnHeader2.Width = 230
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 480)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Label11"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(-53, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(295, 18)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "Scanning Registry for left over entries"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(22, 294)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Searching....."
        Me.Label12.Visible = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(408, 191)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 20)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Skip"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Visible = False
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(254, 192)
        Me.PB.MarqueeAnimationSpeed = 50
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(148, 18)
        Me.PB.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PB.TabIndex = 36
        Me.PB.Visible = False
        '
        'FilePanel
        '
        Me.FilePanel.BackColor = System.Drawing.Color.White
        Me.FilePanel.Controls.Add(Me.lblFileSearch)
        Me.FilePanel.Controls.Add(Me.lblSearching)
        Me.FilePanel.Controls.Add(Me.ss)
        Me.FilePanel.Location = New System.Drawing.Point(25, 348)
        Me.FilePanel.Name = "FilePanel"
        Me.FilePanel.Size = New System.Drawing.Size(290, 315)
        Me.FilePanel.TabIndex = 51
        Me.FilePanel.Visible = False
        '
        'lblFileSearch
        '
        Me.lblFileSearch.AutoEllipsis = True
        Me.lblFileSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFileSearch.Location = New System.Drawing.Point(6, 286)
        Me.lblFileSearch.MaximumSize = New System.Drawing.Size(238, 22)
        Me.lblFileSearch.Name = "lblFileSearch"
        Me.lblFileSearch.Size = New System.Drawing.Size(102, 20)
        Me.lblFileSearch.TabIndex = 3
        Me.lblFileSearch.Visible = False
        '
        'lblSearching
        '
        Me.lblSearching.AutoSize = True
        Me.lblSearching.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSearching.Location = New System.Drawing.Point(7, 288)
        Me.lblSearching.Name = "lblSearching"
        Me.lblSearching.Size = New System.Drawing.Size(0, 13)
        Me.lblSearching.TabIndex = 2
        '
        'ss
        '
        Me.ss.AutoSize = True
        Me.ss.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ss.ForeColor = System.Drawing.Color.Red
        Me.ss.Location = New System.Drawing.Point(7, 9)
        Me.ss.Name = "ss"
        Me.ss.Size = New System.Drawing.Size(326, 18)
        Me.ss.TabIndex = 0
        Me.ss.Text = "Scanning for left over files and Directories"
        '
        'PBar2
        '
        Me.PBar2.Location = New System.Drawing.Point(254, 259)
        Me.PBar2.MarqueeAnimationSpeed = 50
        Me.PBar2.Name = "PBar2"
        Me.PBar2.Size = New System.Drawing.Size(148, 18)
        Me.PBar2.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PBar2.TabIndex = 5
        Me.PBar2.Visible = False
        '
        'cmdStopFile
        '
        Me.cmdStopFile.Location = New System.Drawing.Point(408, 258)
        Me.cmdStopFile.Name = "cmdStopFile"
        Me.cmdStopFile.Size = New System.Drawing.Size(57, 20)
        Me.cmdStopFile.TabIndex = 4
        Me.cmdStopFile.Text = "Skip"
        Me.cmdStopFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdStopFile.UseVisualStyleBackColor = True
        Me.cmdStopFile.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(194, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'lblFinished
        '
        Me.lblFinished.AutoSize = True
        Me.lblFinished.BackColor = System.Drawing.Color.White
        Me.lblFinished.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinished.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFinished.Location = New System.Drawing.Point(259, 276)
        Me.lblFinished.Name = "lblFinished"
        Me.lblFinished.Size = New System.Drawing.Size(98, 19)
        Me.lblFinished.TabIndex = 51
        Me.lblFinished.Text = "FINISHED!!"
        Me.lblFinished.Visible = False
        '
        'Flag
        '
        Me.Flag.BackColor = System.Drawing.Color.White
        Me.Flag.Image = CType(resources.GetObject("Flag.Image"), System.Drawing.Image)
        Me.Flag.Location = New System.Drawing.Point(393, 257)
        Me.Flag.Name = "Flag"
        Me.Flag.Size = New System.Drawing.Size(80, 50)
        Me.Flag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Flag.TabIndex = 52
        Me.Flag.TabStop = False
        Me.Flag.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(164, 61)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(425, 4)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 53
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'tick2
        '
        Me.tick2.BackColor = System.Drawing.Color.White
        Me.tick2.Image = CType(resources.GetObject("tick2.Image"), System.Drawing.Image)
        Me.tick2.Location = New System.Drawing.Point(429, 153)
        Me.tick2.Name = "tick2"
        Me.tick2.Size = New System.Drawing.Size(32, 32)
        Me.tick2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tick2.TabIndex = 56
        Me.tick2.TabStop = False
        '
        'tick3
        '
        Me.tick3.BackColor = System.Drawing.Color.White
        Me.tick3.Image = CType(resources.GetObject("tick3.Image"), System.Drawing.Image)
        Me.tick3.Location = New System.Drawing.Point(429, 217)
        Me.tick3.Name = "tick3"
        Me.tick3.Size = New System.Drawing.Size(32, 32)
        Me.tick3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tick3.TabIndex = 57
        Me.tick3.TabStop = False
        '
        'tick1
        '
        Me.tick1.BackColor = System.Drawing.Color.White
        Me.tick1.Image = CType(resources.GetObject("tick1.Image"), System.Drawing.Image)
        Me.tick1.Location = New System.Drawing.Point(429, 95)
        Me.tick1.Name = "tick1"
        Me.tick1.Size = New System.Drawing.Size(32, 32)
        Me.tick1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tick1.TabIndex = 58
        Me.tick1.TabStop = False
        '
        'wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 358)
        Me.Controls.Add(Me.cmdStopFile)
        Me.Controls.Add(Me.PBar2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.RegPanel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FilePanel)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboFind)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picsreg)
        Me.Controls.Add(Me.Picsclean)
        Me.Controls.Add(Me.Picsun)
        Me.Controls.Add(Me.Picbclean)
        Me.Controls.Add(Me.Picbreg)
        Me.Controls.Add(Me.Picbun)
        Me.Controls.Add(Me.lblFinished)
        Me.Controls.Add(Me.Flag)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.tick1)
        Me.Controls.Add(Me.tick2)
        Me.Controls.Add(Me.tick3)
        Me.Controls.Add(Me.background)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uninstall wizard"
        CType(Me.background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picsclean, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picsreg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Picbun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picsun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picbreg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picbclean, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RegPanel.ResumeLayout(False)
        Me.RegPanel.PerformLayout()
        Me.FilePanel.ResumeLayout(False)
        Me.FilePanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tick2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tick3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tick1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents background As System.Windows.Forms.PictureBox
    Friend WithEvents Picsclean As System.Windows.Forms.PictureBox
    Friend WithEvents Picsreg As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboFind As System.Windows.Forms.ComboBox
    Friend WithEvents ChCase As System.Windows.Forms.CheckBox
    Friend WithEvents cboHive As System.Windows.Forms.ComboBox
    Friend WithEvents ChData As System.Windows.Forms.CheckBox
    Friend WithEvents ChValues As System.Windows.Forms.CheckBox
    Friend WithEvents ChKeys As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Picbun As System.Windows.Forms.PictureBox
    Friend WithEvents Picsun As System.Windows.Forms.PictureBox
    Friend WithEvents Picbreg As System.Windows.Forms.PictureBox
    Friend WithEvents Picbclean As System.Windows.Forms.PictureBox
    Friend WithEvents RegPanel As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FilePanel As System.Windows.Forms.Panel
    Friend WithEvents cmdStopFile As System.Windows.Forms.Button
    Friend WithEvents lblFileSearch As System.Windows.Forms.Label
    Friend WithEvents lblSearching As System.Windows.Forms.Label
    Friend WithEvents ss As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFinished As System.Windows.Forms.Label
    Friend WithEvents Flag As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Fileslv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tick2 As System.Windows.Forms.PictureBox
    Friend WithEvents tick3 As System.Windows.Forms.PictureBox
    Friend WithEvents tick1 As System.Windows.Forms.PictureBox
End Class
