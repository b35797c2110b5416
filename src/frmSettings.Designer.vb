<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.MetroStyleManager2 = New MetroFramework.Components.MetroStyleManager(Me.components)
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.txtRootFolder = New MetroFramework.Controls.MetroTextBox()
        Me.cmdBrowseFolders = New MetroFramework.Controls.MetroButton()
        Me.cmdSaveAndClose = New MetroFramework.Controls.MetroButton()
        Me.cmdResetSettings = New MetroFramework.Controls.MetroButton()
        Me.chkDarkMode = New MetroFramework.Controls.MetroCheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkTargetWeaponIDField = New MetroFramework.Controls.MetroCheckBox()
        CType(Me.MetroStyleManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetroStyleManager2
        '
        Me.MetroStyleManager2.Owner = Me
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(55, 60)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(341, 19)
        Me.MetroLabel2.TabIndex = 37
        Me.MetroLabel2.Text = "Enter the path for the Monster Hunter World Root folder."
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Location = New System.Drawing.Point(27, 100)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(83, 19)
        Me.MetroLabel1.TabIndex = 36
        Me.MetroLabel1.Text = "Root Folder:"
        '
        'txtRootFolder
        '
        '
        '
        '
        Me.txtRootFolder.CustomButton.Image = Nothing
        Me.txtRootFolder.CustomButton.Location = New System.Drawing.Point(183, 1)
        Me.txtRootFolder.CustomButton.Name = ""
        Me.txtRootFolder.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.txtRootFolder.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtRootFolder.CustomButton.TabIndex = 1
        Me.txtRootFolder.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtRootFolder.CustomButton.UseSelectable = True
        Me.txtRootFolder.CustomButton.Visible = False
        Me.txtRootFolder.Lines = New String(-1) {}
        Me.txtRootFolder.Location = New System.Drawing.Point(128, 100)
        Me.txtRootFolder.MaxLength = 32767
        Me.txtRootFolder.Name = "txtRootFolder"
        Me.txtRootFolder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRootFolder.PromptText = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"
        Me.txtRootFolder.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRootFolder.SelectedText = ""
        Me.txtRootFolder.SelectionLength = 0
        Me.txtRootFolder.SelectionStart = 0
        Me.txtRootFolder.ShortcutsEnabled = True
        Me.txtRootFolder.Size = New System.Drawing.Size(205, 23)
        Me.txtRootFolder.TabIndex = 35
        Me.txtRootFolder.TabStop = False
        Me.txtRootFolder.UseSelectable = True
        Me.txtRootFolder.WaterMark = "C:\Program Files (x86)\Steam\steamapps\common\Monster Hunter World"
        Me.txtRootFolder.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRootFolder.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'cmdBrowseFolders
        '
        Me.cmdBrowseFolders.Location = New System.Drawing.Point(348, 100)
        Me.cmdBrowseFolders.Name = "cmdBrowseFolders"
        Me.cmdBrowseFolders.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseFolders.TabIndex = 39
        Me.cmdBrowseFolders.Text = "Browse"
        Me.cmdBrowseFolders.UseSelectable = True
        '
        'cmdSaveAndClose
        '
        Me.cmdSaveAndClose.Location = New System.Drawing.Point(305, 191)
        Me.cmdSaveAndClose.Name = "cmdSaveAndClose"
        Me.cmdSaveAndClose.Size = New System.Drawing.Size(122, 23)
        Me.cmdSaveAndClose.TabIndex = 40
        Me.cmdSaveAndClose.Text = "Save and Close"
        Me.cmdSaveAndClose.UseSelectable = True
        '
        'cmdResetSettings
        '
        Me.cmdResetSettings.Location = New System.Drawing.Point(35, 191)
        Me.cmdResetSettings.Name = "cmdResetSettings"
        Me.cmdResetSettings.Size = New System.Drawing.Size(100, 23)
        Me.cmdResetSettings.TabIndex = 41
        Me.cmdResetSettings.Text = "Reset to default"
        Me.cmdResetSettings.UseSelectable = True
        '
        'chkDarkMode
        '
        Me.chkDarkMode.AutoSize = True
        Me.chkDarkMode.Location = New System.Drawing.Point(27, 161)
        Me.chkDarkMode.Name = "chkDarkMode"
        Me.chkDarkMode.Size = New System.Drawing.Size(86, 15)
        Me.chkDarkMode.TabIndex = 42
        Me.chkDarkMode.Text = "Dark Theme"
        Me.chkDarkMode.UseSelectable = True
        '
        'chkTargetWeaponIDField
        '
        Me.chkTargetWeaponIDField.AutoSize = True
        Me.chkTargetWeaponIDField.Location = New System.Drawing.Point(27, 129)
        Me.chkTargetWeaponIDField.Name = "chkTargetWeaponIDField"
        Me.chkTargetWeaponIDField.Size = New System.Drawing.Size(182, 15)
        Me.chkTargetWeaponIDField.TabIndex = 43
        Me.chkTargetWeaponIDField.Text = "Unlock Target Weapon ID field"
        Me.chkTargetWeaponIDField.UseSelectable = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 237)
        Me.Controls.Add(Me.chkTargetWeaponIDField)
        Me.Controls.Add(Me.chkDarkMode)
        Me.Controls.Add(Me.cmdResetSettings)
        Me.Controls.Add(Me.cmdSaveAndClose)
        Me.Controls.Add(Me.cmdBrowseFolders)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.txtRootFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Resizable = False
        Me.Text = "Settings"
        CType(Me.MetroStyleManager2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MetroStyleManager2 As MetroFramework.Components.MetroStyleManager
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtRootFolder As MetroFramework.Controls.MetroTextBox
    Friend WithEvents cmdSaveAndClose As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdBrowseFolders As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdResetSettings As MetroFramework.Controls.MetroButton
    Friend WithEvents chkDarkMode As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents chkTargetWeaponIDField As MetroFramework.Controls.MetroCheckBox
End Class
