' Shows a settings window that fades in, then keeps three checkbox options as HKCU values under
' Software\Titlebar\Tray Folder\Settings and acts on the user's tray folder under C:\Documents and
' Settings. Load refuses a second running copy, creates the Settings key and sets each checkbox
' from its stored value. The checkbox handlers then write a checked box as "1" and remove the
' value when it is unchecked, so a missing value means off. Buttons hide or unhide the tray folder
' through the shared FileSystemObject and write the icnc value, and the recycler checkbox renames
' and hides a Recycle subfolder. Load must run first, since the other handlers open keys it
' creates.
Imports System.Threading.Thread
Friend Class ViewSettingsForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Captured once when the form is built; it gives the same folder paths as the handlers that
	''' call Environment.UserName directly.
	''' </summary>
	Dim UserName As String = Environment.UserName
	
	''' <summary>
	''' Shared by every folder handler for existence checks and GetFolder; fold holds the late-bound
	''' folder object the last handler fetched, so setting Attributes on it is resolved at run time.
	''' </summary>
	Dim fs As New IWshRuntimeLibrary.FileSystemObject
	Dim fold As Object
	
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	
	Private Sub ViewSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' GetProcessesByName includes this process, so a UBound above 0 means at least two
		' processes share the name; End then stops the whole application, not just this form.
		If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then 'If TrayFolder.exe has already started then exit
            MsgBox("HideOrView is already running !", vbOKOnly + vbCritical, "Fallout[View/Hide]")
            End
        End If
        Me.Opacity = 0 'Set opacity to 0
        Me.Show() 'Show Me
		' Each pass raises opacity by 1% and slides the form right: i=1 puts it at x=-59 and i=100
		' at x=40, with y fixed at 60. DoEvents lets the window repaint between steps because the
		' loop runs on the UI thread.
		Dim i As Integer = 1 'Create integer for loop
		Do 'Loop until done
            Me.Opacity = i / 100 'Set opacity to i/100 ( This makes the fade slowly rather than set opacity to 100% as soon as the form opens
            Me.Location = New Point(i - 60, 60) 'Move the form
			System.Windows.Forms.Application.DoEvents() 'Do other events for faster screen refresh
			i = i + 1 'Add to i
		Loop Until i > 100 'Loop until i is 100
		Me.Opacity = 1 'Make sure Opacity is 100% so the form is completely visible
		Me.Enabled = True
			
			' Sleep blocks the UI thread for half a second before the disabled icon is shown in
			' place of the enabled one.
			Sleep(500)
			IconDisabledPictureBox.Visible = True
			IconEnabledPictureBox.Visible = False
			
			
        ' The Settings key is made if it is not there yet; each checkbox state is read from a value under it.
        Dim SettingsKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Titlebar\Tray Folder\Settings")

        ' A missing vsfa leaves the checkbox at its designer state. Values are stored as the
        ' strings "1" and "0", and the late-bound compare with 1 converts the string, so only "1"
        ' counts as checked. Setting Checked to a new value raises CheckedChanged, so loading a
        ' checked box writes the same value back.
        If SettingsKey.GetValue("vsfa") = Nothing Then
		Else
			Dim KeyValueA As Object
			KeyValueA = SettingsKey.GetValue("vsfa", False)
			If KeyValueA = 1 Then
                DisableTrayIconCheckBox.Checked = True
            End If
			If Not KeyValueA = 1 Then
                DisableTrayIconCheckBox.Checked = False
            End If
        End If

        ' OpenSubKey cannot return Nothing here because CreateSubKey above made the key.
        Dim SettingsKey2 As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)

        If SettingsKey2.GetValue("vsfb") = Nothing Then
            AutoProtectCheckBox.Checked = False
        Else
			Dim KeyValueB As Object
			KeyValueB = SettingsKey2.GetValue("vsfb", False)
			If KeyValueB = 1 Then
                AutoProtectCheckBox.Checked = True
            End If
			If Not KeyValueB = 1 Then
                AutoProtectCheckBox.Checked = False
            End If
        End If

        Dim SettingsKey3 As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)

        ' Checking this box during load also runs HideRecyclerCheckBox_CheckedChanged, which can
        ' close the application if the recycler folder is missing.
        If SettingsKey3.GetValue("vsfc") = Nothing Then
            HideRecyclerCheckBox.Checked = False
        Else
			Dim KeyValueC As Object
			KeyValueC = SettingsKey3.GetValue("vsfc", False)
			If KeyValueC = 1 Then
                HideRecyclerCheckBox.Checked = True
            End If
			If Not KeyValueC = 1 Then
                HideRecyclerCheckBox.Checked = False
            End If
        End If
	End Sub
	
	
	Private Sub HideMTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HideMtfButton.Click
		' The path repeats the user name: C:\Documents and Settings\<user>\<user>'s Tray Folder.
		' GetFolder raises an error if the folder is missing. UnHide writes 0 to the same
		' Attributes property.
		fold = fs.GetFolder("C:\Documents and Settings\" & Environment.UserName & "\" & Environment.UserName & "'s Tray Folder")
		fold.Attributes = (-1)
	End Sub
	
	
	Private Sub UnHideMTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UnhideMtfButton.Click
		fold = fs.GetFolder("C:\Documents and Settings\" & Environment.UserName & "\" & Environment.UserName & "'s Tray Folder")
		fold.Attributes = (0)
	End Sub
	
	
	Private Sub Enable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EnableButton.Click
		' The parent key exists once Load has run, because CreateSubKey there makes every missing
		' level; CreateSubKey("Settings") here just opens it. Disable writes "1" to the same icnc
		' value.
		Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder", True)
		Dim SubKey As Microsoft.Win32.RegistryKey = Key.CreateSubKey("Settings")
		SubKey.SetValue("icnc", "0")
	End Sub
	
	
	Private Sub Disable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DisableButton.Click
		Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder", True)
		Dim SubKey As Microsoft.Win32.RegistryKey = Key.CreateSubKey("Settings")
		SubKey.SetValue("icnc", "1")
	End Sub
	
	
	Private Sub DisableTrayIconCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableTrayIconCheckBox.CheckedChanged
        ' Unchecking writes "0" and then deletes the value, so the stored state is either "1" or
        ' absent, and Load reads absent as not checked.
        If (DisableTrayIconCheckBox.Checked = True) Then
            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfa", "1")
        Else
            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfa", "0")
            Key.DeleteValue("vsfa")
        End If
    End Sub
	
	Private Sub AutoProtectCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoProtectCheckBox.CheckedChanged
        ' Same pattern as vsfa, using vsfb.
        If (AutoProtectCheckBox.Checked = True) Then
            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfb", "1")
        Else
            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfb", "0")
            Key.DeleteValue("vsfb")
        End If
    End Sub

    Private Sub HideRecyclerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideRecyclerCheckBox.CheckedChanged
        ' When neither the plain Recycle folder nor its GUID-suffixed name exists, the user is
        ' told twice and End stops the application.
        If Not fs.FolderExists(("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")) And Not fs.FolderExists("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle") Then
            MsgBox("The Recycler folder does not exist. Please run the 'Recycler', or the 'r2' Run command, in order to create the Recycler. Then run View Settings again.", vbOKOnly + vbExclamation)
            MsgBox("It would be best to experiment with the 'Recycler' for a while, if you are not familiar with it,  before using this setting. View Settings will close when you click OK.", vbOKOnly + vbInformation)
            End
        End If

        ' A checked box with only the plain Recycle folder present renames it to the GUID-suffixed
        ' name first. For example, checking with just ...\Recycle present renames it, hides it and
        ' stores vsfc "1".
        If Not fs.FolderExists(("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")) And HideRecyclerCheckBox.Checked = True Then
            ' This suppresses errors for the rest of the handler, including the GetFolder calls
            ' below; if the rename fails, the handler ends with nothing hidden or recorded.
            On Error Resume Next
            Rename(("C:\Documents and Settings\" & Environment.UserName & "\" & Environment.UserName & "'s Tray Folder\Recycle"), "C:\Documents and Settings\" & Environment.UserName & "\" & Environment.UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")
            If Err.Number <> 0 Then Exit Sub
        End If

        If HideRecyclerCheckBox.Checked = True Then
            fold = fs.GetFolder("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")
            fold.Attributes = (-1)

            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfc", "1")
            Return
        ElseIf Not fs.FolderExists(("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")) Then
            Exit Sub
        Else
            ' Unhiding keeps the GUID-suffixed name; only the attributes and vsfc change.
            fold = fs.GetFolder("C:\Documents and Settings\" & UserName & "\" & UserName & "'s Tray Folder\Recycle.{645FF040-5081-101B-9F08-00AA002F954E}")
            fold.Attributes = (0)

            Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings", True)
            Key.SetValue("vsfc", "0")
            Key.DeleteValue("vsfc")

        End If
    End Sub

    ''' <summary>
    ''' Turning the timer off makes this run once each time it is enabled; both icon pictures end up
    ''' hidden.
    ''' </summary>
    Private Sub AutoProtectTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoProtectTimer.Tick
        IconEnabledPictureBox.Visible = False
        IconDisabledPictureBox.Visible = False
        AutoProtectTimer.Enabled = False
    End Sub
End Class
