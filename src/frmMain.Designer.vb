<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits MetroFramework.Forms.MetroForm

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MetroStyleManager1 = New MetroFramework.Components.MetroStyleManager(Me.components)
        Me.cmdOpenSettings = New MetroFramework.Controls.MetroTile()
        Me.DataGrid = New MetroFramework.Controls.MetroGrid()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModelType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MainModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdBrowseModNativePC = New MetroFramework.Controls.MetroTile()
        Me.cmdRefresh = New MetroFramework.Controls.MetroTile()
        Me.txtSearchBox = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.cmdReplaceWeapon = New MetroFramework.Controls.MetroTile()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.txtModNativePCPath = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.directoryList = New System.Windows.Forms.ListBox()
        Me.txtTargetWeaponID = New MetroFramework.Controls.MetroTextBox()
        Me.txtTargetWeaponName = New MetroFramework.Controls.MetroTextBox()
        Me.lblCombinedWarning1 = New MetroFramework.Controls.MetroLabel()
        Me.lblCombinedWarning2 = New MetroFramework.Controls.MetroLabel()
        Me.lblProgramVersion = New MetroFramework.Controls.MetroLabel()
        Me.txtTargetWeaponType = New MetroFramework.Controls.MetroTextBox()
        Me.chkRemovePartModels = New MetroFramework.Controls.MetroCheckBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.MetroCheckBox1 = New MetroFramework.Controls.MetroCheckBox()
        Me.MetroLabel7 = New MetroFramework.Controls.MetroLabel()
        Me.MetroCheckBox2 = New MetroFramework.Controls.MetroCheckBox()
        CType(Me.MetroStyleManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetroStyleManager1
        '
        Me.MetroStyleManager1.Owner = Me
        '
        'cmdOpenSettings
        '
        Me.cmdOpenSettings.ActiveControl = Nothing
        Me.cmdOpenSettings.Location = New System.Drawing.Point(751, 79)
        Me.cmdOpenSettings.Name = "cmdOpenSettings"
        Me.cmdOpenSettings.Size = New System.Drawing.Size(90, 43)
        Me.cmdOpenSettings.TabIndex = 56
        Me.cmdOpenSettings.Text = "Settings"
        Me.cmdOpenSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOpenSettings.UseSelectable = True
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToResizeRows = False
        Me.DataGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Type, Me.ID, Me.ModelName, Me.ModelType, Me.MainModel, Me.PartModel})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGrid.EnableHeadersVisualStyles = False
        Me.DataGrid.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DataGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGrid.Location = New System.Drawing.Point(38, 79)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGrid.RowHeadersWidth = 51
        Me.DataGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid.Size = New System.Drawing.Size(693, 347)
        Me.DataGrid.TabIndex = 58
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.MinimumWidth = 6
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Width = 65
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 125
        '
        'ModelName
        '
        Me.ModelName.HeaderText = "ModelName"
        Me.ModelName.MinimumWidth = 6
        Me.ModelName.Name = "ModelName"
        Me.ModelName.ReadOnly = True
        Me.ModelName.Width = 160
        '
        'ModelType
        '
        Me.ModelType.HeaderText = "ModelType"
        Me.ModelType.MinimumWidth = 6
        Me.ModelType.Name = "ModelType"
        Me.ModelType.ReadOnly = True
        Me.ModelType.Width = 125
        '
        'MainModel
        '
        Me.MainModel.HeaderText = "MainModel"
        Me.MainModel.MinimumWidth = 6
        Me.MainModel.Name = "MainModel"
        Me.MainModel.ReadOnly = True
        Me.MainModel.Visible = False
        Me.MainModel.Width = 6
        '
        'PartModel
        '
        Me.PartModel.HeaderText = "PartModel"
        Me.PartModel.MinimumWidth = 6
        Me.PartModel.Name = "PartModel"
        Me.PartModel.ReadOnly = True
        Me.PartModel.Width = 200
        '
        'cmdBrowseModNativePC
        '
        Me.cmdBrowseModNativePC.ActiveControl = Nothing
        Me.cmdBrowseModNativePC.Location = New System.Drawing.Point(38, 524)
        Me.cmdBrowseModNativePC.Name = "cmdBrowseModNativePC"
        Me.cmdBrowseModNativePC.Size = New System.Drawing.Size(421, 39)
        Me.cmdBrowseModNativePC.TabIndex = 59
        Me.cmdBrowseModNativePC.Text = "Browse for Mod ""nativePC"" Folder"
        Me.cmdBrowseModNativePC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBrowseModNativePC.UseSelectable = True
        '
        'cmdRefresh
        '
        Me.cmdRefresh.ActiveControl = Nothing
        Me.cmdRefresh.Location = New System.Drawing.Point(751, 145)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(90, 39)
        Me.cmdRefresh.TabIndex = 61
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRefresh.UseSelectable = True
        '
        'txtSearchBox
        '
        '
        '
        '
        Me.txtSearchBox.CustomButton.Image = Nothing
        Me.txtSearchBox.CustomButton.Location = New System.Drawing.Point(503, 1)
        Me.txtSearchBox.CustomButton.Name = ""
        Me.txtSearchBox.CustomButton.Size = New System.Drawing.Size(16, 17)
        Me.txtSearchBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSearchBox.CustomButton.TabIndex = 1
        Me.txtSearchBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSearchBox.CustomButton.UseSelectable = True
        Me.txtSearchBox.CustomButton.Visible = False
        Me.txtSearchBox.Lines = New String(-1) {}
        Me.txtSearchBox.Location = New System.Drawing.Point(38, 452)
        Me.txtSearchBox.MaxLength = 32767
        Me.txtSearchBox.Name = "txtSearchBox"
        Me.txtSearchBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSearchBox.PromptText = "Search"
        Me.txtSearchBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSearchBox.SelectedText = ""
        Me.txtSearchBox.SelectionLength = 0
        Me.txtSearchBox.SelectionStart = 0
        Me.txtSearchBox.ShortcutsEnabled = True
        Me.txtSearchBox.Size = New System.Drawing.Size(693, 23)
        Me.txtSearchBox.TabIndex = 64
        Me.txtSearchBox.UseSelectable = True
        Me.txtSearchBox.WaterMark = "Search"
        Me.txtSearchBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSearchBox.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Location = New System.Drawing.Point(38, 430)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(241, 19)
        Me.MetroLabel4.TabIndex = 65
        Me.MetroLabel4.Text = "Search by Model Name (Case Sensitive)"
        '
        'cmdReplaceWeapon
        '
        Me.cmdReplaceWeapon.ActiveControl = Nothing
        Me.cmdReplaceWeapon.Location = New System.Drawing.Point(639, 524)
        Me.cmdReplaceWeapon.Name = "cmdReplaceWeapon"
        Me.cmdReplaceWeapon.Size = New System.Drawing.Size(202, 78)
        Me.cmdReplaceWeapon.Style = MetroFramework.MetroColorStyle.Red
        Me.cmdReplaceWeapon.TabIndex = 67
        Me.cmdReplaceWeapon.Text = "Replace Selected Weapon"
        Me.cmdReplaceWeapon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdReplaceWeapon.UseSelectable = True
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel1.Location = New System.Drawing.Point(38, 478)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(113, 15)
        Me.MetroLabel1.TabIndex = 71
        Me.MetroLabel1.Text = "Press Enter to Search"
        '
        'txtModNativePCPath
        '
        '
        '
        '
        Me.txtModNativePCPath.CustomButton.Image = Nothing
        Me.txtModNativePCPath.CustomButton.Location = New System.Drawing.Point(299, 1)
        Me.txtModNativePCPath.CustomButton.Name = ""
        Me.txtModNativePCPath.CustomButton.Size = New System.Drawing.Size(16, 17)
        Me.txtModNativePCPath.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtModNativePCPath.CustomButton.TabIndex = 1
        Me.txtModNativePCPath.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtModNativePCPath.CustomButton.UseSelectable = True
        Me.txtModNativePCPath.CustomButton.Visible = False
        Me.txtModNativePCPath.Lines = New String(-1) {}
        Me.txtModNativePCPath.Location = New System.Drawing.Point(38, 590)
        Me.txtModNativePCPath.MaxLength = 32767
        Me.txtModNativePCPath.Name = "txtModNativePCPath"
        Me.txtModNativePCPath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtModNativePCPath.PromptText = "EXAMPLE: C:\Users\USERNAME\Desktop\MHW_Type40_Sword_V2\nativePC"
        Me.txtModNativePCPath.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtModNativePCPath.SelectedText = ""
        Me.txtModNativePCPath.SelectionLength = 0
        Me.txtModNativePCPath.SelectionStart = 0
        Me.txtModNativePCPath.ShortcutsEnabled = True
        Me.txtModNativePCPath.Size = New System.Drawing.Size(421, 23)
        Me.txtModNativePCPath.TabIndex = 73
        Me.txtModNativePCPath.UseSelectable = True
        Me.txtModNativePCPath.WaterMark = "EXAMPLE: C:\Users\USERNAME\Desktop\MHW_Type40_Sword_V2\nativePC"
        Me.txtModNativePCPath.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtModNativePCPath.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.FontWeight = MetroFramework.MetroLabelWeight.Regular
        Me.MetroLabel3.Location = New System.Drawing.Point(538, 36)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(90, 19)
        Me.MetroLabel3.TabIndex = 74
        Me.MetroLabel3.Text = "By BrideVex"
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel5.Location = New System.Drawing.Point(38, 572)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(113, 15)
        Me.MetroLabel5.TabIndex = 75
        Me.MetroLabel5.Text = "Mod ""nativePC"" Path:"
        '
        'directoryList
        '
        Me.directoryList.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.directoryList.FormattingEnabled = True
        Me.directoryList.ItemHeight = 9
        Me.directoryList.Location = New System.Drawing.Point(320, 15)
        Me.directoryList.Name = "directoryList"
        Me.directoryList.Size = New System.Drawing.Size(534, 49)
        Me.directoryList.TabIndex = 79
        Me.directoryList.Visible = False
        '
        'txtTargetWeaponID
        '
        '
        '
        '
        Me.txtTargetWeaponID.CustomButton.Image = Nothing
        Me.txtTargetWeaponID.CustomButton.Location = New System.Drawing.Point(135, 1)
        Me.txtTargetWeaponID.CustomButton.Name = ""
        Me.txtTargetWeaponID.CustomButton.Size = New System.Drawing.Size(16, 17)
        Me.txtTargetWeaponID.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtTargetWeaponID.CustomButton.TabIndex = 1
        Me.txtTargetWeaponID.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtTargetWeaponID.CustomButton.UseSelectable = True
        Me.txtTargetWeaponID.CustomButton.Visible = False
        Me.txtTargetWeaponID.Enabled = False
        Me.txtTargetWeaponID.Lines = New String(-1) {}
        Me.txtTargetWeaponID.Location = New System.Drawing.Point(639, 623)
        Me.txtTargetWeaponID.MaxLength = 32767
        Me.txtTargetWeaponID.Name = "txtTargetWeaponID"
        Me.txtTargetWeaponID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTargetWeaponID.PromptText = "Target Weapon ID"
        Me.txtTargetWeaponID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTargetWeaponID.SelectedText = ""
        Me.txtTargetWeaponID.SelectionLength = 0
        Me.txtTargetWeaponID.SelectionStart = 0
        Me.txtTargetWeaponID.ShortcutsEnabled = True
        Me.txtTargetWeaponID.Size = New System.Drawing.Size(202, 23)
        Me.txtTargetWeaponID.TabIndex = 80
        Me.txtTargetWeaponID.UseSelectable = True
        Me.txtTargetWeaponID.WaterMark = "Target Weapon ID"
        Me.txtTargetWeaponID.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTargetWeaponID.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtTargetWeaponName
        '
        '
        '
        '
        Me.txtTargetWeaponName.CustomButton.Image = Nothing
        Me.txtTargetWeaponName.CustomButton.Location = New System.Drawing.Point(135, 1)
        Me.txtTargetWeaponName.CustomButton.Name = ""
        Me.txtTargetWeaponName.CustomButton.Size = New System.Drawing.Size(16, 17)
        Me.txtTargetWeaponName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtTargetWeaponName.CustomButton.TabIndex = 1
        Me.txtTargetWeaponName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtTargetWeaponName.CustomButton.UseSelectable = True
        Me.txtTargetWeaponName.CustomButton.Visible = False
        Me.txtTargetWeaponName.Enabled = False
        Me.txtTargetWeaponName.Lines = New String(-1) {}
        Me.txtTargetWeaponName.Location = New System.Drawing.Point(639, 666)
        Me.txtTargetWeaponName.MaxLength = 32767
        Me.txtTargetWeaponName.Name = "txtTargetWeaponName"
        Me.txtTargetWeaponName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTargetWeaponName.PromptText = "Target Weapon Name"
        Me.txtTargetWeaponName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTargetWeaponName.SelectedText = ""
        Me.txtTargetWeaponName.SelectionLength = 0
        Me.txtTargetWeaponName.SelectionStart = 0
        Me.txtTargetWeaponName.ShortcutsEnabled = True
        Me.txtTargetWeaponName.Size = New System.Drawing.Size(202, 23)
        Me.txtTargetWeaponName.TabIndex = 81
        Me.txtTargetWeaponName.UseSelectable = True
        Me.txtTargetWeaponName.WaterMark = "Target Weapon Name"
        Me.txtTargetWeaponName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTargetWeaponName.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'lblCombinedWarning1
        '
        Me.lblCombinedWarning1.AutoSize = True
        Me.lblCombinedWarning1.BackColor = System.Drawing.Color.White
        Me.lblCombinedWarning1.ForeColor = System.Drawing.Color.Gold
        Me.lblCombinedWarning1.Location = New System.Drawing.Point(38, 627)
        Me.lblCombinedWarning1.Name = "lblCombinedWarning1"
        Me.lblCombinedWarning1.Size = New System.Drawing.Size(286, 19)
        Me.lblCombinedWarning1.TabIndex = 82
        Me.lblCombinedWarning1.Text = "*Combined Models are not fully supported yet."
        Me.lblCombinedWarning1.Visible = False
        '
        'lblCombinedWarning2
        '
        Me.lblCombinedWarning2.AutoSize = True
        Me.lblCombinedWarning2.BackColor = System.Drawing.Color.White
        Me.lblCombinedWarning2.ForeColor = System.Drawing.Color.Gold
        Me.lblCombinedWarning2.Location = New System.Drawing.Point(38, 653)
        Me.lblCombinedWarning2.Name = "lblCombinedWarning2"
        Me.lblCombinedWarning2.Size = New System.Drawing.Size(463, 19)
        Me.lblCombinedWarning2.TabIndex = 83
        Me.lblCombinedWarning2.Text = "You can replace them, but the part models will need to be replaced manually."
        Me.lblCombinedWarning2.Visible = False
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.AutoSize = True
        Me.lblProgramVersion.FontSize = MetroFramework.MetroLabelSize.Small
        Me.lblProgramVersion.Location = New System.Drawing.Point(8, 689)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(43, 15)
        Me.lblProgramVersion.TabIndex = 84
        Me.lblProgramVersion.Text = "Version"
        '
        'txtTargetWeaponType
        '
        '
        '
        '
        Me.txtTargetWeaponType.CustomButton.Image = Nothing
        Me.txtTargetWeaponType.CustomButton.Location = New System.Drawing.Point(125, 1)
        Me.txtTargetWeaponType.CustomButton.Name = ""
        Me.txtTargetWeaponType.CustomButton.Size = New System.Drawing.Size(16, 17)
        Me.txtTargetWeaponType.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtTargetWeaponType.CustomButton.TabIndex = 1
        Me.txtTargetWeaponType.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtTargetWeaponType.CustomButton.UseSelectable = True
        Me.txtTargetWeaponType.CustomButton.Visible = False
        Me.txtTargetWeaponType.Enabled = False
        Me.txtTargetWeaponType.Lines = New String(-1) {}
        Me.txtTargetWeaponType.Location = New System.Drawing.Point(439, 675)
        Me.txtTargetWeaponType.MaxLength = 32767
        Me.txtTargetWeaponType.Name = "txtTargetWeaponType"
        Me.txtTargetWeaponType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTargetWeaponType.PromptText = "Target Weapon Type (Not Visible)"
        Me.txtTargetWeaponType.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTargetWeaponType.SelectedText = ""
        Me.txtTargetWeaponType.SelectionLength = 0
        Me.txtTargetWeaponType.SelectionStart = 0
        Me.txtTargetWeaponType.ShortcutsEnabled = True
        Me.txtTargetWeaponType.Size = New System.Drawing.Size(189, 23)
        Me.txtTargetWeaponType.TabIndex = 85
        Me.txtTargetWeaponType.UseSelectable = True
        Me.txtTargetWeaponType.Visible = False
        Me.txtTargetWeaponType.WaterMark = "Target Weapon Type (Not Visible)"
        Me.txtTargetWeaponType.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTargetWeaponType.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'chkRemovePartModels
        '
        Me.chkRemovePartModels.Enabled = False
        Me.chkRemovePartModels.Location = New System.Drawing.Point(473, 524)
        Me.chkRemovePartModels.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.chkRemovePartModels.Name = "chkRemovePartModels"
        Me.chkRemovePartModels.Size = New System.Drawing.Size(165, 20)
        Me.chkRemovePartModels.TabIndex = 86
        Me.chkRemovePartModels.Text = "Remove Part Models"
        Me.chkRemovePartModels.UseSelectable = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel2.ForeColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.Location = New System.Drawing.Point(482, 545)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(120, 15)
        Me.MetroLabel2.TabIndex = 87
        Me.MetroLabel2.Text = "(Not implemented yet)"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel6.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel6.ForeColor = System.Drawing.Color.Transparent
        Me.MetroLabel6.Location = New System.Drawing.Point(482, 623)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(120, 15)
        Me.MetroLabel6.TabIndex = 89
        Me.MetroLabel6.Text = "(Not implemented yet)"
        '
        'MetroCheckBox1
        '
        Me.MetroCheckBox1.Enabled = False
        Me.MetroCheckBox1.Location = New System.Drawing.Point(473, 606)
        Me.MetroCheckBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MetroCheckBox1.Name = "MetroCheckBox1"
        Me.MetroCheckBox1.Size = New System.Drawing.Size(217, 14)
        Me.MetroCheckBox1.TabIndex = 88
        Me.MetroCheckBox1.Text = "Disable Weapon Effects"
        Me.MetroCheckBox1.UseSelectable = True
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel7.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel7.ForeColor = System.Drawing.Color.Transparent
        Me.MetroLabel7.Location = New System.Drawing.Point(482, 585)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(120, 15)
        Me.MetroLabel7.TabIndex = 91
        Me.MetroLabel7.Text = "(Not implemented yet)"
        '
        'MetroCheckBox2
        '
        Me.MetroCheckBox2.Enabled = False
        Me.MetroCheckBox2.Location = New System.Drawing.Point(473, 564)
        Me.MetroCheckBox2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MetroCheckBox2.Name = "MetroCheckBox2"
        Me.MetroCheckBox2.Size = New System.Drawing.Size(165, 21)
        Me.MetroCheckBox2.TabIndex = 90
        Me.MetroCheckBox2.Text = "Disable Emblems"
        Me.MetroCheckBox2.UseSelectable = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 714)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.MetroCheckBox2)
        Me.Controls.Add(Me.MetroLabel6)
        Me.Controls.Add(Me.MetroCheckBox1)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.chkRemovePartModels)
        Me.Controls.Add(Me.txtTargetWeaponType)
        Me.Controls.Add(Me.lblProgramVersion)
        Me.Controls.Add(Me.lblCombinedWarning2)
        Me.Controls.Add(Me.lblCombinedWarning1)
        Me.Controls.Add(Me.txtTargetWeaponName)
        Me.Controls.Add(Me.txtTargetWeaponID)
        Me.Controls.Add(Me.directoryList)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.txtModNativePCPath)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.cmdReplaceWeapon)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.txtSearchBox)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.cmdBrowseModNativePC)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.cmdOpenSettings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Resizable = False
        Me.Text = "MHW Easy Weapon Replacer"
        CType(Me.MetroStyleManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroStyleManager1 As MetroFramework.Components.MetroStyleManager
    Friend WithEvents cmdOpenSettings As MetroFramework.Controls.MetroTile
    Friend WithEvents DataGrid As MetroFramework.Controls.MetroGrid
    Friend WithEvents cmdBrowseModNativePC As MetroFramework.Controls.MetroTile
    Friend WithEvents cmdRefresh As MetroFramework.Controls.MetroTile
    Friend WithEvents cmdReplaceWeapon As MetroFramework.Controls.MetroTile
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtSearchBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtModNativePCPath As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents directoryList As ListBox
    Friend WithEvents txtTargetWeaponName As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtTargetWeaponID As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Type As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents ModelName As DataGridViewTextBoxColumn
    Friend WithEvents ModelType As DataGridViewTextBoxColumn
    Friend WithEvents MainModel As DataGridViewTextBoxColumn
    Friend WithEvents PartModel As DataGridViewTextBoxColumn
    Friend WithEvents lblCombinedWarning2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblCombinedWarning1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblProgramVersion As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtTargetWeaponType As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroCheckBox2 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroCheckBox1 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkRemovePartModels As MetroFramework.Controls.MetroCheckBox
End Class
