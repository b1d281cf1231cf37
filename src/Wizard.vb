' Guides the removal of one program through four clicks of the Next button, driven by the WizNext
' counter: run the program's own uninstall command, search the registry and the system drive for
' leftovers, show what was found, then delete what stays checked. The search terms come from
' frmMain. The display name, cut by Numbers, becomes the file term in Label4. The last segment of
' TextBox2, cut by RegSearchName, becomes the registry term in cboFind. Registry matches go into
' LV with their key path and file matches into Fileslv, all checked by default, and DoEvents
' inside both scans lets the stop buttons set StopSearch or FindCancel mid-scan.
Imports Microsoft.Win32
Imports System.IO

Public Class wizard

    ''' <summary>
    ''' The list that last had a mouse-up or selection change; the select and unselect menus act on
    ''' it, and it stays Nothing until one of the two lists is used.
    ''' </summary>
    Public CurList As ListView
    ''' <summary>
    ''' Set to CompareMethod.Text on load and passed to InStr in SearchDrive, so path matches ignore
    ''' case.
    ''' </summary>
    Public objType
    Public StopSearch As Boolean
    ''' <summary>
    ''' Wizard step from 0 to 4, read by cmdNext_Click; steps add one, and ShowFinished adds one
    ''' more, so step 2 can jump straight to 4.
    ''' </summary>
    Private WizNext As Integer
    Private FindCancel As Boolean
    ''' <summary>
    ''' True only while cmdSearch runs, so Button1 sets FindCancel only during a registry scan.
    ''' </summary>
    Private Searching As Boolean
    ''' <summary>
    ''' Root keys that passed IsKey, in the same order as the cboHive items after "Entire registry";
    ''' a Collection is 1-based, so cboHive index 1 matches HiveColl(1).
    ''' </summary>
    Private HiveColl As New Collection
    Private Tick As Integer
    Public ShortName As String

    ''' <summary>
    ''' Runs however the form closes, by Cancel, by Finish or from the window box: the main form's
    ''' listing is refilled from both Uninstall keys, its detail labels are hidden and it is shown
    ''' again.
    ''' </summary>
    Private Sub wizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.RefreshListing = 1
        frmMain.FillListView("My Computer\HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
        frmMain.FillListView("My Computer\HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Uninstall\")
        frmMain.TextBox1.Text = ""
        frmMain.lbPublisher.Visible = False
        frmMain.lbDisplayName.Visible = False
        frmMain.lbHelpLink.Visible = False
        frmMain.lbUpdateInfo.Visible = False
        frmMain.UninstallIcon.Visible = False

        frmMain.Show()
    End Sub

    Private Sub wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tick1.Visible = False
        tick2.Visible = False
        tick3.Visible = False

        Label6.Text = "Uninstalling " & frmMain.lbDisplayName.Text
        ' For example, "App 10" gives "App", which SearchDrive then looks for in every file and
        ' folder path.
        Label4.Text = Numbers(frmMain.lbDisplayName.Text)
        WizNext = 0
        Label6.Visible = True
        objType = CompareMethod.Text
        cboFind.Text = frmMain.TextBox2.Text
        ' Only the text after the last backslash is kept, so the registry search term is the last
        ' segment of that path.
        cboFind.Text = RegSearchName(cboFind.Text)
        cboHive.Items.Add("Entire registry")
        PictureBox1.Image = frmMain.UninstallIcon.Image


        ' A root is offered in the combo only if IsKey accepts it, and the combo and HiveColl are
        ' filled together so their orders match.
        If IsKey(Registry.ClassesRoot, "") Then
            cboHive.Items.Add("HKEY_CLASSES_ROOT")
            HiveColl.Add(Registry.ClassesRoot)
        End If
        If IsKey(Registry.CurrentUser, "") Then
            cboHive.Items.Add("HKEY_CURRENT_USER")
            HiveColl.Add(Registry.CurrentUser)
        End If
        If IsKey(Registry.LocalMachine, "") Then
            cboHive.Items.Add("HKEY_LOCAL_MACHINE")
            HiveColl.Add(Registry.LocalMachine)
        End If
        If IsKey(Registry.Users, "") Then
            cboHive.Items.Add("HKEY_USERS")
            HiveColl.Add(Registry.Users)
        End If
        If IsKey(Registry.CurrentConfig, "") Then
            cboHive.Items.Add("HKEY_CURRENT_CONFIG")
            HiveColl.Add(Registry.CurrentConfig)
        End If
        If IsKey(Registry.DynData, "") Then
            cboHive.Items.Add("HKEY_DYNDATA")
            HiveColl.Add(Registry.DynData)
        End If
        If IsKey(Registry.PerformanceData, "") Then
            cboHive.Items.Add("HKEY_PERFORMANCE_DATA")
            HiveColl.Add(Registry.PerformanceData)
        End If
        Picsun.Visible = False
        Picbun.Visible = True

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If WizNext = 0 Then
            cmdNext.Enabled = False
            Try
                ' Wait is True, so this handler blocks until the uninstall program exits; if Shell
                ' throws, the error is shown and the wizard still moves on to the leftovers
                ' search.
                Shell(frmMain.TextBox1.Text, AppWinStyle.NormalFocus, True)
            Catch ex As Exception
                MessageBox.Show("There was an error using the programs uninstall file. Cleanse will now remove any reduntant registry entries or files.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            WizNext += 1
            tick1.Visible = True

            Picsun.Visible = True
            Picbun.Visible = False

            Picsreg.Visible = False
            Picbreg.Visible = True
            cmdNext.Enabled = True

        ElseIf WizNext = 1 Then

            ' Both scans run in this one click, the registry first and then the drive, with Next
            ' disabled until both return.
            PB.Visible = True
            Button1.Visible = True
            cmdNext.Enabled = False
            cmdSearch()
            tick2.Visible = True

            Picbreg.Visible = False
            Picsreg.Visible = True

            Button1.Visible = False

            Picsclean.Visible = False
            Picbclean.Visible = True

            ' Cleared before the file scan; cmdStopFile sets it to end SearchDrive early.
            StopSearch = False
            PBar2.Visible = True
            cmdStopFile.Visible = True

            Dim windowsDir As String
            windowsDir = System.Environment.SystemDirectory
            ' Keeps only the root of the system directory, so "C:\Windows\system32" becomes "C:\",
            ' and Mono's empty one "/". The file scan then starts at the root of the system drive.
            windowsDir = Path.GetPathRoot(windowsDir & Path.DirectorySeparatorChar)
            SearchDrive(windowsDir)

            PBar2.Visible = False
            cmdStopFile.Visible = False
            tick3.Visible = True
            cmdNext.Enabled = True
            WizNext += 1

        ElseIf WizNext = 2 Then

            ' WizNext becomes 3 here; if ShowFinished runs it becomes 4 and the delete step is
            ' skipped, which happens for unregistered use or when both lists are empty. Otherwise
            ' the user reviews the checked rows and the next click deletes them.
            RegPanel.Visible = True
            WizNext += 1

            If frmMain.Registered = False Then
                MsgBox("UNREGISTERED version does not clean the files just shows them. Get the full version to be able to remove the files and registery entries", MsgBoxStyle.Exclamation)
                ShowFinished()
                Exit Sub
            End If
            If LV.Items.Count = 0 And Fileslv.Items.Count = 0 Then
                ShowFinished()
                Exit Sub
            Else

                Exit Sub
            End If

        ElseIf WizNext = 3 Then
            ' Nothing is deleted unless some row in either list is checked and the user answers
            ' Yes; ShowFinished runs in every case and moves WizNext to 4.
            Dim Answer As Boolean
            If AnyChecked() = True Then
                Answer = MsgBox("Selected entries will be removed from the registry and hard drive are you sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
                If Answer = True Then
                    RemoveCheckedReg()
                    RemoveSelectedItems()
                    RemoveCheckedFiles()
                    LV.Clear()
                End If
            End If

            ShowFinished()
        ElseIf WizNext = 4 Then
            ' Final click: an optional restart, then the form closes, which triggers
            ' wizard_FormClosed.
            If frmMain.NeedRestart = 1 Then
                Dim RestartNow As Boolean
                RestartNow = MsgBox("Your computer needs to restart to complete the unistall process, restart now ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
                If RestartNow Then
                    Shell("shutdown /r")
                End If
            End If

            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both callers reach this with WizNext at 3, so it leaves 4, and the relabelled button's next
    ''' click goes to the restart prompt and close.
    ''' </summary>
    Private Sub ShowFinished()
        RegPanel.Visible = False
        tick3.Visible = True
        Picsclean.Visible = True
        Picbclean.Visible = False
        lblFinished.Visible = True
        Flag.Visible = True
        cmdNext.Text = "Finish >"
        WizNext += 1
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Depth-first walk of the subkeys under strPath in hKey: each subkey whose name holds
    ''' cboFind.Text is listed and checked, and the walk enters matched and unmatched keys alike.
    ''' Only the outermost call, with mStartProg True, drives PB, and every nested call passes
    ''' False.
    ''' </summary>
    Private Sub Search(ByVal hKey As RegistryKey, ByVal strPath As String, ByVal HiveName As String, ByVal mStartProg As Boolean)
        Dim Itm As ListViewItem
        Dim iLow As Integer, iHigh As Integer
        Dim strKeyList() As String
        Dim I As Integer
        Dim strFullPath As String

        If mStartProg Then PB.Value = 0

        If strPath.Length > 0 Then
            ' strFullPath ends with a backslash unless strPath is empty, so child names join
            ' directly: "Software" gives "Software\", and child "App" gives "Software\App".
            strFullPath = ModGen.AddBackSlash(strPath)
        Else
            strFullPath = ""
        End If

        strKeyList = GetAllKeys(hKey, strPath)

        ' A key with no subkeys ends its branch here.
        If strKeyList Is Nothing Then
            Exit Sub
        ElseIf strKeyList.Length = 0 Then
            Exit Sub
        End If

        ' The maximum is the upper bound, one less than the count. With 5 top-level subkeys it is
        ' 4, and the check below stops the bar at 3. Only unmatched keys advance it.
        If mStartProg Then PB.Maximum = strKeyList.GetUpperBound(0)

        iLow = 0
        iHigh = strKeyList.GetUpperBound(0)
        For I = iLow To iHigh

            ' Lets a Button1 click be handled mid-scan; once FindCancel is set, this level
            ' returns, and each enclosing level returns at its next check.
            System.Windows.Forms.Application.DoEvents()
            If FindCancel Then Exit Sub
            If ValidateString(strKeyList(I)) Then
                Itm = LV.Items.Add(strKeyList(I), 2)
                ' This column, the matched key's own path, is the text that RemoveCheckedReg later
                ' passes to DeleteKey.
                Itm.SubItems.Add(strFullPath & ModGen.AddBackSlash(strKeyList(I)))
                Itm.EnsureVisible()
                Itm.Checked = True

            Else
                System.Windows.Forms.Application.DoEvents()
                If FindCancel Then Exit Sub
                If mStartProg Then
                    If PB.Value + 1 < PB.Maximum Then
                        PB.Value = PB.Value + 1
                    End If
                End If
            End If
            Search(hKey, strFullPath & strKeyList(I), HiveName, False)

        Next

    End Sub


    Private Function ValidateString(ByVal TestString As String) As Boolean
        ' InStr gives a 1-based position or 0, so CBool is True on any match; case is ignored, and
        ' an empty cboFind.Text matches every key, since InStr then returns 1.
        ValidateString = CBool(InStr(TestString, cboFind.Text, CompareMethod.Text))
    End Function

    Private Function cmdSearch() As Boolean

        ' Keeps a history of search terms in the combo without duplicates.
        If cboFind.FindStringExact(cboFind.Text) < 0 Then
            cboFind.Items.Add(cboFind.Text)
        End If

        FindCancel = False
        Searching = True
        LV.Items.Clear()
        cmdCancel.Select()
        PB.Visible = True
        ' The scan covers HKLM\Software only, whatever cboHive shows; the key paths it lists are
        ' relative to LocalMachine.
        Search(Registry.LocalMachine, "Software", cboFind.Text, True)


        Tick = 0
        If Not FindCancel Then
            PB.Visible = False
            Label12.Text = "Search complete."
        Else
            Label12.Text = "Search cancelled."
        End If
        Searching = False

    End Function
    Private Function RegSearchName(ByVal Fpath As String) As String
        Dim StartPos As Integer
        Dim Path As String
        StartPos = 1
        Path = Fpath
        Do While StartPos
            StartPos = InStr(Path, "\")
            Path = Path.Substring(StartPos, Len(Path) - StartPos)
        Loop
        RegSearchName = Path
    End Function
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        ' If CurList is still Nothing, the error is skipped and no row changes.
        On Error Resume Next
        Dim Itm As ListViewItem

        With CurList
            .BeginUpdate()
            For Each Itm In .Items
                Itm.Checked = True
            Next
            .EndUpdate()
        End With

    End Sub


    Private Sub mnuUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnselectAll.Click
        On Error Resume Next
        Dim Itm As ListViewItem

        With CurList
            .BeginUpdate()
            For Each Itm In .Items
                Itm.Checked = False
            Next
            .EndUpdate()
        End With
    End Sub

    Private Sub RemoveSelectedItems()
        'remove selected items in the list box

        Dim curLv As ListView
        Dim lvItem As ListViewItem

        Try
            ' The list is picked by FilePanel's visibility: Fileslv when it shows, LV otherwise.
            If FilePanel.Visible Then
                curLv = Fileslv
            Else
                curLv = LV
            End If
            With curLv
                .BeginUpdate()
                For Each lvItem In .CheckedItems
                    If lvItem.Checked = True Then
                        .Items.Remove(lvItem)
                        ' TextBox1 ends up holding the text of the last row removed.
                        TextBox1.Text = lvItem.Text
                    End If
                Next
                .EndUpdate()
            End With
        Catch ex As Exception
            MessageBox.Show("Error while removing item(s)", "Error", MessageBoxButtons.OK)
        Finally
            ' EndUpdate runs again here, so the list repaints even after an error.
            curLv.EndUpdate()
        End Try

    End Sub

    Private Sub RemoveCheckedReg()
        ' cycle through the list view and remove checked items
        Dim lvItem As ListViewItem

        Try
            With LV
                .BeginUpdate()
                For Each lvItem In .CheckedItems
                    If lvItem.Checked = True Then
                        ' SubItems(1) holds the path Search built, beginning "Software\", so the
                        ' key is deleted under LocalMachine, the hive Search walked.
                        DeleteKey(Registry.LocalMachine, lvItem.SubItems(1).Text)
                    End If
                Next
                .EndUpdate()
            End With
        Catch ex As Exception
            MessageBox.Show("Error while removing item(s)", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub RemoveCheckedFiles()
        Dim item
        ' A failed delete, such as a file in use, is passed over, and the loop goes on with the
        ' next row.
        On Error Resume Next
        With Fileslv
            .BeginUpdate()
            For Each lvItem As ListViewItem In .CheckedItems
                If lvItem.Checked = True Then
                    item = lvItem.Text
                    ' The drive tells a file from a folder, whatever dots their names hold.
                    If File.Exists(item) Then
                        File.Delete(item)
                    End If
                End If
            Next

            ' Directories are deleted after files, each with what it still holds. A folder listed
            ' under one already deleted is gone by its turn.
            For Each lvItem As ListViewItem In .CheckedItems
                If lvItem.Checked = True Then
                    item = lvItem.Text
                    If Directory.Exists(item) Then
                        Directory.Delete(item, True)
                    End If
                End If
            Next


            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' True when either list has a checked row; with none checked, the function's default False is
    ''' returned.
    ''' </summary>
    Public Function AnyChecked() As Boolean
        Try
            With Fileslv
                .BeginUpdate()
                For Each lvItem As ListViewItem In .CheckedItems
                    If lvItem.Checked Then
                        AnyChecked = True
                    End If
                Next
                .EndUpdate()
            End With

            With LV
                .BeginUpdate()
                For Each lvItem As ListViewItem In .CheckedItems
                    If lvItem.Checked Then
                        AnyChecked = True
                    End If
                Next
                .EndUpdate()
            End With
        Catch ex As Exception
            MessageBox.Show("Error while removing item(s)", "Error", MessageBoxButtons.OK)
        End Try

    End Function

    ''' <summary>
    ''' Search sees FindCancel at its next DoEvents check; PB is hidden either way.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Searching Then
            FindCancel = True

        End If
        PB.Visible = False
    End Sub

    Private Sub cmdStopFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopFile.Click
        StopSearch = True
    End Sub

    ''' <summary>
    ''' Depth-first scan of Path: each subfolder is tested and entered before any file of this
    ''' folder is tested. A match is any full path containing Label4.Text, case ignored, so an empty
    ''' Label4.Text matches everything. An exception here, such as denied access, ends only this
    ''' folder's scan, because each recursive call has its own Try, and rows already listed stay.
    ''' </summary>
    Public Sub SearchDrive(ByVal Path As String)
        Try
            Dim dir As New IO.DirectoryInfo(Path)
            Dim dirs() As IO.DirectoryInfo
            Dim file() As IO.FileInfo
            Dim Position As Integer
            Dim itm As ListViewItem
            dirs = dir.GetDirectories
            file = dir.GetFiles()

            For Each d As IO.DirectoryInfo In dirs
                ' StopSearch stays set, so every enclosing call also returns at its next check.
                If StopSearch Then Exit Sub
                Position = InStr(1, LCase(d.FullName), LCase(Label4.Text), objType)
                If Position <> vbFalse Then
                    itm = Fileslv.Items.Add(d.FullName)
                    itm.Checked = True
                End If
                SearchDrive(d.FullName)
            Next


            For Each f As IO.FileInfo In file
                If StopSearch Then Exit Sub
                Position = InStr(1, LCase(f.FullName), LCase(Label4.Text), objType)
                If Position <> vbFalse Then
                    itm = Fileslv.Items.Add(f.FullName)
                    itm.Checked = True
                End If

                ' DoEvents runs only in the file loop, so a stop click is handled once files are
                ' being checked.
                Application.DoEvents()
            Next
        Catch
        End Try

    End Sub

    ' this is very tricky, but necessary.
    ' the problem wah that the list view control did not have a mouse up
    ' event so i was unable to change the reference variable
    ' whenever the user clicked on individual items.
    ' the regular index changed event would change the list view name for
    ' one click, but would resert to the last one clicked on after
    ' clicking on the text box.  i get around this by checking for both events.
    '
    ' the problem is that the item selected index changed event is fired before the right
    ' when the item is selected by the mouse down.  if the user alternately clicks between
    ' the two, the reference variable lags.  this corrects for the problem.
    ' from then on, if the list view is clicked then the variable for that list view name is set.

    Private Sub LV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LV.MouseUp
        CurList = LV
    End Sub

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        CurList = LV
    End Sub

    Private Sub Fileslv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fileslv.MouseUp
        CurList = Fileslv
    End Sub

    Private Sub Fileslv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fileslv.SelectedIndexChanged
        CurList = Fileslv
    End Sub

    ''' <summary>
    ''' Cuts the name at the first digit found after the first character, and restarts the digit
    ''' loop after each cut. For example, "App 10" becomes "App 1" and then "App ", returned as
    ''' "App" without the space. A digit in the first position is never cut.
    ''' </summary>
    Public Function Numbers(ByVal TextToTrim As String) As String
        Dim I
        Dim Position
        For I = 0 To 9
            Position = InStr(TextToTrim, I)
            If Position > 1 Then
                TextToTrim = TextToTrim.Remove(Position - 1)
                I = 0
            End If
        Next
        Numbers = Trim(TextToTrim)
    End Function


End Class
