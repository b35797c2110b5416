''' <summary>
''' Runs the program's forms on one thread of their own with a message loop, as the program does,
''' and answers the message boxes and folder dialogs that they open while a test runs.
''' </summary>
Module Ui
    ''' <summary>Each message box shown, as "caption: text", in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly SettingsFile As String = Path.Combine(Application.StartupPath, "settings.ini")
    Private marshal As Control

    Sub New()
        Directory.SetCurrentDirectory(Folder)
        Dim ready As New Threading.ManualResetEvent(False)
        Dim made As Control = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                made = New Control
                made.CreateControl()
                Dim timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                timer.Start()
                ready.Set()
                Application.Run()
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
        marshal = made
    End Sub

    ''' <summary>Runs the action on the forms' thread, then lets it handle what the action posted.</summary>
    Public Sub Run(action As Action)
        marshal.Invoke(New MethodInvoker(
            Sub()
                action()
                Application.DoEvents()
            End Sub))
    End Sub

    ''' <summary>The weapon table the table and install tests start with.</summary>
    Public ReadOnly Table As String() = {
        "swd,swd012,Iron Sword,Single,swd012,",
        "axe,axe020,Hunter Axe,Combined,axe020,axe520",
        "swd,swd033,Bone Blade,Single,swd033,"}

    Public ReadOnly Property Main As frmMain
        Get
            Return Easy_Weapon_Replacer.My.Forms.frmMain
        End Get
    End Property

    Public ReadOnly Property SettingsWindow As frmSettings
        Get
            Return Easy_Weapon_Replacer.My.Forms.frmSettings
        End Get
    End Property

    ''' <summary>
    ''' Opens the main window afresh, as a new start of the program, with settings.ini holding the
    ''' given text (Nothing: no file), in UTF-8 with a byte order mark unless another encoding is given.
    ''' </summary>
    Public Sub Start(Optional settings As String = Nothing, Optional encoding As Text.Encoding = Nothing)
        Easy_Weapon_Replacer.My.Forms.frmSettings = Nothing
        Easy_Weapon_Replacer.My.Forms.frmMain = Nothing
        rootPath = Nothing
        DarkModeEnabled = False
        targetWeaponIDFieldEnabled = False
        File.Delete(SettingsFile)
        If settings IsNot Nothing Then File.WriteAllText(SettingsFile, settings, If(encoding, Text.Encoding.UTF8))
        Messages.Clear()
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a row of the main window's grid.</summary>
    Public Sub ClickRow(row As Integer)
        Raise(Main.DataGrid, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(0, row, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
    End Sub

    ''' <summary>Raises one of a control's own events, as the user's click or key does.</summary>
    Public Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                                  Nothing, {e.GetType}, Nothing).Invoke(control, {e})
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList
            If form.GetType.Name = "MessageBoxForm" Then
                Messages.Add(form.Text & ": " & form.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form).ToString)
                form.Close()
            ElseIf form.Controls.OfType(Of TreeView).Any Then
                ' A folder dialog: picks the user's own folder, as Environment's Personal folder.
                Dim tree As TreeView = form.Controls.OfType(Of TreeView).First
                tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(node) node.Text = "Personal")
                form.Controls.OfType(Of Button).First(Function(button) button.Text = "OK").PerformClick()
            End If
        Next
    End Sub
End Module
