' Lists the programs registered under the per-user and machine-wide Uninstall registry keys in a
' list view. It shows details of the clicked entry in a side panel and lets the user open an
' uninstall wizard or delete an entry's registry key. FillListView reads each subkey into shared
' scratch fields, trims its icon path with Stripper, and stores the key's path and hive in the
' item's sub-items, which the click and delete handlers later index into. MouseUp copies the
' clicked item's sub-items into labels and loads its icon through a fresh IconHandler. View and
' side-panel state are read from the registry on load and written back on close.
Imports System.IO
Imports Microsoft.Win32
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Public temp As String
    ''' <summary>
    ''' Holds the subkey path of each listed key by listing position. It starts with 257 slots,
    ''' FillListView grows it by 256 once its counter passes the last slot, and every FillListView
    ''' call fills it from slot 0.
    ''' </summary>
    Public KeysPath(256) As String
    ''' <summary>
    ''' DisplayName through HelpLink are scratch values that FillListView overwrites for each subkey
    ''' it reads. DisplayIcon is also read back by Stripper when the extension ends the value.
    ''' </summary>
    Public DisplayName As String
    Public DisplayIcon As String
    Public UninstallString As String
    Public URLUpdateInfo As String
    Public PublisherInfo As String
    Public HelpLink As String
    Public AppPath As String
    ''' <summary>
    ''' Both refresh handlers set this to 1. The next FillListView call then clears the list and
    ''' resets it to 0, so the second call of the pair appends instead of clearing what the first
    ''' call just added.
    ''' </summary>
    Public RefreshListing As Integer
    ''' <summary>
    ''' These are the standard Win32 message ids for the session-end query sent before logoff or
    ''' shutdown, and for the message that cancels modes such as mouse capture.
    ''' </summary>
    Const WM_QUERYENDSESSION = &H11
    Const WM_CANCELMODE = &H1F
    ''' <summary>
    ''' WndProc sets this to 1 when an end-session query arrives.
    ''' </summary>
    Public NeedRestart As Int32
    ''' <summary>
    ''' FillListView passes these to GetRootKeyAndPath and then uses them as the hive and subkey
    ''' path of each read. The hive also goes into sub-item 2's Tag for DeleteKey.
    ''' </summary>
    Private RootKey As RegistryKey
    Private strPath As String
    ''' <summary>
    ''' The Large Icons and Details menu handlers set this. SaveSetting stores the list view's
    ''' actual View, not this field.
    ''' </summary>
    Public ViewType As String

#Region "Icon Handler"

    ''' <summary>
    ''' Loads shell icons into image lists and records in ExtArray the key each image was added
    ''' under, so a repeated file or extension returns its existing image index. That index is the
    ''' key's position in ExtArray, which matches the image index only while every image in the
    ''' small list was added through this same instance, in order, starting from an empty list.
    ''' </summary>
    Public Class IconHandler

        Public ExtArray As ArrayList

        <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="ExtractIcon", CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Private Shared Function ExtractIcon(ByVal hIcon As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
        End Function

        <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="DestroyIcon", CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
        Friend Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
        End Function

        Public Sub New()
            ExtArray = New ArrayList
        End Sub

        ''' <summary>
        ''' Extracts one icon from Filename, adds it to both lists, and returns its index in the
        ''' small list. With Generic True the cache lookup is skipped but Filename is still
        ''' appended, so it can appear more than once and IndexOf then returns its first position.
        ''' </summary>
        Public Function AddIconByFile(ByVal Filename As String, ByVal IconIndex As Integer, ByRef SmallImageList As ImageList, Optional ByVal LargeImageList As ImageList = Nothing, Optional ByVal Generic As Boolean = False) As Integer

            If Not Generic And ExtArray.IndexOf(Filename) >= 0 Then Return ExtArray.IndexOf(Filename)
            Dim IconHandle As IntPtr
            IconHandle = ExtractIcon(IntPtr.Zero, Filename, IconIndex)
            ' ExtractIcon yields 0 when the file has no icon at that index and 1 when the file is
            ' not an icon source. In either case the first icon of Shell32.dll stands in.
            If IconHandle.ToInt32() <= 1 Then
                IconHandle = ExtractIcon(IntPtr.Zero, "Shell32.dll", 0)
            End If
            Dim ico As System.Drawing.Icon
            ico = System.Drawing.Icon.FromHandle(IconHandle)
            SmallImageList.Images.Add(ico)
            If Not LargeImageList Is Nothing Then LargeImageList.Images.Add(ico)
            DestroyIcon(IconHandle)
            ExtArray.Add(Filename)
            ' Both lists grow in step, so this small-list index also addresses the same image in
            ' the large list.
            Return SmallImageList.Images.Count - 1
        End Function

        ''' <summary>
        ''' Resolves an extension through HKEY_CLASSES_ROOT: the extension key's default value names
        ''' a file type, and that type's DefaultIcon default value has the form file,index. For
        ''' example, a DefaultIcon of C:\Dir\app.exe,2 gives IconIndex 2 and File C:\Dir\app.exe.
        ''' </summary>
        Public Function AddIconByExt(ByVal Ext As String, ByRef SmallImageList As ImageList, Optional ByVal LargeImageList As ImageList = Nothing) As Integer

            If ExtArray.IndexOf(Ext) >= 0 Then Return ExtArray.IndexOf(Ext)
            Dim File As String
            Dim IconIndex As Integer
            Dim IconHandle As IntPtr
            ' Any failure falls to the Catch. A missing key makes OpenSubKey return Nothing so the
            ' chained call throws, and a DefaultIcon value with no comma makes Split(...)(1) throw
            ' an index error.
            Try
                File = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(Ext).GetValue("")
                File = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(File).OpenSubKey("DefaultIcon").GetValue("")
                ' IconIndex is an Integer, so the text after the comma is converted implicitly,
                ' and a non-numeric suffix throws and also lands in the Catch.
                IconIndex = File.Split(",")(1)
                File = File.Split(",")(0)
                IconHandle = ExtractIcon(IntPtr.Zero, File, IconIndex)
                SmallImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
                If Not LargeImageList Is Nothing Then LargeImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
            Catch ex As Exception
                File = "Shell32.dll"
                IconIndex = 0
                IconHandle = ExtractIcon(IntPtr.Zero, File, IconIndex)
                SmallImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
                If Not LargeImageList Is Nothing Then LargeImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
            End Try
            DestroyIcon(IconHandle)
            ' The extension is recorded only after its image is added, which keeps ExtArray
            ' positions aligned with image indexes.
            ExtArray.Add(Ext)
            Return SmallImageList.Images.Count - 1
        End Function

        ''' <summary>
        ''' Adds the Shell32.dll icon at index 3 and records "folder" so ExtArray stays aligned with
        ''' the image lists. There is no cache check, so each call adds another copy.
        ''' </summary>
        Public Sub AddFolder(ByRef SmallImageList As ImageList, Optional ByVal LargeImageList As ImageList = Nothing)

            Dim IconHandle As IntPtr
            IconHandle = ExtractIcon(IntPtr.Zero, "Shell32.dll", 3)
            SmallImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
            If Not LargeImageList Is Nothing Then LargeImageList.Images.Add(System.Drawing.Icon.FromHandle(IconHandle))
            DestroyIcon(IconHandle)
            ExtArray.Add("folder")
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' Writes the view mode and panel state back to the registry every time the form closes.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        SaveSetting()
    End Sub

    ''' <summary>
    ''' AppPath must be set before FillListView runs, because its fallback icon path is built from
    ''' it. GetSetting returns the stored panel flag and also applies the stored view mode, and only
    ''' "1" shows the side panel.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        AppPath = Application.StartupPath
        If GetSetting() <> "1" Then
            Me.ShowSidePanelToolStripMenuItem.Checked = False
            Me.SplitContainer1.Panel2Collapsed = True

        Else
            Me.ShowSidePanelToolStripMenuItem.Checked = True
            Me.SplitContainer1.Panel2Collapsed = False
        End If
        ' Per-user entries are listed first. RefreshListing is still 0 here, so neither call
        ' clears the list and the machine-wide entries follow the per-user ones.
        FillListView("My Computer\HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
        FillListView("My Computer\HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
    End Sub

    Private Sub LargeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles LargeIconsToolStripMenuItem.Click
        Me.lvwPathFiles.View = View.LargeIcon
        ViewType = "Large"
    End Sub

    Private Sub ListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Me.lvwPathFiles.View = View.List
    End Sub

    Private Sub DetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles DetailsToolStripMenuItem1.Click
        Me.lvwPathFiles.View = View.Details
        ViewType = "Detailed"
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Registered only enables or disables this button for later clicks. The wizard opens whenever
    ''' a click in the list has loaded a display name.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Registered = False Then
            ToolStripButton2.Enabled = False
        Else
            ToolStripButton2.Enabled = True
        End If
        If Trim(lbDisplayName.Text) = "" Then

        Else
            Wizard.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Opens the wizard on any double-click in the list, without the display-name check the buttons
    ''' apply.
    ''' </summary>
    Private Sub lvwPathFiles_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lvwPathFiles.MouseDoubleClick
        Wizard.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shows the clicked entry's details in the side panel, using the sub-item layout that
    ''' FillListView builds.
    ''' </summary>
    Private Sub lvwPathFiles_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lvwPathFiles.MouseUp
        Dim I As Integer


        ' GetItemAt returns Nothing over empty space, so reading Index throws, and the handler
        ' then hides the detail labels and stops.
        Try
            I = Me.lvwPathFiles.GetItemAt(e.X, e.Y).Index
        Catch exmsg As Exception
            lbPublisher.Visible = False
            lbDisplayName.Visible = False
            lbHelpLink.Visible = False
            lbUpdateInfo.Visible = False
            Exit Sub
        End Try
        ' Each label is made visible only when its text is non-empty. A label left visible by an
        ' earlier click stays visible even if the new text is empty.
        lbDisplayName.Text = Me.lvwPathFiles.Items(I).SubItems(0).Text
        If lbDisplayName.Text <> "" Then lbDisplayName.Visible = True
        Me.Label5.Text = Me.lvwPathFiles.Items(I).SubItems(1).Text
        lbPublisher.Text = Me.lvwPathFiles.Items(I).SubItems(3).Text
        If lbPublisher.Text <> "" Then lbPublisher.Visible = True
        lbUpdateInfo.Text = Me.lvwPathFiles.Items(I).SubItems(4).Text
        If lbUpdateInfo.Text <> "" Then lbUpdateInfo.Visible = True
        lbHelpLink.Text = Me.lvwPathFiles.Items(I).SubItems(5).Text
        If lbHelpLink.Text <> "" Then lbHelpLink.Visible = True
        Me.TextBox1.Text = Me.lvwPathFiles.Items(I).SubItems(6).Text

        ' A new IconHandler starts with an empty cache, so every click extracts the icon again and
        ' appends it to both image lists. ImgIndex is the new last index, and reading it from the
        ' large list relies on both lists having the same count.
        Dim Images As New IconHandler
        Dim ImgIndex As Integer
        ImgIndex = Images.AddIconByFile(Me.Label5.Text, 0, Me.imlSmallListView, Me.imlLargeListView)
        Me.UninstallIcon.Image = Me.imlLargeListView.Images.Item(ImgIndex)
        Me.UninstallIcon.Visible = True

    End Sub

    ''' <summary>
    ''' Cuts an icon-path value down to a bare file path, dropping any ",index" suffix and one
    ''' leading character such as a quote. The match ignores case; a value with neither extension,
    ''' such as a DLL's, is cut at its first comma. Example: "C:\Prog\app.exe,0" has length 17 and
    ''' ".exe" at position 12, so len2 = 5, Left = 2, and the first 15 characters "C:\Prog\app.exe"
    ''' remain.
    ''' </summary>
    Public Function Stripper(ByVal FilePath As String) As String
        ' All these locals are Object, so the comparisons and arithmetic below are late-bound.
        ' InStr returns a 1-based position or 0 when absent, and a non-zero findexe counts as
        ' True.
        Dim find, len2, Length, findexe, Left As Object
        Length = Len(FilePath)
        find = InStr(FilePath, ".ico", CompareMethod.Text)
        findexe = InStr(FilePath, ".exe", CompareMethod.Text)
        ' .exe is checked first, so a value containing both extensions is cut after the .exe.
        If (findexe) Then
            len2 = Length - findexe
            ' A len2 of 3 means the extension ends the value, and the function then returns the
            ' form's DisplayIcon field. FillListView sets that field to this same value just
            ' before calling, but any other caller gets the field rather than its argument.
            If len2 = 3 Then
                Stripper = DisplayIcon
            Else
                Left = len2 - 3
                Stripper = FilePath.Substring(0, Length - Left)
                ' Only this .exe branch drops a leading character. For a 12-character value that
                ' opens with a quote and has .exe at 6, 9 characters are kept, the colon then sits
                ' at 3, and the quote is removed to leave C:\a.exe.
                If InStr(Stripper, ":", CompareMethod.Binary) <> 2 Then Stripper = Stripper.Remove(0, 1)
            End If
        ElseIf find = 0 Then
            ' A value with neither extension and no comma is returned whole.
            Stripper = Split(FilePath, ",")(0)
        Else
            ' This .ico branch mirrors the .exe one but keeps any leading character.
            len2 = Length - find
            If len2 = 3 Then
                Stripper = DisplayIcon
            Else
                Left = len2 - 3
                Stripper = FilePath.Substring(0, Length - Left)
            End If

        End If

    End Function

    ''' <summary>
    ''' Records the first selected index for the delete handlers and shows that entry's registry
    ''' path from sub-item 2.
    ''' </summary>
    Private Sub lvwPathFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles lvwPathFiles.SelectedIndexChanged
        Dim value As Object
        If Me.lvwPathFiles.SelectedIndices.Count <= 0 Then Exit Sub

        value = Me.lvwPathFiles.SelectedIndices(0)
        ' one or more items are selected
        If (value >= 0) Then
            SelIndex = value
            Me.TextBox2.Text = Me.lvwPathFiles.Items(value).SubItems(2).Text
        End If


    End Sub

    ''' <summary>
    ''' Uses the same guard as the toolbar uninstall button, so nothing happens until a click in the
    ''' list has filled lbDisplayName.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If Trim(lbDisplayName.Text) = "" Then

        Else
            If Registered = False Then
                Button1.Enabled = False
            Else
                Button1.Enabled = True
            End If
            Wizard.Show()
            Me.Hide()

        End If
    End Sub

    Public Function RemoveKey() As Int32
    End Function

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim AppPath As String
        AppPath = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath)

    End Sub

    ''' <summary>
    ''' Setting RefreshListing makes the first FillListView call clear the list, and the second call
    ''' appends.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        RefreshListing = 1
        FillListView("My Computer\HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
        FillListView("My Computer\HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
    End Sub

    ''' <summary>
    ''' Sub-item layout, which the MouseUp and delete handlers index into: 0 name, 1 icon path, 2
    ''' strPath (its Tag the hive), 3 publisher, 4 URLUpdateInfo, 5 HelpLink, 6 uninstall string.
    ''' Only keys with both DisplayName and UninstallString are listed.
    ''' </summary>
    Public Sub FillListView(ByVal RegistryPath As String)
        Dim SetIcon As New FileIcons
        Dim i, CurKeyInt As Integer
        Dim lvi As ListViewItem
        Dim ColValues() As String
        Dim Col As ListViewItem.ListViewSubItem
        If RefreshListing = 1 Then
            Me.lvwPathFiles.Items.Clear()
            RefreshListing = 0
        End If
        CurKeyInt = 0
        GetRootKeyAndPath(RegistryPath, RootKey, strPath)
        ' GetAllKeys lists the subkey names under the Uninstall path. Each name is appended to
        ' RegistryPath and resolved again, which overwrites RootKey and strPath for that subkey.
        ColValues = GetAllKeys(RootKey, strPath)
        For i = 0 To ColValues.GetUpperBound(0)
            GetRootKeyAndPath(RegistryPath & ColValues(i), RootKey, strPath)
            DisplayIcon = GetSettingString(RootKey, strPath, "DisplayIcon", False)
            DisplayName = GetSettingString(RootKey, strPath, "DisplayName", False)
            UninstallString = GetSettingString(RootKey, strPath, "UninstallString", False)
            URLUpdateInfo = GetSettingString(RootKey, strPath, "URLUpdateInfo", False)
            PublisherInfo = GetSettingString(RootKey, strPath, "Publisher", False)
            HelpLink = GetSettingString(RootKey, strPath, "HelpLink", False)
            ' Entries missing a name or an uninstall command are skipped and do not advance
            ' CurKeyInt, so KeysPath holds listed entries only, with no gaps.
            If UninstallString <> "" And DisplayName <> "" Then
                ' Grows the array once the counter passes its last slot. At CurKeyInt 257 it is
                ' resized to an upper bound of 513, so indexes 0 to 513 exist.
                If CurKeyInt > KeysPath.GetUpperBound(0) Then ReDim Preserve KeysPath(CurKeyInt + 256)
                If Trim(DisplayIcon) <> "" Then
                    DisplayIcon = Stripper(DisplayIcon)
                    KeysPath(CurKeyInt) = strPath
                    ' A trimmed icon path that names an existing file is shown as is. Otherwise
                    ' the program's own executable in AppPath stands in, as it also does when the
                    ' key has no DisplayIcon.
                    If File.Exists(DisplayIcon) Then

                        lvi = Me.lvwPathFiles.Items.Add(DisplayName)
                        lvi.Tag = DisplayIcon
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = DisplayIcon
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = strPath
                        Col.Tag = RootKey
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = PublisherInfo
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = URLUpdateInfo
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = HelpLink
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = UninstallString
                        lvi.SubItems.Add(Col)


                    Else
                        DisplayIcon = AppPath & "\cleanse.exe"

                        lvi = Me.lvwPathFiles.Items.Add(DisplayName)
                        lvi.Tag = AppPath & "\cleanse.exe"
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = DisplayIcon
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = strPath
                        Col.Tag = RootKey
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = PublisherInfo
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = URLUpdateInfo
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = HelpLink
                        lvi.SubItems.Add(Col)
                        Col = New ListViewItem.ListViewSubItem
                        Col.Text = UninstallString
                        lvi.SubItems.Add(Col)

                    End If
                Else
                    KeysPath(CurKeyInt) = strPath
                    DisplayIcon = AppPath & "\cleanse.exe"
                    lvi = Me.lvwPathFiles.Items.Add(DisplayName)
                    lvi.Tag = AppPath & "\cleanse.exe"
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = DisplayIcon
                    lvi.SubItems.Add(Col)
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = strPath
                    Col.Tag = RootKey
                    lvi.SubItems.Add(Col)
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = PublisherInfo
                    lvi.SubItems.Add(Col)
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = URLUpdateInfo
                    lvi.SubItems.Add(Col)
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = HelpLink
                    lvi.SubItems.Add(Col)
                    Col = New ListViewItem.ListViewSubItem
                    Col.Text = UninstallString
                    lvi.SubItems.Add(Col)

                End If
                CurKeyInt = CurKeyInt + 1
            End If
        Next i

        ' Create filesupport & icon support -}
        SetIcon.GetFileIcons(DisplayIcon, Me.lvwPathFiles)
        Me.lvwPathFiles.AutoArrange = True

    End Sub


    ''' <summary>
    ''' On an end-session query the real message is not passed to the base class; instead a new
    ''' WM_CANCELMODE message is handled, the user is told the program must finish, and NeedRestart
    ''' records the request. Every other message goes through unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If (m.Msg = WM_QUERYENDSESSION) Then
            'then it's the Windows Shutdown event

            'so arbitrarily cancel the Shutdown Event
            Dim message As New System.Windows.Forms.Message
            message.Msg = WM_CANCELMODE
            MyBase.WndProc(message)
            MsgBox("Cleanse needs to finish before your computer can be restarted")
            NeedRestart = 1
        Else
            MyBase.WndProc(m)
        End If
    End Sub
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        SplitContainer1.Panel2Collapsed = True
        ShowSidePanelToolStripMenuItem.Checked = False
    End Sub

    Private Sub ShowSidePanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ShowSidePanelToolStripMenuItem.Click
        ShowHidePanel()
    End Sub
    ''' <summary>
    ''' Toggles the menu check and the panel's collapsed state together so they stay in step. Both
    ''' side-panel menu items route here.
    ''' </summary>
    Public Sub ShowHidePanel()
        If Me.ShowSidePanelToolStripMenuItem.Checked Then
            Me.ShowSidePanelToolStripMenuItem.Checked = False
            Me.SplitContainer1.Panel2Collapsed = True
        Else
            Me.ShowSidePanelToolStripMenuItem.Checked = True
            ShowSidePanelToolStripMenuItem1.Select()
            Me.SplitContainer1.Panel2Collapsed = False
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads the panel flag and view mode from the machine-wide key that SaveSetting writes. Only
    ''' "Detailed" gives the details view, and any other stored value gives large icons.
    ''' </summary>
    Public Function GetSetting() As String
        Dim tmp2 As String
        GetSetting = GetSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ShowPanel", False)
        tmp2 = GetSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ViewType", False)
        If tmp2 = "Detailed" Then
            Me.lvwPathFiles.View = View.Details
        Else
            Me.lvwPathFiles.View = View.LargeIcon
        End If
    End Function
    ''' <summary>
    ''' Stores the list view's current View rather than ViewType, so any view other than Details is
    ''' saved as "Large".
    ''' </summary>
    Public Function SaveSetting() As Int32
        If Me.lvwPathFiles.View = View.Details Then
            SaveSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ViewType", "Detailed", ModReg.SaveStringType.REG_SZ)
        Else
            SaveSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ViewType", "Large", ModReg.SaveStringType.REG_SZ)
        End If
        If Me.ShowSidePanelToolStripMenuItem.Checked Then
            SaveSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ShowPanel", "1", ModReg.SaveStringType.REG_SZ)
        Else
            SaveSettingString(Registry.LocalMachine, "SOFTWARE\Cleanse", "ShowPanel", "0", ModReg.SaveStringType.REG_SZ)
        End If
    End Function
    Private Sub ShowSidePanelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ShowSidePanelToolStripMenuItem1.Click
        ShowHidePanel()
    End Sub
    Private Sub lbHelpLink_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lbHelpLink.LinkClicked
        OpenAddress(Me.lbHelpLink.Text)
    End Sub

    Private Sub lbUpdateInfo_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lbUpdateInfo.LinkClicked
        OpenAddress(Me.lbUpdateInfo.Text)
    End Sub

    ''' <summary>
    ''' Windows opens an address through its shell. Mono on Linux does not hand an address on to
    ''' the desktop's opener, so xdg-open is run for it there.
    ''' </summary>
    Private Shared Sub OpenAddress(ByVal Address As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The address is wrapped in double quotes so xdg-open receives it as one argument even
            ' when it contains spaces.
            System.Diagnostics.Process.Start("xdg-open", """" & Address & """")
        Else
            System.Diagnostics.Process.Start(Address)
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub UninstallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UninstallToolStripMenuItem.Click
        If Trim(lbDisplayName.Text) = "" Then

        Else
            If Registered = False Then
                UninstallToolStripMenuItem.Enabled = False
            Else
                UninstallToolStripMenuItem.Enabled = True
            End If
            Wizard.Show()
            Me.Hide()
        End If

    End Sub

    Private Sub RefreshViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RefreshViewToolStripMenuItem.Click
        RefreshListing = 1
        FillListView("My Computer\HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
        FillListView("My Computer\HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
    End Sub

    ''' <summary>
    ''' Deletes the selected entry's registry key and list item after a Yes answer. The Registered
    ''' check only sets this item's Enabled state for later clicks.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(lbDisplayName.Text) = "" Then
        Else
            If Registered = False Then
                ToolStripMenuItem2.Enabled = False
            Else
                ToolStripMenuItem2.Enabled = True
            End If
            ' SelIndex comes from SelectedIndexChanged, and SubItems(2) holds the strPath that
            ' FillListView stored for this entry, with the hive it was listed from as its Tag.
            If MsgBox(lvwPathFiles.Items(SelIndex).SubItems(2).Text & " will be removed from the registry  are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DeleteKey(lvwPathFiles.Items(SelIndex).SubItems(2).Tag, lvwPathFiles.Items(SelIndex).SubItems(2).Text)
                lvwPathFiles.Items(SelIndex).Remove()
                ' SelIndex still points at the removed item's place, so Delete waits for a new click.
                lbDisplayName.Text = ""
            Else

            End If


        End If

    End Sub

    ''' <summary>
    ''' This is the toolbar twin of the Delete menu item, with the same guard, confirmation and
    ''' removal.
    ''' </summary>
    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        If Trim(lbDisplayName.Text) = "" Then
        Else
            If Registered = False Then
                ToolStripButton4.Enabled = False
            Else
                ToolStripButton4.Enabled = True
            End If
            If MsgBox(lvwPathFiles.Items(SelIndex).SubItems(2).Text & " will be removed from the registry  are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DeleteKey(lvwPathFiles.Items(SelIndex).SubItems(2).Tag, lvwPathFiles.Items(SelIndex).SubItems(2).Text)
                lvwPathFiles.Items(SelIndex).Remove()
                ' SelIndex still points at the removed item's place, so Delete waits for a new click.
                lbDisplayName.Text = ""
            Else

            End If


        End If

    End Sub
    ''' <summary>
    ''' Defaults to False, so each guarded button or menu item disables itself on its first click,
    ''' though the action of that click still runs.
    ''' </summary>
    Public Registered As Boolean
    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RegisterToolStripMenuItem.Click
        Register.Show()

    End Sub
    ''' <summary>
    ''' Index of the first selected list item, written by SelectedIndexChanged and read by both
    ''' delete handlers. It is 0 until a selection occurs.
    ''' </summary>
    Public SelIndex As Integer
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        search.Show()
    End Sub
End Class
