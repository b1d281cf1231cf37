''' <summary>
''' Each test seeds Uninstall entries under HKCU or HKLM with Seed, opens the main window with
''' OpenMain, and drives it through PerformClick or through mouse and link events raised by
''' reflection. It then checks list items, panel labels, saved registry values and the message texts
''' the ticker recorded. Answers queued before a click decide how an expected message box closes;
''' with none queued, the ticker answers Cancel. Dispose removes the seeded keys and the test folder
''' after each test.
''' </summary>
Public Class MainWindowTests
    Inherits FormTest

    <Fact>
    Public Sub StartListsEveryProgramWithNameAndUninstallStringWithIcons()
        ' An empty file is enough, since only its path and the icon index it gets are checked.
        Dim Icon As String = Path.Combine(Folder, "app.exe")
        File.WriteAllText(Icon, "")
        ' After the key path, Seed takes name/value pairs. The three keys give a per-user entry
        ' with DisplayIcon, a per-machine entry without one, and an entry that has no
        ' UninstallString at all.
        Seed(Registry.CurrentUser, Uninstall & "ZqUserApp", "DisplayName", "Zq User App", "UninstallString", "/bin/true", "DisplayIcon", Icon)
        Seed(Registry.LocalMachine, Uninstall & "ZqMachineApp", "DisplayName", "Zq Machine App", "UninstallString", "/bin/true")
        Seed(Registry.LocalMachine, Uninstall & "ZqNoUninstall", "DisplayName", "Zq No Uninstall")
        ' Two libraries of one type, listed on either side of the programs.
        For Each Name As String In New String() {"A", "Z"}
            ' Both libraries have the .dll extension, so the test expects them to share one image
            ' index.
            File.WriteAllText(Path.Combine(Folder, Name & ".dll"), "")
            Seed(Registry.CurrentUser, Uninstall & "ZqLib" & Name, "DisplayName", "Zq " & Name & " Lib", "UninstallString", "/bin/true", "DisplayIcon", Path.Combine(Folder, Name & ".dll"))
        Next

        OpenMain()

        Dim Names As List(Of String) = ListedNames()
        ' Assert.Single with a value fails if the name is missing or appears twice, so a program
        ' read twice from the hives would fail here.
        Assert.Single(Names, "Zq User App")
        Assert.Single(Names, "Zq Machine App")
        Assert.DoesNotContain("Zq No Uninstall", Names)
        ' The second column is expected to hold the DisplayIcon path as written in the registry.
        Assert.Equal(Icon, ListItem("Zq User App").SubItems(1).Text)
        Assert.Equal(ListItem("Zq A Lib").ImageIndex, ListItem("Zq Z Lib").ImageIndex)
        ' A program and a library are expected to get different images.
        Assert.NotEqual(ListItem("Zq User App").ImageIndex, ListItem("Zq Z Lib").ImageIndex)
        For Each Item As ListViewItem In Main.lvwPathFiles.Items
            ' Every index must be valid in both image lists, so the large and small lists have to
            ' be filled in step.
            Assert.InRange(Item.ImageIndex, 0, Main.lvwPathFiles.LargeImageList.Images.Count - 1)
            Assert.InRange(Item.ImageIndex, 0, Main.lvwPathFiles.SmallImageList.Images.Count - 1)
        Next
    End Sub

    <Fact>
    Public Sub ClickShowsTheProgramsInfoAndEmptySpaceHidesIt()
        ' Publisher, HelpLink and URLUpdateInfo are expected to appear unchanged on the side
        ' panel's labels.
        Seed(Registry.CurrentUser, Uninstall & "ZqInfo", "DisplayName", "Zq Info", "UninstallString", "/bin/true",
             "Publisher", "Zq Publisher", "HelpLink", "http://localhost/help", "URLUpdateInfo", "http://localhost/update")
        OpenMain()

        ' ClickProgram selects the item and raises OnMouseUp at its centre, as a real click would.
        ClickProgram("Zq Info")

        Assert.True(Main.lbDisplayName.Visible)
        Assert.Equal("Zq Info", Main.lbDisplayName.Text)
        Assert.Equal("Zq Publisher", Main.lbPublisher.Text)
        Assert.Equal("http://localhost/help", Main.lbHelpLink.Text)
        Assert.Equal("http://localhost/update", Main.lbUpdateInfo.Text)
        Assert.True(Main.lbPublisher.Visible AndAlso Main.lbHelpLink.Visible AndAlso Main.lbUpdateInfo.Visible)
        Assert.True(Main.UninstallIcon.Visible)
        Assert.NotNull(Main.UninstallIcon.Image)

        ' A point 5 pixels inside the list's bottom-right corner stands for a click on empty
        ' space. Afterwards every info label is expected to be hidden.
        Mouse(Main.lvwPathFiles, "OnMouseUp", Main.lvwPathFiles.Width - 5, Main.lvwPathFiles.Height - 5)

        Assert.False(Main.lbDisplayName.Visible Or Main.lbPublisher.Visible Or Main.lbHelpLink.Visible Or Main.lbUpdateInfo.Visible)
    End Sub

    <Fact>
    Public Sub LinksOpenTheirAddressWithTheDesktopsOpener()
        Dim Opened As String = Path.Combine(Folder, "opened")
        ' BROWSER names a script that appends its first argument as a new line of the opened file.
        ' Opening a link is expected to end up running it.
        Environment.SetEnvironmentVariable("BROWSER", Script("browser", "echo ""$1"" >> " & Opened))
        Seed(Registry.CurrentUser, Uninstall & "ZqLinks", "DisplayName", "Zq Links", "UninstallString", "/bin/true",
             "HelpLink", "http://localhost/help", "URLUpdateInfo", "http://localhost/update")
        OpenMain()
        ClickProgram("Zq Links")

        ' Links(0) is the label's only link. Calling the protected OnLinkClicked raises
        ' LinkClicked, as a click on the text does.
        Raise(Main.lbHelpLink, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.lbHelpLink.Links(0)))
        Raise(Main.lbUpdateInfo, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.lbUpdateInfo.Links(0)))

        Dim Waited As Integer = 0
        ' The opener runs as its own process, so the test polls at most 100 times, 100 ms apart,
        ' which is about 10 seconds, until both lines exist.
        Do While Waited < 100 AndAlso (Not File.Exists(Opened) OrElse File.ReadAllLines(Opened).Length < 2)
            Threading.Thread.Sleep(100)
            Waited += 1
        Loop
        ' The lines are sorted because the two opener processes may write in either order.
        Assert.Equal(New String() {"http://localhost/help", "http://localhost/update"}, File.ReadAllLines(Opened).OrderBy(Function(L) L).ToArray())
    End Sub

    <Fact>
    Public Sub ExitFromTheMenuAndTheToolbarClosesTheMainWindow()
        Dim First As Cleanse.frmMain = OpenMain()
        First.ExitToolStripMenuItem.PerformClick()
        Assert.True(First.IsDisposed)

        ' My.Forms makes a new default instance once the old one is disposed, so Second is a
        ' different form.
        Dim Second As Cleanse.frmMain = OpenMain()
        Assert.NotSame(First, Second)
        Second.ToolStripButton1.PerformClick()
        Assert.True(Second.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutShowsProductAndVersionAndOkClosesIt()
        ' Under the test host, not Cleanse.exe, is the entry assembly that My.Application.Info
        ' reads; give it the program's own, as it has when the program runs.
        Dim Info As FieldInfo = GetType(ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' New AssemblyInfo reads the product name and version from the program's assembly.
        Info.SetValue(Cleanse.My.MyProject.Application, New ApplicationServices.AssemblyInfo(GetType(Cleanse.frmMain).Assembly))
        OpenMain()

        ' The form that opens must be shown without ShowDialog; otherwise the ticker would close
        ' it as a modal box before Visible is checked.
        Main.AboutToolStripMenuItem.PerformClick()

        Dim Box As Cleanse.AboutBox1 = Forms.AboutBox1
        Assert.True(Box.Visible)
        Assert.Equal("Cleanse Uninstaller", Box.LabelProductName.Text)
        ' AboutBox1_Load prints Version.ToString(2), so an assembly version of 1.2.x.y shows as
        ' "Version 1.2".
        Assert.Equal("Version 1.2", Box.LabelVersion.Text)
        Box.OKButton.PerformClick()
        ' OKButton_Click calls Close, and a modeless form is disposed when it closes.
        Assert.True(Box.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegisterRefusesAnEmptyFieldAndAnyKey()
        OpenMain()
        Main.RegisterToolStripMenuItem.PerformClick()
        Dim Form As Cleanse.Register = Forms.Register
        Assert.True(Form.Visible)

        ' With txtKey empty, the exclamation box is raised. The ticker records its text and closes
        ' it with Cancel, since nothing is queued.
        Form.cmdRegister.PerformClick()
        ' Any non-blank text takes the refusal branch; the key's format is never looked at.
        Form.txtKey.Text = "ABCD-1234-EFGH"
        Form.cmdRegister.PerformClick()

        Assert.Equal(New String() {"Please enter your registration key.", "The registration key is not valid."}, Messages.ToArray())
        ' cmdRegister_Click never sets Registered, so it stays False.
        Assert.False(Main.Registered)
        Form.cmdClose.PerformClick()
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ViewAndPanelAreSavedOnCloseAndRestoredAtTheNextStart()
        Seed(Registry.CurrentUser, Uninstall & "ZqLinks", "DisplayName", "Zq Links", "UninstallString", "/bin/true",
             "HelpLink", "http://localhost/help", "URLUpdateInfo", "http://localhost/update")
        OpenMain()
        Main.DetailsToolStripMenuItem1.PerformClick()
        Assert.Equal(View.Details, Main.lvwPathFiles.View)
        ' Columns are looked up by header text, so the check does not depend on column order.
        Dim Columns As List(Of String) = Main.lvwPathFiles.Columns.Cast(Of ColumnHeader).Select(Function(C) C.Text).ToList()
        Assert.Equal("http://localhost/help", ListItem("Zq Links").SubItems(Columns.IndexOf("Help link")).Text)
        Assert.Equal("http://localhost/update", ListItem("Zq Links").SubItems(Columns.IndexOf("Update Info")).Text)
        Main.ShowSidePanelToolStripMenuItem.PerformClick()
        ' ShowSidePanelToolStripMenuItem is expected to collapse the panel, and
        ' ShowSidePanelToolStripMenuItem1 to open it again.
        Assert.True(Main.SplitContainer1.Panel2Collapsed)
        Main.ShowSidePanelToolStripMenuItem1.PerformClick()
        Assert.False(Main.SplitContainer1.Panel2Collapsed)
        ' Pressed a second time, the same item is expected to hide the panel again, as the saved
        ' "0" below shows.
        Main.ShowSidePanelToolStripMenuItem1.PerformClick()
        ' Closing is expected to write ViewType and ShowPanel under HKLM\SOFTWARE\Cleanse, which
        ' SavedView reads back.
        Main.Close()
        Assert.Equal("Detailed", SavedView("ViewType"))
        Assert.Equal("0", SavedView("ShowPanel"))

        ' The earlier Close disposed the default form, so this starts a new one that reads the
        ' saved view.
        OpenMain()
        Assert.Equal(View.Details, Main.lvwPathFiles.View)
        Assert.True(Main.SplitContainer1.Panel2Collapsed)
        Main.LargeIconsToolStripMenuItem.PerformClick()
        Assert.Equal(View.LargeIcon, Main.lvwPathFiles.View)
        ' The panel starts collapsed here, so this press is expected to show it, and "1" is saved.
        Main.ShowSidePanelToolStripMenuItem.PerformClick()
        Main.Close()
        Assert.Equal("Large", SavedView("ViewType"))
        Assert.Equal("1", SavedView("ShowPanel"))

        ' Anything but "Detailed" gives large icons, and anything but "1" hides the panel.
        SaveView("details", "yes")
        OpenMain()
        ' "details" differs from "Detailed" only in case, so the comparison is expected to be
        ' case-sensitive.
        Assert.Equal(View.LargeIcon, Main.lvwPathFiles.View)
        Assert.True(Main.SplitContainer1.Panel2Collapsed)
    End Sub

    <Fact>
    Public Sub RefreshFromTheToolbarAndTheListsMenuListsProgramsAddedSinceTheStartOnce()
        Seed(Registry.CurrentUser, Uninstall & "ZqFirst", "DisplayName", "Zq First", "UninstallString", "/bin/true")
        OpenMain()

        ' This key and the next are written only after the list was first filled, and they go into
        ' different hives.
        Seed(Registry.LocalMachine, Uninstall & "ZqSecond", "DisplayName", "Zq Second", "UninstallString", "/bin/true")
        Main.ToolStripButton3.PerformClick()
        Seed(Registry.CurrentUser, Uninstall & "ZqThird", "DisplayName", "Zq Third", "UninstallString", "/bin/true")
        Main.RefreshViewToolStripMenuItem.PerformClick()

        For Each Name As String In New String() {"Zq First", "Zq Second", "Zq Third"}
            ' A refresh that added rows without clearing the old ones would list Zq First two or
            ' three times and fail here.
            Assert.Single(ListedNames(), Name)
        Next
    End Sub

    <Fact>
    Public Sub DeleteEntryRemovesTheKeyOfItsOwnHiveAfterYesAndKeepsItAfterNo()
        Seed(Registry.CurrentUser, Uninstall & "ZqDelete", "DisplayName", "Zq Delete", "UninstallString", "/bin/true")
        ' The same key name in both hives, with different display names, shows which hive's key a
        ' Delete removes.
        Seed(Registry.LocalMachine, Uninstall & "ZqDelete", "DisplayName", "Zq Keep", "UninstallString", "/bin/true")
        OpenMain()

        ClickProgram("Zq Delete")
        ' Yes answers the confirmation that the first Delete raises.
        Answers.Enqueue(DialogResult.Yes)
        Main.ToolStripButton4.PerformClick()
        ' A second Delete before a new click finds no program to remove.
        Answers.Enqueue(DialogResult.Yes)
        Main.ToolStripMenuItem2.PerformClick()
        ' A single recorded message shows that the second Delete raised no confirmation at all.
        Assert.Single(Messages)
        ' The unused Yes is cleared so it can't answer the later box.
        Answers.Clear()
        ClickProgram("Zq Keep")
        Answers.Enqueue(DialogResult.No)
        Main.ToolStripMenuItem2.PerformClick()

        Assert.Equal(2, Messages.Count)
        ' The text holds two spaces before "are".
        Assert.EndsWith("will be removed from the registry  are you sure ?", Messages(0))
        Assert.False(KeyExists(Registry.CurrentUser, Uninstall & "ZqDelete"))
        Assert.DoesNotContain("Zq Delete", ListedNames())
        ' Only the key of the hive the clicked item came from is deleted.
        Assert.True(KeyExists(Registry.LocalMachine, Uninstall & "ZqDelete"))
        Assert.Contains("Zq Keep", ListedNames())
        ' Unregistered, each Delete control disables itself after one use.
        Assert.False(Main.ToolStripButton4.Enabled Or Main.ToolStripMenuItem2.Enabled)
    End Sub

    <Fact>
    Public Sub EveryUninstallControlOpensTheWizardForTheSelectedProgramAndDisablesItselfUnregistered()
        Seed(Registry.CurrentUser, Uninstall & "ZqWizard", "DisplayName", "Zq Wizard", "UninstallString", "/bin/true")
        OpenMain()
        ' The four ways to start an uninstall: the toolbar button, Button1, the menu item, and a
        ' double-click at (1, 1), which acts on the item ClickProgram has just selected.
        Dim Uses As Action() = {
            Sub() Main.ToolStripButton2.PerformClick(),
            Sub() Main.Button1.PerformClick(),
            Sub() Main.UninstallToolStripMenuItem.PerformClick(),
            Sub() Mouse(Main.lvwPathFiles, "OnMouseDoubleClick", 1, 1)}

        For Each Use As Action In Uses
            ' Each pass clicks the program again, since every control disables itself after its
            ' one use.
            ClickProgram("Zq Wizard")
            Use()
            Assert.True(Forms.wizard.Visible)
            Assert.False(Main.Visible)
            ' Label6 is expected to read "Uninstalling " followed by the DisplayName.
            Assert.Equal("Uninstalling Zq Wizard", Forms.wizard.Label6.Text)
            Forms.wizard.cmdCancel.PerformClick()
            ' Cancel is expected to close the wizard and show the main window again.
            Assert.True(Main.Visible)
        Next
        Assert.False(Main.ToolStripButton2.Enabled Or Main.Button1.Enabled Or Main.UninstallToolStripMenuItem.Enabled)
    End Sub

End Class
