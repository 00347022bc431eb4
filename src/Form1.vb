Public Class Form1
    ''' <summary>
    ''' Shared mode flag read by RegistryEdit and Context: "R" reads the registry into the controls
    ''' and "S" writes the controls back. Every caller sets it first, because it keeps the last
    ''' value used.
    ''' </summary>
    Dim Method As Char = Nothing

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        'Handles The Exit Button On The Program File Menu
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'On Program Load, Do The Below...
        Method = "R" 'Set Method To Read Mode
        ' Both tabs are loaded at startup in Read mode, the OEM tab first and then the context
        ' menu tab.
        RegistryEdit() 'Run The Registry Edit Function
        If Not Me.IsDisposed Then Context() 'Run The Context Menu Tweaks Function, Unless Registry Edit Closed The Form
    End Sub

    ''' <summary>
    ''' Reads or writes the OEM support values under HKLM, depending on Method. Returns True when
    ''' that worked.
    ''' </summary>
    Private Function RegistryEdit() As Boolean 'Registry Edit Function For The OEM Info Tab
        Try 'Try To Do The Below
            Dim RegKey As Microsoft.Win32.RegistryKey
            Dim RegOEMVals(5) As String
            ' CreateSubKey opens the key for writing and creates it if it is missing, so even Read
            ' mode needs write access to HKLM. Without elevation this throws, and the catch blocks
            ' below handle it.
            RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation\")

            If Method = "R" Then 'If Method Variable Is Read, Do The Below...
                RegOEMVals(0) = RegKey.GetValue("Logo") 'Assign Variable With Logo Value From Registry
                RegOEMVals(1) = RegKey.GetValue("Manufacturer") 'Assign Variable With Manufacturer Value From Registry
                RegOEMVals(2) = RegKey.GetValue("SupportHours") 'Assign Variable With SupportHours Value From Registry
                RegOEMVals(3) = RegKey.GetValue("SupportPhone") 'Assign Variable With SupportPhone Value From Registry
                RegOEMVals(4) = RegKey.GetValue("SupportURL") 'Assign Variable With SupportURL Value From Registry
                RegOEMVals(5) = RegKey.GetValue("Model") 'Assign Variable With Model Value From Registry
                pbxLogo.ImageLocation = RegOEMVals(0) 'Set Logo Picturebox Value To Value From Registry
                txtMan.Text = RegOEMVals(1) 'Set Manufacturer Textbox Value To Value From Registry
                txtHours.Text = RegOEMVals(2) 'Set SupportHours Textbox Value To Value From Registry
                txtPhone.Text = RegOEMVals(3) 'Set SupportPhone Textbox Value To Value From Registry
                txtURL.Text = RegOEMVals(4) 'Set SupportURL Textbox Value To Value From Registry
                txtModel.Text = RegOEMVals(5) 'Set Model Textbox Value To Value From Registry
            ElseIf Method = "S" Then 'If Method Variable Is Set, Do The Below...
                ' Empty fields are skipped, so clearing a box leaves the existing registry value
                ' in place rather than erasing it.
                If pbxLogo.ImageLocation <> "" Then RegKey.SetValue("Logo", pbxLogo.ImageLocation) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
                If txtMan.Text <> "" Then RegKey.SetValue("Manufacturer", txtMan.Text) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
                If txtHours.Text <> "" Then RegKey.SetValue("SupportHours", txtHours.Text) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
                If txtPhone.Text <> "" Then RegKey.SetValue("SupportPhone", txtPhone.Text) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
                If txtURL.Text <> "" Then RegKey.SetValue("SupportURL", txtURL.Text) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
                If txtModel.Text <> "" Then RegKey.SetValue("Model", txtModel.Text) 'Make Sure Code Is Not Writing The Value Of Nothing To The Registry
            End If
            RegKey.Close() 'Close The Registry Key
            Return True
        Catch ex As System.Security.SecurityException 'Account for For Security Exception
            MsgBox("Program Needs Elevation. Please Run Program As Administrator.")
            Me.Close()
        Catch ex2 As UnauthorizedAccessException 'Account for Unauthorized Access Exception, Typically Due To Program Not Running As Administrator
            MsgBox("Program Needs Elevation. Please Run Program As Administrator.")
            Me.Close()
        Catch ex3 As Exception 'Catch All Exception Used For Debugging
            ' Unlike the access errors above, a general error only shows its details and leaves
            ' the form open.
            MsgBox(ex3.ToString)
        End Try
        Return False
    End Function

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'Button Handles Update Click, inside the OEM Info Tab
        Method = "S" 'Set Method Variable To Update (Set) The Registry
        If RegistryEdit() Then MsgBox("Registry Updated.") 'Run The Registry Edit Function, And Tell The User Only If It Worked
    End Sub

    Private Sub btnReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload.Click
        'Button Handles Reload Click, inside the OEM Info Tab
        Method = "R" 'Set Method Variable To Reload (Read) The Registry Values
        RegistryEdit() 'Run The Registry Edit Function
    End Sub

    Private Sub btnUpdate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate2.Click
        'Button Handles Update Click, inside The Other Tweaks Tab->Context Menu Box
        Method = "S" 'Set Method Variable To Update (Set) The Registry
        If Context() Then MsgBox("Registry Updated.") 'Run The Context Function, And Tell The User Only If It Worked
    End Sub

    Private Sub btnReload2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReload2.Click
        'Button Handles Reload Click, inside The Other Tweaks Tab->Context Menu Box
        Method = "R" 'Set Method Variable To Reload (Read) The Registry Values
        Context() 'Run The Context Function
    End Sub

    ''' <summary>
    ''' Reads or writes the four Explorer context menu entries under HKCR, depending on Method.
    ''' Returns True when that worked.
    ''' </summary>
    Private Function Context() As Boolean 'Registry Edit Function For The Other Tweaks Tab
        Try 'Try To Do The Below
            Dim RegKey(10) As Microsoft.Win32.RegistryKey
            Dim ParentKey(10) As Microsoft.Win32.RegistryKey
            Dim CXMExist(10) As Boolean

            'Set Path For Parent Keys
            ParentKey(0) = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers")
            ' Parent keys are opened with CreateSubKey so they exist and are writable before child
            ' keys are deleted or created under them.
            ParentKey(1) = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\Background\shell")
            ParentKey(2) = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\shell")
            ParentKey(3) = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\shell")

            'Set Path For Actual Registry Keys
            RegKey(0) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{C2FBB630-2971-11D1-A18C-00C04FD75D13}", True)
            RegKey(1) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{C2FBB631-2971-11D1-A18C-00C04FD75D13}", True)
            RegKey(2) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\empty", True)
            RegKey(3) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\empty\command", True)
            ' These keys are opened read-only because only their existence is checked. Writes go
            ' through the parent handles in ParentKey.
            RegKey(4) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Directory\shell\runas")
            RegKey(5) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Directory\shell\runas\command")
            RegKey(6) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("*\shell\Open With Notepad")
            RegKey(7) = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("*\shell\Open With Notepad\command")

            For i = 0 To 7
                ' OpenSubKey returns Nothing for a missing key, so this records whether each menu
                ' entry is currently installed.
                If RegKey(i) Is Nothing Then
                    CXMExist(i) = False
                Else
                    CXMExist(i) = True
                End If
            Next

            If Method = "R" Then 'If Method Variable Is Read, Do The Below...
                ' Each check box index matches the order of the cbxlstCXM items in the designer: 0
                ' Copy To/Move To, 1 Empty Recycling Bin, 2 Command Prompt, 3 Notepad. Both keys
                ' of a pair must exist for the box to be checked.
                cbxlstCXM.SetItemChecked(0, CXMExist(0) And CXMExist(1)) 'If The Values Below Exist, Mark Check Box Checked, Else Unchecked
                cbxlstCXM.SetItemChecked(1, CXMExist(2) And CXMExist(3)) 'If The Values Below Exist, Mark Check Box Checked, Else Unchecked
                cbxlstCXM.SetItemChecked(2, CXMExist(4) And CXMExist(5)) 'If The Values Below Exist, Mark Check Box Checked, Else Unchecked
                cbxlstCXM.SetItemChecked(3, CXMExist(6) And CXMExist(7)) 'If The Values Below Exist, Mark Check Box Checked, Else Unchecked
            End If

            If Method = "S" Then 'If Method Variable Is Set, Do The Below...
                Dim MenuKey As Microsoft.Win32.RegistryKey
                Dim CommandKey As Microsoft.Win32.RegistryKey

                'If Checked, Do The Below Actions. If Not Checked Remove Key(s)
                If cbxlstCXM.GetItemCheckState(0) = CheckState.Checked Then
                    ' The handler keys are removed and then recreated, so a checked item always
                    ' ends with both keys present and empty.
                    If CXMExist(0) Then ParentKey(0).DeleteSubKey("{C2FBB630-2971-11D1-A18C-00C04FD75D13}")
                    If CXMExist(1) Then ParentKey(0).DeleteSubKey("{C2FBB631-2971-11D1-A18C-00C04FD75D13}")
                    ParentKey(0).CreateSubKey("{C2FBB630-2971-11D1-A18C-00C04FD75D13}").Close()
                    ParentKey(0).CreateSubKey("{C2FBB631-2971-11D1-A18C-00C04FD75D13}").Close()
                Else
                    If CXMExist(0) Then ParentKey(0).DeleteSubKey("{C2FBB630-2971-11D1-A18C-00C04FD75D13}")
                    If CXMExist(1) Then ParentKey(0).DeleteSubKey("{C2FBB631-2971-11D1-A18C-00C04FD75D13}")
                End If

                'If Checked, Do The Below Actions. If Not Checked Remove Key(s)
                If cbxlstCXM.GetItemCheckState(1) = CheckState.Checked Then
                    ' DeleteSubKeyTree throws when the key is absent, so the existence flag guards
                    ' it. Deleting before recreating means a checked item is rebuilt from scratch.
                    If CXMExist(2) Then ParentKey(1).DeleteSubKeyTree("empty")
                    MenuKey = ParentKey(1).CreateSubKey("empty")
                    ' The path is relative to the parent key, and CreateSubKey makes "empty" first
                    ' if needed, so the order of these two calls does not matter.
                    CommandKey = ParentKey(1).CreateSubKey("empty\command")
                    MenuKey.SetValue("CommandStateHandler", "{c9298eef-69dd-4cdd-b153-bdbc38486781}")
                    MenuKey.SetValue("Description", "@shell32.dll,-31332")
                    MenuKey.SetValue("Icon", "shell32.dll,-254")
                    MenuKey.SetValue("MUIVerb", "@shell32.dll,-10564")
                    MenuKey.SetValue("Position", "Bottom")
                    CommandKey.SetValue("DelegateExecute", "{48527bb3-e8de-450b-8910-8c4099cb8624}")
                    MenuKey.Close()
                    CommandKey.Close()
                Else
                    If CXMExist(2) Then ParentKey(1).DeleteSubKeyTree("empty")
                End If

                'If Checked, Do The Below Actions. If Not Checked Remove Key(s)
                If cbxlstCXM.GetItemCheckState(2) = CheckState.Checked Then
                    If CXMExist(4) Then ParentKey(2).DeleteSubKeyTree("runas")
                    MenuKey = ParentKey(2).CreateSubKey("runas")
                    CommandKey = ParentKey(2).CreateSubKey("runas\command")
                    ' An empty name sets the key's default value, which Explorer shows as the menu
                    ' text.
                    MenuKey.SetValue("", "Open Command Window Here as Administrator")
                    MenuKey.SetValue("Icon", "C:\\Windows\\System32\\imageres.dll,-78")
                    ' The doubled quotes become one quote in the string, so "%V" stays quoted and
                    ' a folder path with spaces is passed as one argument.
                    CommandKey.SetValue("", "cmd.exe /s /k pushd ""%V""")
                    MenuKey.Close()
                    CommandKey.Close()
                Else
                    If CXMExist(4) Then ParentKey(2).DeleteSubKeyTree("runas")
                End If

                'If Checked, Do The Below Actions. If Not Checked Remove Key(s)
                If cbxlstCXM.GetItemCheckState(3) = CheckState.Checked Then
                    If CXMExist(6) Then ParentKey(3).DeleteSubKeyTree("Open With Notepad")
                    MenuKey = ParentKey(3).CreateSubKey("Open With Notepad")
                    CommandKey = ParentKey(3).CreateSubKey("Open With Notepad\command")
                    MenuKey.SetValue("Icon", "notepad.exe,-2")
                    ' Explorer replaces %1 with the path of the clicked file.
                    CommandKey.SetValue("", "notepad.exe %1")
                    MenuKey.Close()
                    CommandKey.Close()
                Else
                    If CXMExist(6) Then ParentKey(3).DeleteSubKeyTree("Open With Notepad")
                End If
            End If

            For i = 0 To 7 'Close The Registry Keys Opened Above
                If RegKey(i) IsNot Nothing Then RegKey(i).Close()
                If ParentKey(i) IsNot Nothing Then ParentKey(i).Close()
            Next
            Return True

        Catch ex As System.Security.SecurityException 'Account for For Security Exception
            MsgBox("Program Needs Elevation. Please Run Program As Administrator.")
            Me.Close()
        Catch ex2 As UnauthorizedAccessException 'Account for Unauthorized Access Exception, Typically Due To Program Not Running As Administrator
            MsgBox("Program Needs Elevation. Please Run Program As Administrator.")
            Me.Close()
        Catch ex3 As Exception 'Catch All Exception Used For Debugging
            ' Any other error here closes the form as well, unlike the general error path in
            ' RegistryEdit.
            MsgBox("Program Error: " & ex3.ToString)
            Me.Close()
        End Try
        Return False
    End Function
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        AboutBox1.Show()
    End Sub

End Class
