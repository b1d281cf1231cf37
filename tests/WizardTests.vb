''' <summary>
''' Each test seeds an HKLM Uninstall entry shown as "Zq Left 2" and opens the wizard for it from
''' the main window. It then presses cmdNext through the steps: the first runs the uninstaller, the
''' second scans the registry and the disk for leftovers, and the third removes them or only shows
''' them. RunScans ends the drive scan at Skip and scans only the test folder instead. SeedVendor
''' writes keys whose names do or don't resemble the program's key. Before each press that raises a
''' message box, the answer is queued in Answers.
''' </summary>
Public Class WizardTests
    Inherits FormTest

    ''' <summary>Lists "Zq Left 2" under HKLM and opens the wizard for it.</summary>
    Private Function WizardFor(ByVal Uninstaller As String) As Cleanse.wizard
        ' The key is named ZqLeft, while the display name ends in " 2". A later test expects the
        ' wizard to search for "Zq Left".
        Seed(Registry.LocalMachine, Uninstall & "ZqLeft", "DisplayName", "Zq Left 2", "UninstallString", Uninstaller)
        OpenMain()
        Return OpenWizard("Zq Left 2")
    End Function

    ''' <summary>
    ''' Runs steps 1 and 2, pressing Skip as soon as the drive scan shows it, then scans the test's
    ''' folder as the drive scan would have.
    ''' </summary>
    Private Sub RunScans(ByVal Wizard As Cleanse.wizard)
        ' Step 1 runs the uninstaller given to WizardFor.
        Wizard.cmdNext.PerformClick()
        ' The ticker calls OnTick while the second press is still running, so Skip is pressed as
        ' soon as the drive scan makes it visible.
        OnTick = Sub() If Wizard.cmdStopFile.Visible Then Wizard.cmdStopFile.PerformClick()
        Wizard.cmdNext.PerformClick()
        ' Cleared so that later ticks press nothing.
        OnTick = Nothing
        ' Reset after Skip so that SearchDrive scans Folder through to its end.
        Wizard.StopSearch = False
        Wizard.SearchDrive(Folder)
    End Sub

    ''' <summary>Writes HKLM\Software\ZqVendor with the named subkeys.</summary>
    Private Sub SeedVendor(ByVal ParamArray Names() As String)
        ' The parent key is seeded first, so its whole tree is deleted in Dispose.
        Seed(Registry.LocalMachine, "Software\ZqVendor")
        For Each Name As String In Names
            Seed(Registry.LocalMachine, "Software\ZqVendor\" & Name)
        Next
    End Sub

    Private Shared Function Listed(ByVal List As ListView, ByVal Column As Integer) As String()
        ' Distinct and an ordinal sort make the result comparable, whatever the order of the items
        ' and however many repeat a text.
        Return List.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(Column).Text).Distinct().OrderBy(Function(T) T, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub Step1RunsTheProgramsUninstallerAndWaitsForIt()
        Dim Done As String = Path.Combine(Folder, "done")
        ' The script sleeps a second before it writes done. The file therefore exists straight
        ' after the press only if step 1 waits for the uninstaller to exit.
        Dim Wizard As Cleanse.wizard = WizardFor(Script("uninstall", "sleep 1; touch " & Done))

        Wizard.cmdNext.PerformClick()

        Assert.True(File.Exists(Done))
        Assert.True(Wizard.tick1.Visible And Wizard.cmdNext.Enabled)
    End Sub

    <Fact>
    Public Sub Step2ListsKeysAndFilesNamedLikeTheProgramAndSkipEndsTheDriveScan()
        ' ZqLeft and ZqLeftUpdater contain the key's name, and ZqOther does not.
        SeedVendor("ZqLeft", "ZqOther", "ZqLeftUpdater")
        Dim Data As String = Directory.CreateDirectory(Path.Combine(Folder, "Zq Left")).FullName
        File.WriteAllText(Path.Combine(Data, "readme"), "")
        File.WriteAllText(Path.Combine(Folder, "zq left 2.log"), "")
        File.WriteAllText(Path.Combine(Folder, "zq other.log"), "")
        Dim Wizard As Cleanse.wizard = WizardFor("/bin/true")

        RunScans(Wizard)

        Assert.True(Wizard.tick3.Visible And Wizard.cmdNext.Enabled)
        Assert.Equal("Zq Left", Wizard.Label4.Text)
        ' The paths are compared in lower case and end in a backslash. The program's own Uninstall
        ' key is among the leftovers.
        Assert.Equal(New String() {"software\microsoft\windows\currentversion\uninstall\zqleft\", "software\zqvendor\zqleft\", "software\zqvendor\zqleftupdater\"},
                     Listed(Wizard.LV, 1).Select(Function(L) L.ToLowerInvariant()).ToArray())
        ' The "Zq Left" folder with its file, and the log named after the full display name, are
        ' expected; "zq other.log" is not.
        Assert.Equal(New String() {Data, Path.Combine(Data, "readme"), Path.Combine(Folder, "zq left 2.log")}, Listed(Wizard.Fileslv, 0))
        Assert.All(Wizard.LV.Items.Cast(Of ListViewItem).Concat(Wizard.Fileslv.Items.Cast(Of ListViewItem)), Sub(I) Assert.True(I.Checked))
    End Sub

    <Fact>
    Public Sub Step3UnregisteredShowsTheLeftoversAndRemovesNothing()
        SeedVendor("ZqLeft")
        Dim Log As String = Path.Combine(Folder, "zq left 2.log")
        File.WriteAllText(Log, "")
        Dim Wizard As Cleanse.wizard = WizardFor("/bin/true")
        RunScans(Wizard)

        ' OK answers the unregistered notice that step 3 raises.
        Answers.Enqueue(DialogResult.OK)
        Wizard.cmdNext.PerformClick()

        Assert.StartsWith("UNREGISTERED version does not clean the files just shows them.", Assert.Single(Messages))
        ' The two keys are the vendor key and the program's Uninstall key.
        Assert.Equal(2, Wizard.LV.Items.Count)
        Assert.Single(Listed(Wizard.Fileslv, 0), Log)
        Assert.True(Wizard.lblFinished.Visible)
        ' After the Finish press, every key and file is expected to remain.
        Wizard.cmdNext.PerformClick()
        Assert.True(KeyExists(Registry.LocalMachine, "Software\ZqVendor\ZqLeft"))
        Assert.True(KeyExists(Registry.LocalMachine, Uninstall & "ZqLeft"))
        Assert.True(File.Exists(Log))
    End Sub

    <Fact>
    Public Sub Step3RegisteredRemovesTheCheckedKeysAndFilesAfterYesAndFinishes()
        ' Reading Main creates the default form, so OpenMain later shows this same registered
        ' instance.
        Main.Registered = True
        SeedVendor("ZqLeft")
        ' A dotted folder holding a folder and a file without an extension.
        Dim Data As String = Directory.CreateDirectory(Path.Combine(Folder, "Zq Left.d")).FullName
        File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(Data, "sub")).FullName, "run"), "")
        Dim Log As String = Path.Combine(Folder, "zq left 2.log")
        Dim Keep As String = Path.Combine(Folder, "zq left keep.log")
        File.WriteAllText(Log, "")
        File.WriteAllText(Keep, "")
        Dim Wizard As Cleanse.wizard = WizardFor("/bin/true")
        RunScans(Wizard)
        Wizard.cmdNext.PerformClick()
        Assert.True(Wizard.RegPanel.Visible)

        ' Select All and Unselect All act on the list clicked last.
        Mouse(Wizard.Fileslv, "OnMouseUp", 1, 1)
        Wizard.mnuUnselectAll.PerformClick()
        Assert.Empty(Wizard.Fileslv.CheckedItems)
        Assert.Equal(2, Wizard.LV.CheckedItems.Count)
        Wizard.mnuSelectAll.PerformClick()
        ' The five file entries are the dotted folder, its sub folder, the run file and the two
        ' logs.
        Assert.Equal(5, Wizard.Fileslv.CheckedItems.Count)
        ' Keep is unchecked to show that an unchecked file survives.
        Wizard.Fileslv.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = Keep).Checked = False

        Answers.Enqueue(DialogResult.Yes)
        Wizard.cmdNext.PerformClick()

        Assert.Equal("Selected entries will be removed from the registry and hard drive are you sure ?", Assert.Single(Messages))
        Assert.False(KeyExists(Registry.LocalMachine, "Software\ZqVendor\ZqLeft"))
        Assert.False(KeyExists(Registry.LocalMachine, Uninstall & "ZqLeft"))
        ' The dotted folder is removed together with its sub folder and file.
        Assert.False(File.Exists(Log) Or Directory.Exists(Data))
        Assert.True(File.Exists(Keep))
        Assert.True(Wizard.lblFinished.Visible)
        Assert.Equal("Finish >", Wizard.cmdNext.Text)

        Wizard.cmdNext.PerformClick()
        Assert.True(Wizard.IsDisposed)
        Assert.True(Main.Visible)
        ' Finish brings back the main window with its list reloaded, and the entry is gone with
        ' its Uninstall key.
        Assert.DoesNotContain("Zq Left 2", ListedNames())
    End Sub

    <Fact>
    Public Sub CancelBringsTheMainWindowBackWithItsListReloaded()
        Dim Wizard As Cleanse.wizard = WizardFor("/bin/true")
        ' This entry is written after the wizard opened, so seeing it in the list shows that
        ' Cancel reloads the list.
        Seed(Registry.CurrentUser, Uninstall & "ZqNew", "DisplayName", "Zq New", "UninstallString", "/bin/true")

        Wizard.cmdCancel.PerformClick()

        Assert.True(Main.Visible)
        Assert.Single(ListedNames(), "Zq New")
        ' Single also shows that the reload replaced the rows instead of adding to them.
        Assert.Single(ListedNames(), "Zq Left 2")
    End Sub

    <Fact>
    Public Sub AShutdownQueryIsRefusedAndTheWizardsLastStepOffersARestart()
        Dim Wizard As Cleanse.wizard = WizardFor("/bin/true")
        ' A message with code &H11 for the main form's handle. WndProc takes its Message ByRef,
        ' hence MakeByRefType in the lookup.
        Dim Query As Message = Message.Create(Main.Handle, &H11, IntPtr.Zero, IntPtr.Zero)
        ' OK answers the notice the form shows for this message.
        Answers.Enqueue(DialogResult.OK)
        Dim WndProc As MethodInfo = GetType(Cleanse.frmMain).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(Message).MakeByRefType()}, Nothing)
        WndProc.Invoke(Main, New Object() {Query})
        Assert.Equal(1, Main.NeedRestart)

        RunScans(Wizard)
        Answers.Enqueue(DialogResult.OK)
        Wizard.cmdNext.PerformClick()
        ' No declines the restart offered at the last step.
        Answers.Enqueue(DialogResult.No)
        Wizard.cmdNext.PerformClick()

        Assert.Equal("Cleanse needs to finish before your computer can be restarted", Messages(0))
        ' Messages(1) is the unregistered notice answered in between.
        Assert.Equal("Your computer needs to restart to complete the unistall process, restart now ?", Messages(2))
        Assert.True(Wizard.IsDisposed)
    End Sub

End Class
