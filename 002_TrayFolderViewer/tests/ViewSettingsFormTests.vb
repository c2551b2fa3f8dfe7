' Each test shows the form as the program does, in a fresh folder holding the tray folder, with
' the Settings key that the main program makes.
Public Class ViewSettingsFormTests
	Implements IDisposable

	Private ReadOnly TrayFolder As String
	Private ReadOnly Recycle As String
	Private ReadOnly HiddenRecycle As String
	Private ReadOnly Settings As RegistryKey
	Private Form As TrayFolderViewer.ViewSettingsForm

	Public Sub New()
		' Each test gets a fresh random folder under the temp path as its current directory, so
		' any relative path the form uses lands there and not in another test's files.
		Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
		TrayFolder = "C:\Documents and Settings\" & Environment.UserName & "\" & Environment.UserName & "'s Tray Folder"
		Recycle = TrayFolder & "\Recycle"
		HiddenRecycle = Recycle & ".{645FF040-5081-101B-9F08-00AA002F954E}"
		Directory.CreateDirectory(TrayFolder)
		' Passing False lets the delete pass silently on a first run with no key, and recreating
		' Settings gives every test an empty key to start from.
		Registry.CurrentUser.DeleteSubKeyTree("Software\Titlebar\Tray Folder", False)
		Settings = Registry.CurrentUser.CreateSubKey("Software\Titlebar\Tray Folder\Settings")
	End Sub

	''' <summary>
	''' Tests prepare the registry and folders before calling Open, since the form reads them when
	''' it is shown.
	''' </summary>
	Private Sub Open()
		Form = New TrayFolderViewer.ViewSettingsForm
		Form.Show()
	End Sub

	Private Shared Function IsReadOnly(ByVal Folder As String) As Boolean
		' Masking keeps only the ReadOnly bit, so Hidden, System or Archive also being set does
		' not change the result.
		Return (File.GetAttributes(Folder) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly
	End Function

	Public Sub Dispose() Implements IDisposable.Dispose
		' Form stays Nothing when a test fails before calling Open.
		If Form IsNot Nothing Then Form.Dispose()
	End Sub

	<Fact>
	Public Sub OpenReadsTheBoxesAndShowsTheDisabledIcon()
		Settings.SetValue("vsfa", "1")
		' A stored "0" is expected to leave its box unchecked.
		Settings.SetValue("vsfb", "0")
		Settings.SetValue("vsfc", "1")
		Directory.CreateDirectory(HiddenRecycle)
		Open()
		Assert.Equal(1.0, Form.Opacity)
		Assert.True(Form.DisableTrayIconCheckBox.Checked)
		Assert.False(Form.AutoProtectCheckBox.Checked)
		Assert.True(Form.HideRecyclerCheckBox.Checked)
		Assert.True(Form.IconDisabledPictureBox.Visible)
		Assert.False(Form.IconEnabledPictureBox.Visible)
	End Sub

	<Fact>
	Public Sub OpenBeforeTheMainProgramEverRanMakesTheSettingsKey()
		' Without the False flag this delete throws if the key is absent, which cannot happen here
		' because the constructor has just made it.
		Registry.CurrentUser.DeleteSubKeyTree("Software\Titlebar\Tray Folder")
		Open()
		Form.DisableTrayIconCheckBox.Checked = True
		' The key is opened again here rather than read through Settings, whose tree was deleted
		' above.
		Assert.Equal("1", Registry.CurrentUser.OpenSubKey("Software\Titlebar\Tray Folder\Settings").GetValue("vsfa"))
	End Sub

	<Fact>
	Public Sub HideAndUnhideSetAndClearTheTrayFolderAttributes()
		Open()
		Form.HideMtfButton.PerformClick()
		Assert.True(IsReadOnly(TrayFolder))
		Form.UnhideMtfButton.PerformClick()
		Assert.False(IsReadOnly(TrayFolder))
	End Sub

	<Fact>
	Public Sub EnableAndDisableWriteIcnc()
		Open()
		Form.DisableButton.PerformClick()
		Assert.Equal("1", Settings.GetValue("icnc"))
		Form.EnableButton.PerformClick()
		Assert.Equal("0", Settings.GetValue("icnc"))
	End Sub

	<Fact>
	Public Sub TrayIconAndAutoProtectBoxesWriteAndDeleteTheirValues()
		Open()
		Form.DisableTrayIconCheckBox.Checked = True
		Form.AutoProtectCheckBox.Checked = True
		Assert.Equal("1", Settings.GetValue("vsfa"))
		Assert.Equal("1", Settings.GetValue("vsfb"))
		Form.DisableTrayIconCheckBox.Checked = False
		Form.AutoProtectCheckBox.Checked = False
		' Clearing a box deletes its value, so GetValue returns Nothing rather than "0".
		Assert.Null(Settings.GetValue("vsfa"))
		Assert.Null(Settings.GetValue("vsfb"))
	End Sub

	<Fact>
	Public Sub HideRecyclerRenamesAndProtectsItThenClearingUnprotects()
		Directory.CreateDirectory(Recycle)
		Open()
		Form.HideRecyclerCheckBox.Checked = True
		Assert.False(Directory.Exists(Recycle))
		Assert.True(IsReadOnly(HiddenRecycle))
		Assert.Equal("1", Settings.GetValue("vsfc"))
		Form.HideRecyclerCheckBox.Checked = False
		Assert.False(IsReadOnly(HiddenRecycle))
		Assert.Null(Settings.GetValue("vsfc"))
	End Sub

	<Fact>
	Public Sub TimerHidesBothIconPictures()
		Open()
		' A 100 ms interval lets the loop below end quickly: it pumps messages until the timer is
		' disabled or ten seconds pass.
		Form.AutoProtectTimer.Interval = 100
		Dim Deadline As Date = Now.AddSeconds(10)
		Do While Form.AutoProtectTimer.Enabled And Now < Deadline
			System.Windows.Forms.Application.DoEvents()
		Loop
		Assert.False(Form.IconEnabledPictureBox.Visible)
		Assert.False(Form.IconDisabledPictureBox.Visible)
	End Sub
End Class
