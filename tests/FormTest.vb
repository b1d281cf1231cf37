''' <summary>
''' What the tests share: the program's own default forms, registry keys and folders made for one
''' test and removed after it, a timer that answers the message boxes a test expects (recording
''' their text) and that presses what a test asks while the program runs.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Public Const Uninstall As String = "Software\Microsoft\Windows\CurrentVersion\Uninstall\"
    Protected ReadOnly Answers As New Queue(Of DialogResult)
    Protected ReadOnly Messages As New List(Of String)
    Protected OnTick As Action
    Protected ReadOnly Folder As String
    Private ReadOnly Seeded As New List(Of Tuple(Of RegistryKey, String))
    Private WithEvents Ticker As New Timer With {.Interval = 100}

    Protected Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "cleansetests", Me.GetType().Name)
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        ' Each test starts from the saved view of large icons with the info panel shown.
        SaveView("Large", "1")
        Ticker.Start()
    End Sub

    Protected Shared Sub SaveView(ByVal ViewType As String, ByVal ShowPanel As String)
        Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Cleanse")
            Key.SetValue("ViewType", ViewType)
            Key.SetValue("ShowPanel", ShowPanel)
        End Using
    End Sub

    Protected Shared Function SavedView(ByVal Name As String) As String
        Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Cleanse")
            Return CStr(Key.GetValue(Name))
        End Using
    End Function

    Friend ReadOnly Property Forms As Cleanse.My.MyProject.MyForms
        Get
            Return Cleanse.My.MyProject.Forms
        End Get
    End Property

    Protected ReadOnly Property Main As Cleanse.frmMain
        Get
            Return Forms.frmMain
        End Get
    End Property

    ''' <summary>Writes a key of name/value pairs under HKLM or HKCU, deleted after the test.</summary>
    Protected Sub Seed(ByVal Hive As RegistryKey, ByVal KeyPath As String, ByVal ParamArray Values() As String)
        Seeded.Add(Tuple.Create(Hive, KeyPath))
        Using Key As RegistryKey = Hive.CreateSubKey(KeyPath)
            For I As Integer = 0 To Values.Length - 2 Step 2
                Key.SetValue(Values(I), Values(I + 1))
            Next
        End Using
    End Sub

    Protected Shared Function KeyExists(ByVal Hive As RegistryKey, ByVal KeyPath As String) As Boolean
        Using Key As RegistryKey = Hive.OpenSubKey(KeyPath)
            Return Key IsNot Nothing
        End Using
    End Function

    ''' <summary>Opens the main window as the program starts it.</summary>
    Protected Function OpenMain() As Cleanse.frmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Protected Function ListedNames() As List(Of String)
        Return Main.lvwPathFiles.Items.Cast(Of ListViewItem).Select(Function(I) I.Text).ToList()
    End Function

    Protected Function ListItem(ByVal Name As String) As ListViewItem
        Return Main.lvwPathFiles.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = Name)
    End Function

    ''' <summary>Selects a program and clicks it, as a mouse click on the list does.</summary>
    Protected Sub ClickProgram(ByVal Name As String)
        Dim Item As ListViewItem = ListItem(Name)
        Item.Selected = True
        Dim Bounds As Drawing.Rectangle = Item.Bounds
        Mouse(Main.lvwPathFiles, "OnMouseUp", Bounds.X + Bounds.Width \ 2, Bounds.Y + Bounds.Height \ 2)
    End Sub

    ''' <summary>Raises a mouse event of a control at the given point.</summary>
    Protected Shared Sub Mouse(ByVal Target As Control, ByVal Handler As String, ByVal X As Integer, ByVal Y As Integer)
        Raise(Target, Handler, New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
    End Sub

    ''' <summary>Calls a control's protected On... method, which raises the event.</summary>
    Protected Shared Sub Raise(ByVal Target As Control, ByVal Handler As String, ByVal Args As EventArgs)
        Dim Method As MethodInfo = Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {Args.GetType()}, Nothing)
        Method.Invoke(Target, New Object() {Args})
    End Sub

    ''' <summary>Opens the wizard for a program through the toolbar's Uninstall button.</summary>
    Protected Function OpenWizard(ByVal Name As String) As Cleanse.wizard
        ClickProgram(Name)
        Main.ToolStripButton2.PerformClick()
        Return Forms.wizard
    End Function

    ''' <summary>Writes a shell script that the program can run.</summary>
    Protected Function Script(ByVal Name As String, ByVal Body As String) As String
        Dim File As String = Path.Combine(Folder, Name)
        IO.File.WriteAllText(File, "#!/bin/sh" & vbLf & Body & vbLf)
        Process.Start("chmod", "+x " & File).WaitForExit()
        Return File
    End Function

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each Box As Form In Application.OpenForms
            If Box.Modal Then
                ' Mono's message box keeps its text in a field of its own.
                Dim Text As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(Text Is Nothing, Box.Text, CStr(Text.GetValue(Box))))
                Box.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Cancel)
                Exit Sub
            End If
        Next
        If OnTick IsNot Nothing Then OnTick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            Open.Close()
        Next
        For Each Key As Tuple(Of RegistryKey, String) In Seeded
            Key.Item1.DeleteSubKeyTree(Key.Item2, False)
        Next
        Directory.Delete(Folder, True)
    End Sub

End Class
