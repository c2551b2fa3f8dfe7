using System.Diagnostics;
using System.IO;
using Xunit;

public class LauncherTests
{
	const string MainProgram = @"C:/Program Files/MyTrayFolder2/Tray Folder.exe";

	// Runs in the run folder with HOME there too, so the stand-in's registry stays in it.
	static Process Start(string file, string arguments, string runFolder)
	{
		var info = new ProcessStartInfo(file, arguments) { WorkingDirectory = runFolder, UseShellExecute = false, RedirectStandardOutput = true };
		info.EnvironmentVariables["HOME"] = runFolder;
		return Process.Start(info);
	}

	[Fact]
	public void StartsTheMainProgramAndEndsWithZero()
	{
		string bin = System.AppDomain.CurrentDomain.BaseDirectory;
		string runFolder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
		Directory.CreateDirectory(runFolder);
		// The main program's stand-in where the launcher looks for it, laid out as ./start does.
		Start("install", "-D -m 755 \"" + Path.Combine(bin, "Tray Folder.exe") + "\" \"" + MainProgram + "\"", runFolder).WaitForExit();
		Start("ln", "-s \"" + MainProgram + "\" \"" + MainProgram.Replace('/', '\\') + "\"", runFolder).WaitForExit();

		Process launcher = Start("mono", "\"" + Path.Combine(bin, "TrayLauncher.exe") + "\"", runFolder);
		string output = launcher.StandardOutput.ReadToEnd();
		launcher.WaitForExit();

		Assert.Equal(0, launcher.ExitCode);
		Assert.True(output.Contains("Tray Folder stand-in started"), output);
		string user = System.Environment.UserName;
		Assert.True(Directory.Exists(Path.Combine(runFolder, @"C:\Documents and Settings\" + user + @"\" + user + "'s Tray Folder")));
	}
}
