' Drives the real Form1 as a user does, against the registry that MONO_REGISTRY_PATH points at.
Public Class Form1Tests
    Implements IDisposable

    ' The path as Form1 spells it: Mono's registry caches each spelling of a key on its own.
    Const OEMKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation\"
    ''' <summary>
    ''' xUnit builds a new instance for each fact, so every test gets its own Form1, and Dispose
    ''' releases it afterwards.
    ''' </summary>
    Private ReadOnly Form As New Win7Tweaker.Form1

    Public Sub New()
        ' Passing False means a missing key is not an error, so each test starts with no OEM
        ' values left by an earlier test.
        Registry.LocalMachine.DeleteSubKeyTree(OEMKey, False)
        ' These four roots hold every key the context-menu items create, so no item starts out
        ' installed.
        For Each Item In {"AllFilesystemObjects\shellex", "Directory\Background\shell\empty", "Directory\shell\runas", "*\shell\Open With Notepad"}
            Registry.ClassesRoot.DeleteSubKeyTree(Item, False)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>
    ''' The search is recursive, so it finds controls nested inside tab pages. It returns Object, so
    ''' late binding reaches members such as SetItemChecked, and it fails at index 0 when no control
    ''' has that name.
    ''' </summary>
    Private Function Find(ByVal Name As String) As Object
        Return Form.Controls.Find(Name, True)(0)
    End Function

    ' Selects the tab that holds the button, then clicks it and closes the modal message box.
    Private Sub Click(ByVal Tab As String, ByVal Button As String)
        ' A button on a hidden tab page is not visible, and PerformClick does nothing unless the
        ' button can be selected.
        Find("TabControl1").SelectedTab = Find(Tab)
        ' This Windows Forms timer ticks on the UI thread inside the modal message loop, so it can
        ' close the box while PerformClick is still blocked.
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    ' ToArray copies the list first, because closing a form
                                    ' changes OpenForms during the loop.
                                    For Each Box In Application.OpenForms.Cast(Of Form).ToArray()
                                        If Box IsNot Form Then Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        Find(Button).PerformClick()
        ' The timer is disposed once the click returns, so it cannot close forms that later steps
        ' open.
        Closer.Dispose()
    End Sub

    Private Sub ClickMenu(ByVal Menu As String, ByVal Item As String)
        DirectCast(Form.MainMenuStrip.Items(Menu), ToolStripMenuItem).DropDownItems(Item).PerformClick()
    End Sub

    ' Starts Form1, checks the four context-menu items and clicks Update Info.
    Private Sub InstallAllItems()
        Form.Show()
        ' Indices 0 to 3 are the four items that Checked reads back.
        For i = 0 To 3
            Find("cbxlstCXM").SetItemChecked(i, True)
        Next
        Click("tabContext", "btnUpdate2")
    End Sub

    Private Function Checked() As Boolean()
        Dim List As CheckedListBox = Find("cbxlstCXM")
        ' The result is in item order, so {False, False, False, True} means only the last item is
        ' checked.
        Return Enumerable.Range(0, 4).Select(Function(i) List.GetItemChecked(i)).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsWhatTheRegistryHolds()
        Dim Key = Registry.LocalMachine.CreateSubKey(OEMKey)
        Key.SetValue("Manufacturer", "Contoso")
        Key.SetValue("SupportPhone", "555-0100")
        Key.SetValue("SupportURL", "http://contoso.example")
        Key.SetValue("SupportHours", "9-5")
        Key.Close()
        ' Only this command key exists, and it is enough for item 3 to start checked.
        Registry.ClassesRoot.CreateSubKey("*\shell\Open With Notepad\command")
        Form.Show()
        Assert.Equal({"Contoso", "555-0100", "http://contoso.example", "9-5"},
                     {Find("txtMan").Text, Find("txtPhone").Text, Find("txtURL").Text, Find("txtHours").Text})
        Assert.Equal({False, False, False, True}, Checked())
    End Sub

    <Fact>
    Public Sub HelpAboutShowsNameAndVersionAndOkClosesIt()
        Form.Show()
        ClickMenu("mnuHelp", "mnuAbout")
        ' The About box is looked up by its form Name.
        Dim About = Application.OpenForms("AboutBox1")
        ' The label text is the product name, a space, and the version string.
        Assert.Equal("Win7 Tweaker 1.0.0.0", About.Controls("lblAbout").Text)
        DirectCast(About.Controls("btnOK"), Button).PerformClick()
        Assert.True(About.IsDisposed)
    End Sub

    <Fact>
    Public Sub FileExitClosesTheForm()
        Form.Show()
        ClickMenu("mnuFile", "mnuExit")
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub UpdateInfoWritesTheOEMValues()
        Form.Show()
        Find("txtMan").Text = "Contoso"
        Find("txtPhone").Text = "555-0100"
        Find("txtURL").Text = "http://contoso.example"
        Find("txtHours").Text = "9-5"
        Find("txtModel").Text = "T1000"
        Click("tabOEM", "btnUpdate")
        Dim Key = Registry.LocalMachine.OpenSubKey(OEMKey)
        ' The names are listed in the same order as the expected values, so the two sequences
        ' compare pairwise.
        Assert.Equal({"Contoso", "555-0100", "http://contoso.example", "9-5", "T1000"},
                     {"Manufacturer", "SupportPhone", "SupportURL", "SupportHours", "Model"}.Select(Function(Name) Key.GetValue(Name)))
    End Sub

    <Fact>
    Public Sub UpdateInfoLeavesTheValueOfAnEmptyBox()
        ' With a stored Model and an empty box, the update must keep "T800" rather than overwrite
        ' or delete it.
        Registry.LocalMachine.CreateSubKey(OEMKey).SetValue("Model", "T800")
        Form.Show()
        Find("txtModel").Text = ""
        Find("txtMan").Text = "Contoso"
        Click("tabOEM", "btnUpdate")
        Dim Key = Registry.LocalMachine.OpenSubKey(OEMKey)
        Assert.Equal("T800", Key.GetValue("Model"))
        Assert.Equal("Contoso", Key.GetValue("Manufacturer"))
    End Sub

    <Fact>
    Public Sub ReloadShowsTheRegistryValuesAgain()
        Form.Show()
        ' This unsaved text must be replaced by the reload.
        Find("txtMan").Text = "typed"
        ' The image goes into the run's own fresh folder, beside the registry that it uses.
        Dim Logo = IO.Path.Combine(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH"), "logo.bmp")
        Using Image As New Drawing.Bitmap(1, 1)
            Image.Save(Logo)
        End Using
        Using Key = Registry.LocalMachine.CreateSubKey(OEMKey)
            Key.SetValue("Manufacturer", "Fabrikam")
            Key.SetValue("Model", "T1000")
            Key.SetValue("Logo", Logo)
        End Using
        ' With WaitOnLoad set, the picture loads synchronously, so Image is set when the click
        ' returns.
        Find("pbxLogo").WaitOnLoad = True
        Click("tabOEM", "btnReload")
        Assert.Equal({"Fabrikam", "T1000"}, {Find("txtMan").Text, Find("txtModel").Text})
        Assert.Equal(Logo, Find("pbxLogo").ImageLocation)
        Assert.Equal(1, Find("pbxLogo").Image.Width)
    End Sub

    <Fact>
    Public Sub UpdateInfoInstallsTheCheckedItems()
        InstallAllItems()
        Dim Root = Registry.ClassesRoot
        Assert.NotNull(Root.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{C2FBB630-2971-11D1-A18C-00C04FD75D13}"))
        Assert.NotNull(Root.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{C2FBB631-2971-11D1-A18C-00C04FD75D13}"))
        Assert.NotNull(Root.OpenSubKey("Directory\Background\shell\empty\command"))
        ' An empty name reads the key's default value.
        Assert.Equal("cmd.exe /s /k pushd ""%V""", Root.OpenSubKey("Directory\shell\runas\command").GetValue(""))
        Assert.Equal("notepad.exe %1", Root.OpenSubKey("*\shell\Open With Notepad\command").GetValue(""))
    End Sub

    <Fact>
    Public Sub UpdateInfoRemovesAnUncheckedItemOnlyAndInstallsItAgain()
        InstallAllItems()
        ' Only item 3 is unchecked, so its whole key must go while item 2's key stays.
        Find("cbxlstCXM").SetItemChecked(3, False)
        Click("tabContext", "btnUpdate2")
        Assert.Null(Registry.ClassesRoot.OpenSubKey("*\shell\Open With Notepad"))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("Directory\shell\runas\command"))
        Find("cbxlstCXM").SetItemChecked(3, True)
        Click("tabContext", "btnUpdate2")
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("*\shell\Open With Notepad\command"))
    End Sub

    <Fact>
    Public Sub ReloadChecksExactlyTheInstalledItems()
        ' The empty key gets no command subkey, yet only item 2 comes back checked, so the unsaved
        ' checks on items 2 and 3 are both overwritten.
        Registry.ClassesRoot.CreateSubKey("Directory\shell\runas\command")
        Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\empty")
        Form.Show()
        Find("cbxlstCXM").SetItemChecked(3, True)
        Find("cbxlstCXM").SetItemChecked(2, False)
        Click("tabContext", "btnReload2")
        Assert.Equal({False, False, True, False}, Checked())
    End Sub
End Class
